<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NonObtrusiveMsgView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblTitle = New System.Windows.Forms.Label
        Me.gpbMsg = New System.Windows.Forms.GroupBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.tmrMsg = New System.Windows.Forms.Timer(Me.components)
        Me.gpbMsg.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(467, 18)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Title"
        '
        'gpbMsg
        '
        Me.gpbMsg.Controls.Add(Me.lblMsg)
        Me.gpbMsg.Location = New System.Drawing.Point(14, 21)
        Me.gpbMsg.Name = "gpbMsg"
        Me.gpbMsg.Size = New System.Drawing.Size(437, 48)
        Me.gpbMsg.TabIndex = 1
        Me.gpbMsg.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(6, 16)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(425, 13)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = "...StackTrace..."
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrMsg
        '
        Me.tmrMsg.Interval = 2000
        '
        'NonObtrusiveMsgView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gpbMsg)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "NonObtrusiveMsgView"
        Me.Size = New System.Drawing.Size(464, 82)
        Me.gpbMsg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents gpbMsg As System.Windows.Forms.GroupBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents tmrMsg As System.Windows.Forms.Timer

End Class
