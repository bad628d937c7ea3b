<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreferenceWaitScreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.pbWait = New System.Windows.Forms.PictureBox()
        Me.lblPleaseWait = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbWait
        '
        Me.pbWait.BackColor = System.Drawing.Color.Transparent
        Me.pbWait.Image = My.Resources.Resources.W1
        Me.pbWait.InitialImage = My.Resources.Resources.W1
        Me.pbWait.Location = New System.Drawing.Point(22, 23)
        Me.pbWait.Margin = New System.Windows.Forms.Padding(2)
        Me.pbWait.Name = "pbWait"
        Me.pbWait.Size = New System.Drawing.Size(119, 71)
        Me.pbWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbWait.TabIndex = 4
        Me.pbWait.TabStop = False
        '
        'lblPleaseWait
        '
        Me.lblPleaseWait.AutoSize = True
        Me.lblPleaseWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPleaseWait.Location = New System.Drawing.Point(39, 8)
        Me.lblPleaseWait.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPleaseWait.Name = "lblPleaseWait"
        Me.lblPleaseWait.Size = New System.Drawing.Size(75, 13)
        Me.lblPleaseWait.TabIndex = 5
        Me.lblPleaseWait.Text = "Please Wait"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'PreferenceWaitScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(158, 108)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPleaseWait)
        Me.Controls.Add(Me.pbWait)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PreferenceWaitScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.Transparent
        CType(Me.pbWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbWait As System.Windows.Forms.PictureBox
    Friend WithEvents lblPleaseWait As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
