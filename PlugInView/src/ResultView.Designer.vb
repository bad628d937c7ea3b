<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResultView
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tvResult = New System.Windows.Forms.TreeView
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'tvResult
        '
        Me.tvResult.CheckBoxes = True
        Me.tvResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvResult.Name = "tvResult"
        Me.tvResult.TabIndex = 0
        '
        'txtComments
        '
        Me.txtComments.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ReadOnly = True
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(400, 80)
        Me.txtComments.TabIndex = 1
        '
        'ResultView
        '
        Me.Controls.Add(Me.tvResult)
        Me.Controls.Add(Me.txtComments)
        Me.Name = "ResultView"
        Me.Size = New System.Drawing.Size(400, 300)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvResult As System.Windows.Forms.TreeView
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
End Class
