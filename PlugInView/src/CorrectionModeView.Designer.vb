<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CorrectionModeView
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
        Me.cboCorrectionMode = New System.Windows.Forms.ComboBox
        Me.lblCorrectionMode = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cboCorrectionMode
        '
        Me.cboCorrectionMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCorrectionMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCorrectionMode.FormattingEnabled = True
        Me.cboCorrectionMode.Location = New System.Drawing.Point(98, 3)
        Me.cboCorrectionMode.Name = "cboCorrectionMode"
        Me.cboCorrectionMode.Size = New System.Drawing.Size(98, 21)
        Me.cboCorrectionMode.TabIndex = 3
        '
        'lblCorrectionMode
        '
        Me.lblCorrectionMode.AutoSize = True
        Me.lblCorrectionMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorrectionMode.Location = New System.Drawing.Point(2, 6)
        Me.lblCorrectionMode.Name = "lblCorrectionMode"
        Me.lblCorrectionMode.Size = New System.Drawing.Size(85, 13)
        Me.lblCorrectionMode.TabIndex = 2
        Me.lblCorrectionMode.Text = "Correction Mode"
        '
        'CorrectionModeView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cboCorrectionMode)
        Me.Controls.Add(Me.lblCorrectionMode)
        Me.Name = "CorrectionModeView"
        Me.Size = New System.Drawing.Size(199, 27)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboCorrectionMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblCorrectionMode As System.Windows.Forms.Label

End Class
