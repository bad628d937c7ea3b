<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HelpForm))
        Me.OK = New System.Windows.Forms.Button()
        Me.InformationPic = New System.Windows.Forms.PictureBox()
        Me.HelpLabel1 = New System.Windows.Forms.Label()
        Me.HelpLabel11 = New System.Windows.Forms.Label()
        Me.HelpLabel13 = New System.Windows.Forms.Label()
        Me.HelpSuqareIcon = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.HelpLabel14 = New System.Windows.Forms.Label()
        Me.HelpLabel15 = New System.Windows.Forms.Label()
        Me.HelpLabel16 = New System.Windows.Forms.Label()
        Me.WarningIcon = New System.Windows.Forms.PictureBox()
        Me.HelpLabel12 = New System.Windows.Forms.Label()
        Me.ControlManagerLink = New System.Windows.Forms.LinkLabel()
        Me.HelpLabel5 = New System.Windows.Forms.Label()
        Me.LineLabel = New System.Windows.Forms.Label()
        Me.HelpLabel2 = New System.Windows.Forms.Label()
        Me.HelpLabel3 = New System.Windows.Forms.Label()
        Me.HelpLabel4 = New System.Windows.Forms.Label()
        Me.HelpLabel6 = New System.Windows.Forms.Label()
        Me.HelpLabel7 = New System.Windows.Forms.Label()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.HelpLabel9 = New System.Windows.Forms.Label()
        Me.HelpLabel10 = New System.Windows.Forms.Label()
        Me.HelpLabel17 = New System.Windows.Forms.Label()
        Me.HelpLabel18 = New System.Windows.Forms.Label()
        Me.HelpLabel19 = New System.Windows.Forms.Label()
        Me.HelpLabel20 = New System.Windows.Forms.Label()
        Me.HelpLabel21 = New System.Windows.Forms.Label()
        Me.HelpLabel22 = New System.Windows.Forms.Label()
        Me.HelpLabel23 = New System.Windows.Forms.Label()
        Me.HelpLabel24 = New System.Windows.Forms.Label()
        Me.HelpLabel26 = New System.Windows.Forms.Label()
        Me.HelpLabel27 = New System.Windows.Forms.Label()
        Me.HelpLabel29 = New System.Windows.Forms.Label()
        CType(Me.InformationPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HelpSuqareIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.WarningIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(306, 542)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 1
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'InformationPic
        '
        Me.InformationPic.Image = My.Resources.index1
        Me.InformationPic.InitialImage = CType(resources.GetObject("InformationPic.InitialImage"), System.Drawing.Image)
        Me.InformationPic.Location = New System.Drawing.Point(4, 20)
        Me.InformationPic.Name = "InformationPic"
        Me.InformationPic.Size = New System.Drawing.Size(53, 48)
        Me.InformationPic.TabIndex = 2
        Me.InformationPic.TabStop = False
        '
        'HelpLabel1
        '
        Me.HelpLabel1.AutoSize = True
        Me.HelpLabel1.BackColor = System.Drawing.Color.White
        Me.HelpLabel1.Location = New System.Drawing.Point(58, 17)
        Me.HelpLabel1.Name = "HelpLabel1"
        Me.HelpLabel1.Size = New System.Drawing.Size(277, 13)
        Me.HelpLabel1.TabIndex = 3
        Me.HelpLabel1.Text = "If you are trying to connect VT Plus/Mobile and don’t find"
        '
        'HelpLabel11
        '
        Me.HelpLabel11.AutoSize = True
        Me.HelpLabel11.BackColor = System.Drawing.Color.White
        Me.HelpLabel11.Location = New System.Drawing.Point(96, 216)
        Me.HelpLabel11.Name = "HelpLabel11"
        Me.HelpLabel11.Size = New System.Drawing.Size(268, 13)
        Me.HelpLabel11.TabIndex = 4
        Me.HelpLabel11.Text = "- YES on t device and it shows 'Device locked for USB'"
        '
        'HelpLabel13
        '
        Me.HelpLabel13.AutoSize = True
        Me.HelpLabel13.BackColor = System.Drawing.Color.White
        Me.HelpLabel13.Location = New System.Drawing.Point(58, 257)
        Me.HelpLabel13.Name = "HelpLabel13"
        Me.HelpLabel13.Size = New System.Drawing.Size(265, 13)
        Me.HelpLabel13.TabIndex = 5
        Me.HelpLabel13.Text = "4. Look for 'Mobile Gas Flow Analyzer CDC Device'. It""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'HelpSuqareIcon
        '
        Me.HelpSuqareIcon.BackColor = System.Drawing.Color.White
        Me.HelpSuqareIcon.Location = New System.Drawing.Point(74, 215)
        Me.HelpSuqareIcon.Name = "HelpSuqareIcon"
        Me.HelpSuqareIcon.Size = New System.Drawing.Size(22, 18)
        Me.HelpSuqareIcon.TabIndex = 6
        Me.HelpSuqareIcon.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.HelpLabel29)
        Me.Panel1.Controls.Add(Me.HelpLabel27)
        Me.Panel1.Controls.Add(Me.HelpLabel26)
        Me.Panel1.Controls.Add(Me.HelpLabel24)
        Me.Panel1.Controls.Add(Me.HelpLabel23)
        Me.Panel1.Controls.Add(Me.HelpLabel22)
        Me.Panel1.Controls.Add(Me.HelpLabel21)
        Me.Panel1.Controls.Add(Me.HelpLabel20)
        Me.Panel1.Controls.Add(Me.HelpLabel19)
        Me.Panel1.Controls.Add(Me.HelpLabel18)
        Me.Panel1.Controls.Add(Me.HelpLabel17)
        Me.Panel1.Controls.Add(Me.HelpLabel10)
        Me.Panel1.Controls.Add(Me.HelpLabel9)
        Me.Panel1.Controls.Add(Me.HeaderLabel)
        Me.Panel1.Controls.Add(Me.HelpLabel7)
        Me.Panel1.Controls.Add(Me.HelpLabel6)
        Me.Panel1.Controls.Add(Me.HelpLabel4)
        Me.Panel1.Controls.Add(Me.HelpLabel3)
        Me.Panel1.Controls.Add(Me.HelpLabel2)
        Me.Panel1.Controls.Add(Me.LineLabel)
        Me.Panel1.Controls.Add(Me.HelpLabel5)
        Me.Panel1.Controls.Add(Me.HelpLabel14)
        Me.Panel1.Controls.Add(Me.HelpLabel15)
        Me.Panel1.Controls.Add(Me.HelpLabel16)
        Me.Panel1.Controls.Add(Me.WarningIcon)
        Me.Panel1.Controls.Add(Me.HelpLabel12)
        Me.Panel1.Controls.Add(Me.ControlManagerLink)
        Me.Panel1.Controls.Add(Me.HelpLabel1)
        Me.Panel1.Controls.Add(Me.HelpLabel13)
        Me.Panel1.Controls.Add(Me.HelpSuqareIcon)
        Me.Panel1.Controls.Add(Me.InformationPic)
        Me.Panel1.Controls.Add(Me.HelpLabel11)
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(395, 536)
        Me.Panel1.TabIndex = 7
        '
        'HelpLabel14
        '
        Me.HelpLabel14.AutoSize = True
        Me.HelpLabel14.Location = New System.Drawing.Point(58, 273)
        Me.HelpLabel14.Name = "HelpLabel14"
        Me.HelpLabel14.Size = New System.Drawing.Size(211, 13)
        Me.HelpLabel14.TabIndex = 12
        Me.HelpLabel14.Text = "may be available under 'Other devices' with"
        '
        'HelpLabel15
        '
        Me.HelpLabel15.AutoSize = True
        Me.HelpLabel15.Location = New System.Drawing.Point(312, 273)
        Me.HelpLabel15.Name = "HelpLabel15"
        Me.HelpLabel15.Size = New System.Drawing.Size(33, 13)
        Me.HelpLabel15.TabIndex = 11
        Me.HelpLabel15.Text = "mark,"
        '
        'HelpLabel16
        '
        Me.HelpLabel16.AutoSize = True
        Me.HelpLabel16.Location = New System.Drawing.Point(58, 288)
        Me.HelpLabel16.Name = "HelpLabel16"
        Me.HelpLabel16.Size = New System.Drawing.Size(176, 13)
        Me.HelpLabel16.TabIndex = 10
        Me.HelpLabel16.Text = "indicating the driver is not installed."""
        '
        'WarningIcon
        '
        Me.WarningIcon.Image = My.Resources.Warning
        Me.WarningIcon.Location = New System.Drawing.Point(289, 271)
        Me.WarningIcon.Name = "WarningIcon"
        Me.WarningIcon.Size = New System.Drawing.Size(21, 18)
        Me.WarningIcon.TabIndex = 9
        Me.WarningIcon.TabStop = False
        '
        'HelpLabel12
        '
        Me.HelpLabel12.AutoSize = True
        Me.HelpLabel12.Location = New System.Drawing.Point(58, 238)
        Me.HelpLabel12.Name = "HelpLabel12"
        Me.HelpLabel12.Size = New System.Drawing.Size(100, 13)
        Me.HelpLabel12.TabIndex = 8
        Me.HelpLabel12.Text = "3. On your PC open"
        '
        'ControlManagerLink
        '
        Me.ControlManagerLink.AutoSize = True
        Me.ControlManagerLink.Location = New System.Drawing.Point(163, 238)
        Me.ControlManagerLink.Name = "ControlManagerLink"
        Me.ControlManagerLink.Size = New System.Drawing.Size(160, 13)
        Me.ControlManagerLink.TabIndex = 7
        Me.ControlManagerLink.TabStop = True
        Me.ControlManagerLink.Text = "Control Panel | Device Manager."
        '
        'HelpLabel5
        '
        Me.HelpLabel5.AutoSize = True
        Me.HelpLabel5.Location = New System.Drawing.Point(58, 101)
        Me.HelpLabel5.Name = "HelpLabel5"
        Me.HelpLabel5.Size = New System.Drawing.Size(253, 13)
        Me.HelpLabel5.TabIndex = 13
        Me.HelpLabel5.Text = "If you are trying to connect to VT305 and don’t find"""
        '
        'LineLabel
        '
        Me.LineLabel.AutoSize = True
        Me.LineLabel.Location = New System.Drawing.Point(58, 78)
        Me.LineLabel.Name = "LineLabel"
        Me.LineLabel.Size = New System.Drawing.Size(277, 13)
        Me.LineLabel.TabIndex = 14
        Me.LineLabel.Text = "_____________________________________________"
        '
        'HelpLabel2
        '
        Me.HelpLabel2.AutoSize = True
        Me.HelpLabel2.Location = New System.Drawing.Point(58, 32)
        Me.HelpLabel2.Name = "HelpLabel2"
        Me.HelpLabel2.Size = New System.Drawing.Size(267, 13)
        Me.HelpLabel2.TabIndex = 15
        Me.HelpLabel2.Text = "COM# - Communications Port' in the list, please check"""
        '
        'HelpLabel3
        '
        Me.HelpLabel3.AutoSize = True
        Me.HelpLabel3.Location = New System.Drawing.Point(58, 48)
        Me.HelpLabel3.Name = "HelpLabel3"
        Me.HelpLabel3.Size = New System.Drawing.Size(289, 13)
        Me.HelpLabel3.TabIndex = 16
        Me.HelpLabel3.Text = "for the proper connection between PC and VT Plus/Mobile"""
        '
        'HelpLabel4
        '
        Me.HelpLabel4.AutoSize = True
        Me.HelpLabel4.Location = New System.Drawing.Point(58, 64)
        Me.HelpLabel4.Name = "HelpLabel4"
        Me.HelpLabel4.Size = New System.Drawing.Size(282, 13)
        Me.HelpLabel4.TabIndex = 17
        Me.HelpLabel4.Text = "device and that the device is powered ON, and try again."""
        '
        'HelpLabel6
        '
        Me.HelpLabel6.AutoSize = True
        Me.HelpLabel6.Location = New System.Drawing.Point(58, 117)
        Me.HelpLabel6.Name = "HelpLabel6"
        Me.HelpLabel6.Size = New System.Drawing.Size(268, 13)
        Me.HelpLabel6.TabIndex = 18
        Me.HelpLabel6.Text = "'COM# - Mobile Gas Flow Analyzer CDC Device' in the"""
        '
        'HelpLabel7
        '
        Me.HelpLabel7.AutoSize = True
        Me.HelpLabel7.Location = New System.Drawing.Point(58, 133)
        Me.HelpLabel7.Name = "HelpLabel7"
        Me.HelpLabel7.Size = New System.Drawing.Size(193, 13)
        Me.HelpLabel7.TabIndex = 19
        Me.HelpLabel7.Text = "list, you may be missing VT305 drivers."""
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.Location = New System.Drawing.Point(58, 160)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(105, 13)
        Me.HeaderLabel.TabIndex = 20
        Me.HeaderLabel.Text = "To install drivers,"
        '
        'HelpLabel9
        '
        Me.HelpLabel9.AutoSize = True
        Me.HelpLabel9.Location = New System.Drawing.Point(58, 179)
        Me.HelpLabel9.Name = "HelpLabel9"
        Me.HelpLabel9.Size = New System.Drawing.Size(259, 13)
        Me.HelpLabel9.TabIndex = 21
        Me.HelpLabel9.Text = "1. Connect VT305 device to PC through USB cable."""
        '
        'HelpLabel10
        '
        Me.HelpLabel10.AutoSize = True
        Me.HelpLabel10.Location = New System.Drawing.Point(58, 198)
        Me.HelpLabel10.Name = "HelpLabel10"
        Me.HelpLabel10.Size = New System.Drawing.Size(270, 13)
        Me.HelpLabel10.TabIndex = 22
        Me.HelpLabel10.Text = "2. Restart VT305 device and make sure that you press"""
        '
        'HelpLabel17
        '
        Me.HelpLabel17.AutoSize = True
        Me.HelpLabel17.Location = New System.Drawing.Point(58, 307)
        Me.HelpLabel17.Name = "HelpLabel17"
        Me.HelpLabel17.Size = New System.Drawing.Size(279, 13)
        Me.HelpLabel17.TabIndex = 24
        Me.HelpLabel17.Text = "5. Right click on 'Mobile Gas Flow Analyzer CDC Device'"""
        '
        'HelpLabel18
        '
        Me.HelpLabel18.AutoSize = True
        Me.HelpLabel18.Location = New System.Drawing.Point(58, 323)
        Me.HelpLabel18.Name = "HelpLabel18"
        Me.HelpLabel18.Size = New System.Drawing.Size(264, 13)
        Me.HelpLabel18.TabIndex = 25
        Me.HelpLabel18.Text = "and select 'Update Driver Software…' from the context"""
        '
        'HelpLabel19
        '
        Me.HelpLabel19.AutoSize = True
        Me.HelpLabel19.Location = New System.Drawing.Point(58, 339)
        Me.HelpLabel19.Name = "HelpLabel19"
        Me.HelpLabel19.Size = New System.Drawing.Size(41, 13)
        Me.HelpLabel19.TabIndex = 26
        Me.HelpLabel19.Text = "menu."""
        '
        'HelpLabel20
        '
        Me.HelpLabel20.AutoSize = True
        Me.HelpLabel20.Location = New System.Drawing.Point(58, 359)
        Me.HelpLabel20.Name = "HelpLabel20"
        Me.HelpLabel20.Size = New System.Drawing.Size(249, 13)
        Me.HelpLabel20.TabIndex = 27
        Me.HelpLabel20.Text = "6. Select 'Browse my computer for driver software'.""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'HelpLabel21
        '
        Me.HelpLabel21.AutoSize = True
        Me.HelpLabel21.Location = New System.Drawing.Point(58, 379)
        Me.HelpLabel21.Name = "HelpLabel21"
        Me.HelpLabel21.Size = New System.Drawing.Size(264, 13)
        Me.HelpLabel21.TabIndex = 28
        Me.HelpLabel21.Text = "7. Browse and select 'USB-Driver' folder from the new"""
        '
        'HelpLabel22
        '
        Me.HelpLabel22.AutoSize = True
        Me.HelpLabel22.Location = New System.Drawing.Point(58, 395)
        Me.HelpLabel22.Name = "HelpLabel22"
        Me.HelpLabel22.Size = New System.Drawing.Size(251, 13)
        Me.HelpLabel22.TabIndex = 29
        Me.HelpLabel22.Text = "'Removable Disk' created in your PC and click OK."""
        '
        'HelpLabel23
        '
        Me.HelpLabel23.AutoSize = True
        Me.HelpLabel23.Location = New System.Drawing.Point(58, 414)
        Me.HelpLabel23.Name = "HelpLabel23"
        Me.HelpLabel23.Size = New System.Drawing.Size(253, 13)
        Me.HelpLabel23.TabIndex = 30
        Me.HelpLabel23.Text = "8. Click Next. VT305 driver is successfully installed."""
        '
        'HelpLabel24
        '
        Me.HelpLabel24.AutoSize = True
        Me.HelpLabel24.Location = New System.Drawing.Point(58, 434)
        Me.HelpLabel24.Name = "HelpLabel24"
        Me.HelpLabel24.Size = New System.Drawing.Size(88, 13)
        Me.HelpLabel24.TabIndex = 31
        Me.HelpLabel24.Text = "9. Click CLOSE."""
        '
        'HelpLabel26
        '
        Me.HelpLabel26.AutoSize = True
        Me.HelpLabel26.Location = New System.Drawing.Point(58, 474)
        Me.HelpLabel26.Name = "HelpLabel26"
        Me.HelpLabel26.Size = New System.Drawing.Size(254, 13)
        Me.HelpLabel26.TabIndex = 32
        Me.HelpLabel26.Text = "Your VT305 device is ready for use with Ansur. Click"
        '
        'HelpLabel27
        '
        Me.HelpLabel27.AutoSize = True
        Me.HelpLabel27.Location = New System.Drawing.Point(58, 489)
        Me.HelpLabel27.Name = "HelpLabel27"
        Me.HelpLabel27.Size = New System.Drawing.Size(254, 13)
        Me.HelpLabel27.TabIndex = 33
        Me.HelpLabel27.Text = "Cancel from the 'Select Port' window. Restart VT305"
        '
        'HelpLabel29
        '
        Me.HelpLabel29.AutoSize = True
        Me.HelpLabel29.Location = New System.Drawing.Point(58, 504)
        Me.HelpLabel29.Name = "HelpLabel29"
        Me.HelpLabel29.Size = New System.Drawing.Size(111, 13)
        Me.HelpLabel29.TabIndex = 34
        Me.HelpLabel29.Text = "device and try again."""
        '
        'HelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(398, 577)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help Window"
        Me.TopMost = True
        CType(Me.InformationPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HelpSuqareIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.WarningIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents InformationPic As System.Windows.Forms.PictureBox
    Friend WithEvents HelpLabel1 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel11 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel13 As System.Windows.Forms.Label
    Friend WithEvents HelpSuqareIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ControlManagerLink As System.Windows.Forms.LinkLabel
    Friend WithEvents HelpLabel12 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel14 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel15 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel16 As System.Windows.Forms.Label
    Friend WithEvents WarningIcon As System.Windows.Forms.PictureBox
    Friend WithEvents LineLabel As System.Windows.Forms.Label
    Friend WithEvents HelpLabel5 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel7 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel6 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel4 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel3 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel2 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel29 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel27 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel26 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel24 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel23 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel22 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel21 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel20 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel19 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel18 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel17 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel10 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel9 As System.Windows.Forms.Label
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
End Class
