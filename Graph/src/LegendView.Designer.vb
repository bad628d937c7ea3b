<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LegendView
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
        Me.chkCheck = New System.Windows.Forms.CheckBox
        Me.lblCaption = New System.Windows.Forms.Label
        Me.lblKey = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'chkCheck
        '
        Me.chkCheck.Location = New System.Drawing.Point(5, 4)
        Me.chkCheck.Name = "chkCheck"
        Me.chkCheck.Size = New System.Drawing.Size(15, 17)
        Me.chkCheck.TabIndex = 0
        Me.chkCheck.UseVisualStyleBackColor = True
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Red
        Me.lblCaption.Location = New System.Drawing.Point(33, 3)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(48, 16)
        Me.lblCaption.TabIndex = 2
        Me.lblCaption.Text = "Limits"
        '
        'lblKey
        '
        Me.lblKey.BackColor = System.Drawing.Color.Red
        Me.lblKey.Location = New System.Drawing.Point(20, 6)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(13, 12)
        Me.lblKey.TabIndex = 3
        '
        'LegendView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.lblKey)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.chkCheck)
        Me.Name = "LegendView"
        Me.Size = New System.Drawing.Size(135, 24)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lblKey As System.Windows.Forms.Label

End Class
