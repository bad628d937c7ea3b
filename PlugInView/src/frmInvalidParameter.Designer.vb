<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvalidParameter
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
        Me.btnFixed = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.rtbParamInfo = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'btnFixed
        '
        Me.btnFixed.Location = New System.Drawing.Point(52, 150)
        Me.btnFixed.Name = "btnFixed"
        Me.btnFixed.Size = New System.Drawing.Size(75, 23)
        Me.btnFixed.TabIndex = 0
        Me.btnFixed.Text = "Fixed"
        Me.btnFixed.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(164, 150)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 23)
        Me.btnContinue.TabIndex = 1
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'rtbParamInfo
        '
        Me.rtbParamInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.rtbParamInfo.Location = New System.Drawing.Point(0, 0)
        Me.rtbParamInfo.Name = "rtbParamInfo"
        Me.rtbParamInfo.ReadOnly = True
        Me.rtbParamInfo.Size = New System.Drawing.Size(292, 133)
        Me.rtbParamInfo.TabIndex = 2
        Me.rtbParamInfo.Text = ""
        '
        'frmInvalidParameter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 181)
        Me.ControlBox = False
        Me.Controls.Add(Me.rtbParamInfo)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnFixed)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvalidParameter"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VT Gas Flow Analyzer"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFixed As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents rtbParamInfo As System.Windows.Forms.RichTextBox
End Class
