<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VT305FilteringOption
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

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkDonotAnnoyMeAgain As System.Windows.Forms.CheckBox
    Friend WithEvents lblIntroParagraphLine1 As System.Windows.Forms.Label
    Friend WithEvents lblStep1 As System.Windows.Forms.Label
    Friend WithEvents lblStep2 As System.Windows.Forms.Label
    Friend WithEvents lblStep3 As System.Windows.Forms.Label
    Friend WithEvents lblStep4 As System.Windows.Forms.Label
    Friend WithEvents lblNonZeroFilter As System.Windows.Forms.Label
    Friend WithEvents lblHelpTextBody1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button
        Me.chkDonotAnnoyMeAgain = New System.Windows.Forms.CheckBox
        Me.lblIntroParagraphLine1 = New System.Windows.Forms.Label
        Me.lblStep1 = New System.Windows.Forms.Label
        Me.lblStep2 = New System.Windows.Forms.Label
        Me.lblStep3 = New System.Windows.Forms.Label
        Me.lblStep4 = New System.Windows.Forms.Label
        Me.lblNonZeroFilter = New System.Windows.Forms.Label
        Me.lblHelpTextBody1 = New System.Windows.Forms.Label
        Me.lblIntroParagraphLine2 = New System.Windows.Forms.Label
        Me.lblIntroParagraphLine3 = New System.Windows.Forms.Label
        Me.grpChangeFilteringMode = New System.Windows.Forms.GroupBox
        Me.lblCheckBoxSecondline = New System.Windows.Forms.Label
        Me.grbHelpTextBody = New System.Windows.Forms.GroupBox
        Me.lblHelpTextBody2 = New System.Windows.Forms.Label
        Me.grpChangeFilteringMode.SuspendLayout()
        Me.grbHelpTextBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(453, 192)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'chkDonotAnnoyMeAgain
        '
        Me.chkDonotAnnoyMeAgain.AutoSize = True
        Me.chkDonotAnnoyMeAgain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDonotAnnoyMeAgain.Location = New System.Drawing.Point(23, 185)
        Me.chkDonotAnnoyMeAgain.Name = "chkDonotAnnoyMeAgain"
        Me.chkDonotAnnoyMeAgain.Size = New System.Drawing.Size(255, 17)
        Me.chkDonotAnnoyMeAgain.TabIndex = 6
        Me.chkDonotAnnoyMeAgain.Text = "Do not show this window automatically for every "
        Me.chkDonotAnnoyMeAgain.UseVisualStyleBackColor = True
        '
        'lblIntroParagraphLine1
        '
        Me.lblIntroParagraphLine1.AutoSize = True
        Me.lblIntroParagraphLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntroParagraphLine1.Location = New System.Drawing.Point(22, 12)
        Me.lblIntroParagraphLine1.Name = "lblIntroParagraphLine1"
        Me.lblIntroParagraphLine1.Size = New System.Drawing.Size(485, 13)
        Me.lblIntroParagraphLine1.TabIndex = 7
        Me.lblIntroParagraphLine1.Text = "The graph display for Ansur VT Plug-In for VT305 depends on the 'Numeric screen u" & _
            "pdated rate filter' "
        '
        'lblStep1
        '
        Me.lblStep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep1.Location = New System.Drawing.Point(8, 37)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(530, 26)
        Me.lblStep1.TabIndex = 10
        Me.lblStep1.Text = "1. Connect to the VT305 Configuration Utility Web Page via Ethernet as outlined i" & _
            "n the VT305 User Manual."
        '
        'lblStep2
        '
        Me.lblStep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep2.Location = New System.Drawing.Point(8, 64)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(530, 26)
        Me.lblStep2.TabIndex = 11
        Me.lblStep2.Text = "2. Navigate to the 'Configure Miscellaneous' settings group."
        '
        'lblStep3
        '
        Me.lblStep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep3.Location = New System.Drawing.Point(8, 91)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.Size = New System.Drawing.Size(530, 26)
        Me.lblStep3.TabIndex = 13
        Me.lblStep3.Text = "3. Change the 'Numeric value filter' setting to 'None'."
        '
        'lblStep4
        '
        Me.lblStep4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep4.Location = New System.Drawing.Point(8, 118)
        Me.lblStep4.Name = "lblStep4"
        Me.lblStep4.Size = New System.Drawing.Size(530, 26)
        Me.lblStep4.TabIndex = 14
        Me.lblStep4.Text = "4. Press the 'Close' button below to begin executing test."
        '
        'lblNonZeroFilter
        '
        Me.lblNonZeroFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonZeroFilter.ForeColor = System.Drawing.Color.Red
        Me.lblNonZeroFilter.Location = New System.Drawing.Point(8, 145)
        Me.lblNonZeroFilter.Name = "lblNonZeroFilter"
        Me.lblNonZeroFilter.Size = New System.Drawing.Size(530, 26)
        Me.lblNonZeroFilter.TabIndex = 15
        Me.lblNonZeroFilter.Text = "Note: Filter is currently set to a non-optimum value for use with VT Plug-In"
        Me.lblNonZeroFilter.Visible = False
        '
        'lblHelpTextBody1
        '
        Me.lblHelpTextBody1.AutoSize = True
        Me.lblHelpTextBody1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpTextBody1.Location = New System.Drawing.Point(19, 25)
        Me.lblHelpTextBody1.Name = "lblHelpTextBody1"
        Me.lblHelpTextBody1.Size = New System.Drawing.Size(96, 13)
        Me.lblHelpTextBody1.TabIndex = 17
        Me.lblHelpTextBody1.Text = "lblHelpTextBody11"
        '
        'lblIntroParagraphLine2
        '
        Me.lblIntroParagraphLine2.AutoSize = True
        Me.lblIntroParagraphLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntroParagraphLine2.Location = New System.Drawing.Point(22, 28)
        Me.lblIntroParagraphLine2.Name = "lblIntroParagraphLine2"
        Me.lblIntroParagraphLine2.Size = New System.Drawing.Size(470, 13)
        Me.lblIntroParagraphLine2.TabIndex = 20
        Me.lblIntroParagraphLine2.Text = "setting on the VT305 device. Refer 'Graphical values' of VT305 user manual  for m" & _
            "ore information. "
        '
        'lblIntroParagraphLine3
        '
        Me.lblIntroParagraphLine3.AutoSize = True
        Me.lblIntroParagraphLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntroParagraphLine3.Location = New System.Drawing.Point(22, 46)
        Me.lblIntroParagraphLine3.Name = "lblIntroParagraphLine3"
        Me.lblIntroParagraphLine3.Size = New System.Drawing.Size(404, 13)
        Me.lblIntroParagraphLine3.TabIndex = 21
        Me.lblIntroParagraphLine3.Text = "For the best graph results on Ansur VT Plug-In make sure that the filter rate is " & _
            "'None'."
        '
        'grpChangeFilteringMode
        '
        Me.grpChangeFilteringMode.Controls.Add(Me.lblCheckBoxSecondline)
        Me.grpChangeFilteringMode.Controls.Add(Me.lblStep1)
        Me.grpChangeFilteringMode.Controls.Add(Me.lblStep2)
        Me.grpChangeFilteringMode.Controls.Add(Me.lblNonZeroFilter)
        Me.grpChangeFilteringMode.Controls.Add(Me.lblStep4)
        Me.grpChangeFilteringMode.Controls.Add(Me.lblStep3)
        Me.grpChangeFilteringMode.Controls.Add(Me.chkDonotAnnoyMeAgain)
        Me.grpChangeFilteringMode.Controls.Add(Me.btnClose)
        Me.grpChangeFilteringMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChangeFilteringMode.Location = New System.Drawing.Point(9, 71)
        Me.grpChangeFilteringMode.Name = "grpChangeFilteringMode"
        Me.grpChangeFilteringMode.Size = New System.Drawing.Size(545, 234)
        Me.grpChangeFilteringMode.TabIndex = 22
        Me.grpChangeFilteringMode.TabStop = False
        Me.grpChangeFilteringMode.Text = "To change the filter rate settings via Configuration Utility Web Page"
        '
        'lblCheckBoxSecondline
        '
        Me.lblCheckBoxSecondline.AutoSize = True
        Me.lblCheckBoxSecondline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckBoxSecondline.Location = New System.Drawing.Point(41, 202)
        Me.lblCheckBoxSecondline.Name = "lblCheckBoxSecondline"
        Me.lblCheckBoxSecondline.Size = New System.Drawing.Size(231, 13)
        Me.lblCheckBoxSecondline.TabIndex = 20
        Me.lblCheckBoxSecondline.Text = "testguide, if you have set the filter rate to 'None'"
        '
        'grbHelpTextBody
        '
        Me.grbHelpTextBody.Controls.Add(Me.lblHelpTextBody2)
        Me.grbHelpTextBody.Controls.Add(Me.lblHelpTextBody1)
        Me.grbHelpTextBody.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbHelpTextBody.Location = New System.Drawing.Point(9, 308)
        Me.grbHelpTextBody.Name = "grbHelpTextBody"
        Me.grbHelpTextBody.Size = New System.Drawing.Size(545, 65)
        Me.grbHelpTextBody.TabIndex = 23
        Me.grbHelpTextBody.TabStop = False
        Me.grbHelpTextBody.Text = "To reset the filter rate setting"
        '
        'lblHelpTextBody2
        '
        Me.lblHelpTextBody2.AutoSize = True
        Me.lblHelpTextBody2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpTextBody2.Location = New System.Drawing.Point(20, 41)
        Me.lblHelpTextBody2.Name = "lblHelpTextBody2"
        Me.lblHelpTextBody2.Size = New System.Drawing.Size(96, 13)
        Me.lblHelpTextBody2.TabIndex = 18
        Me.lblHelpTextBody2.Text = "lblHelpTextBody12"
        '
        'VT305FilteringOption
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(564, 378)
        Me.Controls.Add(Me.grbHelpTextBody)
        Me.Controls.Add(Me.grpChangeFilteringMode)
        Me.Controls.Add(Me.lblIntroParagraphLine3)
        Me.Controls.Add(Me.lblIntroParagraphLine2)
        Me.Controls.Add(Me.lblIntroParagraphLine1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VT305FilteringOption"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VT305 Filter Rate Setting"
        Me.TopMost = True
        Me.grpChangeFilteringMode.ResumeLayout(False)
        Me.grpChangeFilteringMode.PerformLayout()
        Me.grbHelpTextBody.ResumeLayout(False)
        Me.grbHelpTextBody.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblIntroParagraphLine2 As System.Windows.Forms.Label
    Friend WithEvents lblIntroParagraphLine3 As System.Windows.Forms.Label
    Friend WithEvents grpChangeFilteringMode As System.Windows.Forms.GroupBox
    Friend WithEvents grbHelpTextBody As System.Windows.Forms.GroupBox
    Friend WithEvents lblHelpTextBody2 As System.Windows.Forms.Label
    Friend WithEvents lblCheckBoxSecondline As System.Windows.Forms.Label
End Class
