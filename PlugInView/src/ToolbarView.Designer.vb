<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolbarView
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
        Me.components = New System.ComponentModel.Container()
        Me.PnlToolBar = New System.Windows.Forms.Panel()
        Me.informationIcon = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTestStatus = New System.Windows.Forms.Label()
        Me.lblStadard = New System.Windows.Forms.Label()
        Me.pbProgressBar = New System.Windows.Forms.ProgressBar()
        Me.LblPauseResume = New System.Windows.Forms.Label()
        Me.PbPauseResume = New System.Windows.Forms.PictureBox()
        Me.tBarTools = New System.Windows.Forms.PictureBox()
        Me.TBarBtnStart = New System.Windows.Forms.PictureBox()
        Me.TBarBtnStop = New System.Windows.Forms.PictureBox()
        Me.TBarBtnSkip = New System.Windows.Forms.PictureBox()
        Me.TBarBtnNA = New System.Windows.Forms.PictureBox()
        Me.TBarBTnNext = New System.Windows.Forms.PictureBox()
        Me.TBarBtnPrev = New System.Windows.Forms.PictureBox()
        Me.TBarBtnAbort = New System.Windows.Forms.PictureBox()
        Me.LblTools = New System.Windows.Forms.Label()
        Me.LblNA = New System.Windows.Forms.Label()
        Me.LblSkip = New System.Windows.Forms.Label()
        Me.LblNext = New System.Windows.Forms.Label()
        Me.LblPrev = New System.Windows.Forms.Label()
        Me.LblStart = New System.Windows.Forms.Label()
        Me.LblStop = New System.Windows.Forms.Label()
        Me.LblAbort = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeroAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZeroFlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeroHighPressureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeroLowPressureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeroCalibrationO2SensorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetCalculationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GasSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilteringModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip5 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PnlToolBar.SuspendLayout()
        CType(Me.informationIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PbPauseResume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBarTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarBtnStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarBtnStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarBtnSkip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarBtnNA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarBTnNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarBtnPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarBtnAbort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlToolBar
        '
        Me.PnlToolBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlToolBar.Controls.Add(Me.informationIcon)
        Me.PnlToolBar.Controls.Add(Me.Panel1)
        Me.PnlToolBar.Controls.Add(Me.LblPauseResume)
        Me.PnlToolBar.Controls.Add(Me.PbPauseResume)
        Me.PnlToolBar.Controls.Add(Me.tBarTools)
        Me.PnlToolBar.Controls.Add(Me.TBarBtnStart)
        Me.PnlToolBar.Controls.Add(Me.TBarBtnStop)
        Me.PnlToolBar.Controls.Add(Me.TBarBtnSkip)
        Me.PnlToolBar.Controls.Add(Me.TBarBtnNA)
        Me.PnlToolBar.Controls.Add(Me.TBarBTnNext)
        Me.PnlToolBar.Controls.Add(Me.TBarBtnPrev)
        Me.PnlToolBar.Controls.Add(Me.TBarBtnAbort)
        Me.PnlToolBar.Controls.Add(Me.LblTools)
        Me.PnlToolBar.Controls.Add(Me.LblNA)
        Me.PnlToolBar.Controls.Add(Me.LblSkip)
        Me.PnlToolBar.Controls.Add(Me.LblNext)
        Me.PnlToolBar.Controls.Add(Me.LblPrev)
        Me.PnlToolBar.Controls.Add(Me.LblStart)
        Me.PnlToolBar.Controls.Add(Me.LblStop)
        Me.PnlToolBar.Controls.Add(Me.LblAbort)
        Me.PnlToolBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlToolBar.Location = New System.Drawing.Point(0, 2)
        Me.PnlToolBar.Name = "PnlToolBar"
        Me.PnlToolBar.Size = New System.Drawing.Size(643, 63)
        Me.PnlToolBar.TabIndex = 7
        Me.PnlToolBar.Tag = "abc"
        '
        'informationIcon
        '
        Me.informationIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.informationIcon.Image = Global.PlugInView.My.Resources.Resources.Information
        Me.informationIcon.Location = New System.Drawing.Point(408, 26)
        Me.informationIcon.Name = "informationIcon"
        Me.informationIcon.Size = New System.Drawing.Size(16, 13)
        Me.informationIcon.TabIndex = 39
        Me.informationIcon.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblTestStatus)
        Me.Panel1.Controls.Add(Me.lblStadard)
        Me.Panel1.Controls.Add(Me.pbProgressBar)
        Me.Panel1.Location = New System.Drawing.Point(439, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 60)
        Me.Panel1.TabIndex = 38
        '
        'lblTestStatus
        '
        Me.lblTestStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTestStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestStatus.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTestStatus.Location = New System.Drawing.Point(444, 357)
        Me.lblTestStatus.Name = "lblTestStatus"
        Me.lblTestStatus.Size = New System.Drawing.Size(185, 24)
        Me.lblTestStatus.TabIndex = 1
        Me.lblTestStatus.Text = "Label1"
        Me.lblTestStatus.Visible = False
        '
        'lblStadard
        '
        Me.lblStadard.AutoSize = True
        Me.lblStadard.Location = New System.Drawing.Point(0, 0)
        Me.lblStadard.Name = "lblStadard"
        Me.lblStadard.Size = New System.Drawing.Size(0, 13)
        Me.lblStadard.TabIndex = 2
        '
        'pbProgressBar
        '
        Me.pbProgressBar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbProgressBar.BackColor = System.Drawing.Color.Blue
        Me.pbProgressBar.Enabled = False
        Me.pbProgressBar.Location = New System.Drawing.Point(9, 18)
        Me.pbProgressBar.Name = "pbProgressBar"
        Me.pbProgressBar.Size = New System.Drawing.Size(182, 20)
        Me.pbProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbProgressBar.TabIndex = 37
        Me.pbProgressBar.Visible = False
        '
        'LblPauseResume
        '
        Me.LblPauseResume.AutoSize = True
        Me.LblPauseResume.Location = New System.Drawing.Point(369, 46)
        Me.LblPauseResume.Name = "LblPauseResume"
        Me.LblPauseResume.Size = New System.Drawing.Size(37, 13)
        Me.LblPauseResume.TabIndex = 36
        Me.LblPauseResume.Text = "Pause"
        '
        'PbPauseResume
        '
        Me.PbPauseResume.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbPauseResume.Image = Global.PlugInView.My.Resources.Resources.Pause3
        Me.PbPauseResume.Location = New System.Drawing.Point(370, 4)
        Me.PbPauseResume.Name = "PbPauseResume"
        Me.PbPauseResume.Size = New System.Drawing.Size(38, 38)
        Me.PbPauseResume.TabIndex = 35
        Me.PbPauseResume.TabStop = False
        '
        'tBarTools
        '
        Me.tBarTools.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tBarTools.Image = Global.PlugInView.My.Resources.Resources.Tools1
        Me.tBarTools.Location = New System.Drawing.Point(324, 4)
        Me.tBarTools.Name = "tBarTools"
        Me.tBarTools.Size = New System.Drawing.Size(40, 38)
        Me.tBarTools.TabIndex = 32
        Me.tBarTools.TabStop = False
        '
        'TBarBtnStart
        '
        Me.TBarBtnStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TBarBtnStart.Image = Global.PlugInView.My.Resources.Resources.Start
        Me.TBarBtnStart.Location = New System.Drawing.Point(186, 4)
        Me.TBarBtnStart.Name = "TBarBtnStart"
        Me.TBarBtnStart.Size = New System.Drawing.Size(38, 38)
        Me.TBarBtnStart.TabIndex = 31
        Me.TBarBtnStart.TabStop = False
        '
        'TBarBtnStop
        '
        Me.TBarBtnStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TBarBtnStop.Image = Global.PlugInView.My.Resources.Resources._Stop
        Me.TBarBtnStop.Location = New System.Drawing.Point(140, 4)
        Me.TBarBtnStop.Name = "TBarBtnStop"
        Me.TBarBtnStop.Size = New System.Drawing.Size(38, 38)
        Me.TBarBtnStop.TabIndex = 30
        Me.TBarBtnStop.TabStop = False
        '
        'TBarBtnSkip
        '
        Me.TBarBtnSkip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TBarBtnSkip.Image = Global.PlugInView.My.Resources.Resources.Skip
        Me.TBarBtnSkip.Location = New System.Drawing.Point(278, 4)
        Me.TBarBtnSkip.Name = "TBarBtnSkip"
        Me.TBarBtnSkip.Size = New System.Drawing.Size(38, 38)
        Me.TBarBtnSkip.TabIndex = 28
        Me.TBarBtnSkip.TabStop = False
        '
        'TBarBtnNA
        '
        Me.TBarBtnNA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TBarBtnNA.Image = Global.PlugInView.My.Resources.Resources.NA
        Me.TBarBtnNA.Location = New System.Drawing.Point(232, 4)
        Me.TBarBtnNA.Name = "TBarBtnNA"
        Me.TBarBtnNA.Size = New System.Drawing.Size(38, 38)
        Me.TBarBtnNA.TabIndex = 27
        Me.TBarBtnNA.TabStop = False
        '
        'TBarBTnNext
        '
        Me.TBarBTnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TBarBTnNext.Image = Global.PlugInView.My.Resources.Resources.right_arrow
        Me.TBarBTnNext.Location = New System.Drawing.Point(94, 4)
        Me.TBarBTnNext.Name = "TBarBTnNext"
        Me.TBarBTnNext.Size = New System.Drawing.Size(38, 38)
        Me.TBarBTnNext.TabIndex = 23
        Me.TBarBTnNext.TabStop = False
        '
        'TBarBtnPrev
        '
        Me.TBarBtnPrev.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TBarBtnPrev.Image = Global.PlugInView.My.Resources.Resources.left_arrow
        Me.TBarBtnPrev.Location = New System.Drawing.Point(48, 4)
        Me.TBarBtnPrev.Name = "TBarBtnPrev"
        Me.TBarBtnPrev.Size = New System.Drawing.Size(38, 38)
        Me.TBarBtnPrev.TabIndex = 22
        Me.TBarBtnPrev.TabStop = False
        '
        'TBarBtnAbort
        '
        Me.TBarBtnAbort.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TBarBtnAbort.Image = Global.PlugInView.My.Resources.Resources.Delete
        Me.TBarBtnAbort.Location = New System.Drawing.Point(2, 4)
        Me.TBarBtnAbort.Name = "TBarBtnAbort"
        Me.TBarBtnAbort.Size = New System.Drawing.Size(38, 38)
        Me.TBarBtnAbort.TabIndex = 21
        Me.TBarBtnAbort.TabStop = False
        '
        'LblTools
        '
        Me.LblTools.AutoSize = True
        Me.LblTools.Location = New System.Drawing.Point(326, 46)
        Me.LblTools.Name = "LblTools"
        Me.LblTools.Size = New System.Drawing.Size(33, 13)
        Me.LblTools.TabIndex = 20
        Me.LblTools.Text = "Tools"
        '
        'LblNA
        '
        Me.LblNA.AutoSize = True
        Me.LblNA.Location = New System.Drawing.Point(238, 46)
        Me.LblNA.Name = "LblNA"
        Me.LblNA.Size = New System.Drawing.Size(22, 13)
        Me.LblNA.TabIndex = 19
        Me.LblNA.Text = "NA"
        '
        'LblSkip
        '
        Me.LblSkip.AutoSize = True
        Me.LblSkip.Location = New System.Drawing.Point(280, 46)
        Me.LblSkip.Name = "LblSkip"
        Me.LblSkip.Size = New System.Drawing.Size(28, 13)
        Me.LblSkip.TabIndex = 18
        Me.LblSkip.Text = "Skip"
        '
        'LblNext
        '
        Me.LblNext.AutoSize = True
        Me.LblNext.Location = New System.Drawing.Point(98, 46)
        Me.LblNext.Name = "LblNext"
        Me.LblNext.Size = New System.Drawing.Size(29, 13)
        Me.LblNext.TabIndex = 17
        Me.LblNext.Text = "Next"
        '
        'LblPrev
        '
        Me.LblPrev.AutoSize = True
        Me.LblPrev.Location = New System.Drawing.Point(46, 46)
        Me.LblPrev.Name = "LblPrev"
        Me.LblPrev.Size = New System.Drawing.Size(48, 13)
        Me.LblPrev.TabIndex = 16
        Me.LblPrev.Text = "Previous"
        '
        'LblStart
        '
        Me.LblStart.AutoSize = True
        Me.LblStart.Location = New System.Drawing.Point(192, 46)
        Me.LblStart.Name = "LblStart"
        Me.LblStart.Size = New System.Drawing.Size(29, 13)
        Me.LblStart.TabIndex = 14
        Me.LblStart.Text = "Start"
        '
        'LblStop
        '
        Me.LblStop.AutoSize = True
        Me.LblStop.Location = New System.Drawing.Point(145, 46)
        Me.LblStop.Name = "LblStop"
        Me.LblStop.Size = New System.Drawing.Size(29, 13)
        Me.LblStop.TabIndex = 13
        Me.LblStop.Text = "Stop"
        '
        'LblAbort
        '
        Me.LblAbort.AutoSize = True
        Me.LblAbort.Location = New System.Drawing.Point(5, 46)
        Me.LblAbort.Name = "LblAbort"
        Me.LblAbort.Size = New System.Drawing.Size(32, 13)
        Me.LblAbort.TabIndex = 12
        Me.LblAbort.Text = "Abort"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AToolStripMenuItem, Me.ResetCalculationsToolStripMenuItem, Me.GasSettingsToolStripMenuItem, Me.FilteringModeToolStripMenuItem})
        Me.ContextMenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(241, 136)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem1.Text = "Standards"
        '
        'AToolStripMenuItem
        '
        Me.AToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZeroAllToolStripMenuItem, Me.ToolStripSeparator1, Me.ZeroFlowToolStripMenuItem, Me.ZeroHighPressureToolStripMenuItem, Me.ZeroLowPressureToolStripMenuItem, Me.ZeroCalibrationO2SensorToolStripMenuItem})
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        Me.AToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.AToolStripMenuItem.Text = "Manual Zero"
        '
        'ZeroAllToolStripMenuItem
        '
        Me.ZeroAllToolStripMenuItem.CheckOnClick = True
        Me.ZeroAllToolStripMenuItem.Name = "ZeroAllToolStripMenuItem"
        Me.ZeroAllToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ZeroAllToolStripMenuItem.Text = "ZeroAll"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(224, 6)
        '
        'ZeroFlowToolStripMenuItem
        '
        Me.ZeroFlowToolStripMenuItem.CheckOnClick = True
        Me.ZeroFlowToolStripMenuItem.Name = "ZeroFlowToolStripMenuItem"
        Me.ZeroFlowToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ZeroFlowToolStripMenuItem.Text = "Zero Flow"
        '
        'ZeroHighPressureToolStripMenuItem
        '
        Me.ZeroHighPressureToolStripMenuItem.CheckOnClick = True
        Me.ZeroHighPressureToolStripMenuItem.Name = "ZeroHighPressureToolStripMenuItem"
        Me.ZeroHighPressureToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ZeroHighPressureToolStripMenuItem.Text = "Zero High Pressure"
        '
        'ZeroLowPressureToolStripMenuItem
        '
        Me.ZeroLowPressureToolStripMenuItem.CheckOnClick = True
        Me.ZeroLowPressureToolStripMenuItem.Name = "ZeroLowPressureToolStripMenuItem"
        Me.ZeroLowPressureToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ZeroLowPressureToolStripMenuItem.Text = "Zero Low Pressure"
        '
        'ZeroCalibrationO2SensorToolStripMenuItem
        '
        Me.ZeroCalibrationO2SensorToolStripMenuItem.CheckOnClick = True
        Me.ZeroCalibrationO2SensorToolStripMenuItem.Name = "ZeroCalibrationO2SensorToolStripMenuItem"
        Me.ZeroCalibrationO2SensorToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ZeroCalibrationO2SensorToolStripMenuItem.Text = "Zero/Calibration O2% Sensor"
        '
        'ResetCalculationsToolStripMenuItem
        '
        Me.ResetCalculationsToolStripMenuItem.Enabled = False
        Me.ResetCalculationsToolStripMenuItem.Name = "ResetCalculationsToolStripMenuItem"
        Me.ResetCalculationsToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.ResetCalculationsToolStripMenuItem.Text = "Reset Calculations"
        '
        'GasSettingsToolStripMenuItem
        '
        Me.GasSettingsToolStripMenuItem.Name = "GasSettingsToolStripMenuItem"
        Me.GasSettingsToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.GasSettingsToolStripMenuItem.Text = "Gas Settings"
        '
        'FilteringModeToolStripMenuItem
        '
        Me.FilteringModeToolStripMenuItem.Name = "FilteringModeToolStripMenuItem"
        Me.FilteringModeToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.FilteringModeToolStripMenuItem.Text = "VT305 Filtering Rate Setting"
        '
        'ToolbarView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PnlToolBar)
        Me.Name = "ToolbarView"
        Me.Size = New System.Drawing.Size(643, 65)
        Me.PnlToolBar.ResumeLayout(False)
        Me.PnlToolBar.PerformLayout()
        CType(Me.informationIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PbPauseResume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBarTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarBtnStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarBtnStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarBtnSkip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarBtnNA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarBTnNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarBtnPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarBtnAbort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents LblTools As System.Windows.Forms.Label
    Friend WithEvents LblNA As System.Windows.Forms.Label
    Friend WithEvents LblSkip As System.Windows.Forms.Label
    Friend WithEvents LblNext As System.Windows.Forms.Label
    Friend WithEvents LblPrev As System.Windows.Forms.Label
    Friend WithEvents LblStart As System.Windows.Forms.Label
    Friend WithEvents LblStop As System.Windows.Forms.Label
    Friend WithEvents LblAbort As System.Windows.Forms.Label
    Friend WithEvents TBarBtnSkip As System.Windows.Forms.PictureBox
    Friend WithEvents TBarBtnNA As System.Windows.Forms.PictureBox
    Friend WithEvents TBarBTnNext As System.Windows.Forms.PictureBox
    Friend WithEvents TBarBtnPrev As System.Windows.Forms.PictureBox
    Friend WithEvents TBarBtnAbort As System.Windows.Forms.PictureBox
    Friend WithEvents TBarBtnStart As System.Windows.Forms.PictureBox
    Friend WithEvents TBarBtnStop As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tBarTools As System.Windows.Forms.PictureBox
    Friend WithEvents ZeroAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeroFlowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZeroHighPressureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeroLowPressureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeroCalibrationO2SensorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTestStatus As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetCalculationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PbPauseResume As System.Windows.Forms.PictureBox
    Friend WithEvents LblPauseResume As System.Windows.Forms.Label
    Friend WithEvents pbProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblStadard As System.Windows.Forms.Label
    Friend WithEvents informationIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip5 As System.Windows.Forms.ToolTip
    Friend WithEvents GasSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilteringModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
