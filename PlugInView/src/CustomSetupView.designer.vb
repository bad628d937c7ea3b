Partial Class CustomSetupView
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.SerializationFormatter)> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomSetupView))
        Me.pnlCustomSecreen = New System.Windows.Forms.Panel
        Me.gbFBTestSettings = New System.Windows.Forms.GroupBox
        Me.gbFBVTMobile = New System.Windows.Forms.GroupBox
        Me.chkFBVTMTidalVolume = New System.Windows.Forms.CheckedListBox
        Me.lblFBVTMZeroMode = New System.Windows.Forms.Label
        Me.chkFBVTMZeroingMode = New System.Windows.Forms.CheckedListBox
        Me.chkVT305FBListBoxFlowPort = New System.Windows.Forms.CheckedListBox
        Me.lblFBVTMTidalVolume = New System.Windows.Forms.Label
        Me.chkVT305FBListBoxTidalVolume = New System.Windows.Forms.CheckedListBox
        Me.chkVT305FBListBoxZeroMode = New System.Windows.Forms.CheckedListBox
        Me.gbFBVTPlus = New System.Windows.Forms.GroupBox
        Me.chkFBListBoxBreathDetectionMode = New System.Windows.Forms.CheckedListBox
        Me.lblFBBreathDetectionMode = New System.Windows.Forms.Label
        Me.lblFBVTZeroMode = New System.Windows.Forms.Label
        Me.chkFBVTZeroMode = New System.Windows.Forms.CheckedListBox
        Me.lblFBVTTidalVolume = New System.Windows.Forms.Label
        Me.chkFBVTTidalVolume = New System.Windows.Forms.CheckedListBox
        Me.gbFBDeviceSetting = New System.Windows.Forms.GroupBox
        Me.lblFBBreathDetectThresholdUnit = New System.Windows.Forms.Label
        Me.nudFBBreathDetectThreshold = New System.Windows.Forms.NumericUpDown
        Me.lblFBBreathDetectThreshold = New System.Windows.Forms.Label
        Me.chkFBListBoxFlowPort = New System.Windows.Forms.CheckedListBox
        Me.chkFBListBoxPressurePort = New System.Windows.Forms.CheckedListBox
        Me.lblFBPressurePort = New System.Windows.Forms.Label
        Me.lblFBFlowPort = New System.Windows.Forms.Label
        Me.gbFBTestExecution = New System.Windows.Forms.GroupBox
        Me.tblFBExecitionSlider = New System.Windows.Forms.TrackBar
        Me.txtFBTestExecutionSeconds = New System.Windows.Forms.TextBox
        Me.lblFBTestExecutionSeconds = New System.Windows.Forms.Label
        Me.txtFBTestExecutionMinutes = New System.Windows.Forms.TextBox
        Me.lblFBTestExecutionMinutes = New System.Windows.Forms.Label
        Me.txtFBTestExecutionHours = New System.Windows.Forms.TextBox
        Me.lblFBTestExecutionHours = New System.Windows.Forms.Label
        Me.chkFBIndefinite = New System.Windows.Forms.CheckBox
        Me.lblFBTestDuration = New System.Windows.Forms.Label
        Me.gbFBVT305 = New System.Windows.Forms.GroupBox
        Me.lblVT305FlowPortSensor = New System.Windows.Forms.Label
        Me.lblVT305TidalVolume = New System.Windows.Forms.Label
        Me.lblVT305ZeroingMode = New System.Windows.Forms.Label
        Me.lblVT305TidalVolumeLabel = New System.Windows.Forms.Label
        Me.lblVT305FlowPort = New System.Windows.Forms.Label
        Me.lblVT305PressurePort = New System.Windows.Forms.Label
        Me.lblVT305ZeroingModeLabel = New System.Windows.Forms.Label
        Me.chkFBVT305PressurePort = New System.Windows.Forms.CheckedListBox
        Me.gbFBParameterSettings = New System.Windows.Forms.GroupBox
        Me.dgvFBParameterView = New System.Windows.Forms.DataGridView
        Me.dgvFBStandardParameters = New System.Windows.Forms.DataGridView
        Me.cboFBLimitsApply = New System.Windows.Forms.ComboBox
        Me.lblFBLimitsApply = New System.Windows.Forms.Label
        Me.cboFBParameterView = New System.Windows.Forms.ComboBox
        Me.lblFBParameterView = New System.Windows.Forms.Label
        Me.lblFBPredefinedSettings = New System.Windows.Forms.Label
        Me.cboFBPredefiendSettings = New System.Windows.Forms.ComboBox
        Me.gbGasSettings = New System.Windows.Forms.GroupBox
        Me.gbFBGraphSettings = New System.Windows.Forms.GroupBox
        Me.cboFBAutomaticSnapshot = New System.Windows.Forms.ComboBox
        Me.chkFBAutomaticSnapShot = New System.Windows.Forms.CheckBox
        Me.gbFBStackedVolumeSetting = New System.Windows.Forms.GroupBox
        Me.lblFBStackedVolumeCalculatedFor = New System.Windows.Forms.Label
        Me.chkFBStackedVolumeList = New System.Windows.Forms.CheckedListBox
        Me.nudFBBreathStack = New System.Windows.Forms.NumericUpDown
        Me.chkFBBreathToStack = New System.Windows.Forms.CheckBox
        Me.gbFBTrendSetting = New System.Windows.Forms.GroupBox
        Me.txtFBTrendSecondsValue = New System.Windows.Forms.TextBox
        Me.lblFBTrendSecondsLabel = New System.Windows.Forms.Label
        Me.lblFBTrendHoursLabel = New System.Windows.Forms.Label
        Me.txtFBTrendMinutesValue = New System.Windows.Forms.TextBox
        Me.chkFBTrendTimeTitle = New System.Windows.Forms.CheckBox
        Me.lblFBTrendMinutesLabel = New System.Windows.Forms.Label
        Me.chkFBTrendGraph = New System.Windows.Forms.CheckBox
        Me.lblFBSamplingMinute = New System.Windows.Forms.Label
        Me.txtFBSamplingSeconds = New System.Windows.Forms.TextBox
        Me.txtFBTrendHoursValue = New System.Windows.Forms.TextBox
        Me.txtFBSamplingMinute = New System.Windows.Forms.TextBox
        Me.nudFBNoOfBreath = New System.Windows.Forms.NumericUpDown
        Me.rdbFBNumberOfbreath = New System.Windows.Forms.RadioButton
        Me.rdbFBSamplingPeriod = New System.Windows.Forms.RadioButton
        Me.lblFBSamplingSeconds = New System.Windows.Forms.Label
        Me.gbLTGraphSetting = New System.Windows.Forms.GroupBox
        Me.cboLTAutomaticSnapshot = New System.Windows.Forms.ComboBox
        Me.chkLTAutomaticSnapShot = New System.Windows.Forms.CheckBox
        Me.gbLTTrendSetting = New System.Windows.Forms.GroupBox
        Me.txtLTTrendSecondsValue = New System.Windows.Forms.TextBox
        Me.lblLTTrendSecondsLabel = New System.Windows.Forms.Label
        Me.chkLTTrendTimeTitle = New System.Windows.Forms.CheckBox
        Me.lblLTTrendHoursLabel = New System.Windows.Forms.Label
        Me.txtLTTrendMinutesValue = New System.Windows.Forms.TextBox
        Me.txtLTTrendHoursValue = New System.Windows.Forms.TextBox
        Me.lblLTTrendMinutesLabel = New System.Windows.Forms.Label
        Me.chkLTTrendGraph = New System.Windows.Forms.CheckBox
        Me.lblLTSamplingMinute = New System.Windows.Forms.Label
        Me.txtLTSamplingSeconds = New System.Windows.Forms.TextBox
        Me.txtLTSamplingMinute = New System.Windows.Forms.TextBox
        Me.rdbLTSamplingPeriod = New System.Windows.Forms.RadioButton
        Me.lblLTSamplingSeconds = New System.Windows.Forms.Label
        Me.gbLTParameterSetting = New System.Windows.Forms.GroupBox
        Me.cboLTLimitsApply = New System.Windows.Forms.ComboBox
        Me.lblLTLimitsApply = New System.Windows.Forms.Label
        Me.nudLTComplianceValue = New System.Windows.Forms.NumericUpDown
        Me.lblLTComplianceUnit = New System.Windows.Forms.Label
        Me.lblLTComplianceText = New System.Windows.Forms.Label
        Me.dgvLTParametergrid = New System.Windows.Forms.DataGridView
        Me.gbLTTestSettings = New System.Windows.Forms.GroupBox
        Me.gbVT305LTSetting = New System.Windows.Forms.GroupBox
        Me.lblVt305LTPressurePort = New System.Windows.Forms.Label
        Me.chkVT305LTListBoxPressurePort = New System.Windows.Forms.CheckedListBox
        Me.gbLTDeviceSelection = New System.Windows.Forms.GroupBox
        Me.chkLTListBoxPressurePort = New System.Windows.Forms.CheckedListBox
        Me.lblLTPressurePort = New System.Windows.Forms.Label
        Me.gbLTExecutionTime = New System.Windows.Forms.GroupBox
        Me.lblLTTestExecutionSeconds = New System.Windows.Forms.Label
        Me.txtLTTextExecutionSeconds = New System.Windows.Forms.TextBox
        Me.tbLTExecutionSlider = New System.Windows.Forms.TrackBar
        Me.chkLTIndefinite = New System.Windows.Forms.CheckBox
        Me.lblLTExecutionMinute = New System.Windows.Forms.Label
        Me.lblLTExecutionHours = New System.Windows.Forms.Label
        Me.txtLTExecutionMinute = New System.Windows.Forms.TextBox
        Me.txtLTExecutionHours = New System.Windows.Forms.TextBox
        Me.lblLTTestDuration = New System.Windows.Forms.Label
        Me.gbTestGuideSettings = New System.Windows.Forms.GroupBox
        Me.chkAutoAdvance = New System.Windows.Forms.CheckBox
        Me.chkNAButton = New System.Windows.Forms.CheckBox
        Me.chkSkipButton = New System.Windows.Forms.CheckBox
        Me.lstCustomSetupList = New System.Windows.Forms.ListBox
        Me.helpPanel = New System.Windows.Forms.Panel
        Me.txtHelpText = New System.Windows.Forms.Label
        Me.informationIcon = New System.Windows.Forms.PictureBox
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.AdvanceViewControl = New PlugInView.AdvanceView
        Me.GasTypeViewControl = New PlugInView.GasTypeView
        Me.CorrectionModeViewControl = New PlugInView.CorrectionModeView
        Me.pnlCustomSecreen.SuspendLayout()
        Me.gbFBTestSettings.SuspendLayout()
        Me.gbFBVTMobile.SuspendLayout()
        Me.gbFBVTPlus.SuspendLayout()
        Me.gbFBDeviceSetting.SuspendLayout()
        CType(Me.nudFBBreathDetectThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFBTestExecution.SuspendLayout()
        CType(Me.tblFBExecitionSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFBVT305.SuspendLayout()
        Me.gbFBParameterSettings.SuspendLayout()
        CType(Me.dgvFBParameterView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFBStandardParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbGasSettings.SuspendLayout()
        Me.gbFBGraphSettings.SuspendLayout()
        Me.gbFBStackedVolumeSetting.SuspendLayout()
        CType(Me.nudFBBreathStack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFBTrendSetting.SuspendLayout()
        CType(Me.nudFBNoOfBreath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLTGraphSetting.SuspendLayout()
        Me.gbLTTrendSetting.SuspendLayout()
        Me.gbLTParameterSetting.SuspendLayout()
        CType(Me.nudLTComplianceValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvLTParametergrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLTTestSettings.SuspendLayout()
        Me.gbVT305LTSetting.SuspendLayout()
        Me.gbLTDeviceSelection.SuspendLayout()
        Me.gbLTExecutionTime.SuspendLayout()
        CType(Me.tbLTExecutionSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTestGuideSettings.SuspendLayout()
        Me.helpPanel.SuspendLayout()
        CType(Me.informationIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCustomSecreen
        '
        Me.pnlCustomSecreen.Controls.Add(Me.gbFBGraphSettings)
        Me.pnlCustomSecreen.Controls.Add(Me.gbFBTestSettings)
        Me.pnlCustomSecreen.Controls.Add(Me.gbFBParameterSettings)
        Me.pnlCustomSecreen.Controls.Add(Me.gbGasSettings)
        Me.pnlCustomSecreen.Controls.Add(Me.gbLTGraphSetting)
        Me.pnlCustomSecreen.Controls.Add(Me.gbLTParameterSetting)
        Me.pnlCustomSecreen.Controls.Add(Me.gbLTTestSettings)
        Me.pnlCustomSecreen.Controls.Add(Me.gbTestGuideSettings)
        Me.pnlCustomSecreen.Controls.Add(Me.lstCustomSetupList)
        Me.pnlCustomSecreen.Location = New System.Drawing.Point(0, 0)
        Me.pnlCustomSecreen.Name = "pnlCustomSecreen"
        Me.pnlCustomSecreen.Size = New System.Drawing.Size(924, 300)
        Me.pnlCustomSecreen.TabIndex = 98
        Me.pnlCustomSecreen.TabStop = True
        '
        'gbFBTestSettings
        '
        Me.gbFBTestSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbFBTestSettings.Controls.Add(Me.gbFBVTMobile)
        Me.gbFBTestSettings.Controls.Add(Me.gbFBVTPlus)
        Me.gbFBTestSettings.Controls.Add(Me.gbFBDeviceSetting)
        Me.gbFBTestSettings.Controls.Add(Me.gbFBTestExecution)
        Me.gbFBTestSettings.Controls.Add(Me.gbFBVT305)
        Me.gbFBTestSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBTestSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBTestSettings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gbFBTestSettings.Location = New System.Drawing.Point(150, 2)
        Me.gbFBTestSettings.Name = "gbFBTestSettings"
        Me.gbFBTestSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbFBTestSettings.Size = New System.Drawing.Size(768, 287)
        Me.gbFBTestSettings.TabIndex = 99
        Me.gbFBTestSettings.TabStop = False
        Me.gbFBTestSettings.Text = "20503::General Test Setting"
        Me.gbFBTestSettings.Visible = False
        '
        'gbFBVTMobile
        '
        Me.gbFBVTMobile.Controls.Add(Me.chkFBVTMTidalVolume)
        Me.gbFBVTMobile.Controls.Add(Me.lblFBVTMZeroMode)
        Me.gbFBVTMobile.Controls.Add(Me.chkFBVTMZeroingMode)
        Me.gbFBVTMobile.Controls.Add(Me.chkVT305FBListBoxFlowPort)
        Me.gbFBVTMobile.Controls.Add(Me.lblFBVTMTidalVolume)
        Me.gbFBVTMobile.Controls.Add(Me.chkVT305FBListBoxTidalVolume)
        Me.gbFBVTMobile.Controls.Add(Me.chkVT305FBListBoxZeroMode)
        Me.gbFBVTMobile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBVTMobile.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBVTMobile.Location = New System.Drawing.Point(450, 17)
        Me.gbFBVTMobile.Name = "gbFBVTMobile"
        Me.gbFBVTMobile.Size = New System.Drawing.Size(153, 247)
        Me.gbFBVTMobile.TabIndex = 18
        Me.gbFBVTMobile.TabStop = False
        Me.gbFBVTMobile.Text = "VT Mobile"
        '
        'chkFBVTMTidalVolume
        '
        Me.chkFBVTMTidalVolume.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBVTMTidalVolume.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBVTMTidalVolume.CheckOnClick = True
        Me.chkFBVTMTidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBVTMTidalVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBVTMTidalVolume.FormattingEnabled = True
        Me.chkFBVTMTidalVolume.Location = New System.Drawing.Point(4, 110)
        Me.chkFBVTMTidalVolume.Name = "chkFBVTMTidalVolume"
        Me.chkFBVTMTidalVolume.Size = New System.Drawing.Size(130, 45)
        Me.chkFBVTMTidalVolume.TabIndex = 111
        Me.chkFBVTMTidalVolume.ThreeDCheckBoxes = True
        '
        'lblFBVTMZeroMode
        '
        Me.lblFBVTMZeroMode.AutoSize = True
        Me.lblFBVTMZeroMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBVTMZeroMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBVTMZeroMode.Location = New System.Drawing.Point(4, 20)
        Me.lblFBVTMZeroMode.Name = "lblFBVTMZeroMode"
        Me.lblFBVTMZeroMode.Size = New System.Drawing.Size(109, 13)
        Me.lblFBVTMZeroMode.TabIndex = 9
        Me.lblFBVTMZeroMode.Text = "20135::Zeroing Mode"
        '
        'chkFBVTMZeroingMode
        '
        Me.chkFBVTMZeroingMode.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBVTMZeroingMode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBVTMZeroingMode.CheckOnClick = True
        Me.chkFBVTMZeroingMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBVTMZeroingMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBVTMZeroingMode.FormattingEnabled = True
        Me.chkFBVTMZeroingMode.Location = New System.Drawing.Point(4, 38)
        Me.chkFBVTMZeroingMode.Name = "chkFBVTMZeroingMode"
        Me.chkFBVTMZeroingMode.Size = New System.Drawing.Size(130, 30)
        Me.chkFBVTMZeroingMode.TabIndex = 110
        Me.chkFBVTMZeroingMode.ThreeDCheckBoxes = True
        '
        'chkVT305FBListBoxFlowPort
        '
        Me.chkVT305FBListBoxFlowPort.BackColor = System.Drawing.SystemColors.Control
        Me.chkVT305FBListBoxFlowPort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkVT305FBListBoxFlowPort.CheckOnClick = True
        Me.chkVT305FBListBoxFlowPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVT305FBListBoxFlowPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVT305FBListBoxFlowPort.FormattingEnabled = True
        Me.chkVT305FBListBoxFlowPort.Location = New System.Drawing.Point(11, 208)
        Me.chkVT305FBListBoxFlowPort.Name = "chkVT305FBListBoxFlowPort"
        Me.chkVT305FBListBoxFlowPort.Size = New System.Drawing.Size(120, 15)
        Me.chkVT305FBListBoxFlowPort.TabIndex = 124
        Me.chkVT305FBListBoxFlowPort.Visible = False
        '
        'lblFBVTMTidalVolume
        '
        Me.lblFBVTMTidalVolume.AutoSize = True
        Me.lblFBVTMTidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBVTMTidalVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBVTMTidalVolume.Location = New System.Drawing.Point(4, 93)
        Me.lblFBVTMTidalVolume.Name = "lblFBVTMTidalVolume"
        Me.lblFBVTMTidalVolume.Size = New System.Drawing.Size(147, 13)
        Me.lblFBVTMTidalVolume.TabIndex = 5
        Me.lblFBVTMTidalVolume.Text = "20514::BreathDetectionMode"
        '
        'chkVT305FBListBoxTidalVolume
        '
        Me.chkVT305FBListBoxTidalVolume.BackColor = System.Drawing.SystemColors.Control
        Me.chkVT305FBListBoxTidalVolume.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkVT305FBListBoxTidalVolume.CheckOnClick = True
        Me.chkVT305FBListBoxTidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkVT305FBListBoxTidalVolume.FormattingEnabled = True
        Me.chkVT305FBListBoxTidalVolume.Location = New System.Drawing.Point(9, 189)
        Me.chkVT305FBListBoxTidalVolume.Name = "chkVT305FBListBoxTidalVolume"
        Me.chkVT305FBListBoxTidalVolume.Size = New System.Drawing.Size(133, 15)
        Me.chkVT305FBListBoxTidalVolume.TabIndex = 123
        Me.chkVT305FBListBoxTidalVolume.Visible = False
        '
        'chkVT305FBListBoxZeroMode
        '
        Me.chkVT305FBListBoxZeroMode.BackColor = System.Drawing.SystemColors.Control
        Me.chkVT305FBListBoxZeroMode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkVT305FBListBoxZeroMode.CheckOnClick = True
        Me.chkVT305FBListBoxZeroMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkVT305FBListBoxZeroMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVT305FBListBoxZeroMode.FormattingEnabled = True
        Me.chkVT305FBListBoxZeroMode.Location = New System.Drawing.Point(9, 170)
        Me.chkVT305FBListBoxZeroMode.Name = "chkVT305FBListBoxZeroMode"
        Me.chkVT305FBListBoxZeroMode.Size = New System.Drawing.Size(138, 15)
        Me.chkVT305FBListBoxZeroMode.TabIndex = 122
        Me.chkVT305FBListBoxZeroMode.Visible = False
        '
        'gbFBVTPlus
        '
        Me.gbFBVTPlus.Controls.Add(Me.chkFBListBoxBreathDetectionMode)
        Me.gbFBVTPlus.Controls.Add(Me.lblFBBreathDetectionMode)
        Me.gbFBVTPlus.Controls.Add(Me.lblFBVTZeroMode)
        Me.gbFBVTPlus.Controls.Add(Me.chkFBVTZeroMode)
        Me.gbFBVTPlus.Controls.Add(Me.lblFBVTTidalVolume)
        Me.gbFBVTPlus.Controls.Add(Me.chkFBVTTidalVolume)
        Me.gbFBVTPlus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBVTPlus.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBVTPlus.Location = New System.Drawing.Point(259, 18)
        Me.gbFBVTPlus.Name = "gbFBVTPlus"
        Me.gbFBVTPlus.Size = New System.Drawing.Size(186, 247)
        Me.gbFBVTPlus.TabIndex = 19
        Me.gbFBVTPlus.TabStop = False
        Me.gbFBVTPlus.Text = "VT Plus"
        '
        'chkFBListBoxBreathDetectionMode
        '
        Me.chkFBListBoxBreathDetectionMode.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBListBoxBreathDetectionMode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBListBoxBreathDetectionMode.CheckOnClick = True
        Me.chkFBListBoxBreathDetectionMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBListBoxBreathDetectionMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBListBoxBreathDetectionMode.FormattingEnabled = True
        Me.chkFBListBoxBreathDetectionMode.Location = New System.Drawing.Point(4, 99)
        Me.chkFBListBoxBreathDetectionMode.Name = "chkFBListBoxBreathDetectionMode"
        Me.chkFBListBoxBreathDetectionMode.Size = New System.Drawing.Size(175, 60)
        Me.chkFBListBoxBreathDetectionMode.TabIndex = 108
        Me.chkFBListBoxBreathDetectionMode.ThreeDCheckBoxes = True
        '
        'lblFBBreathDetectionMode
        '
        Me.lblFBBreathDetectionMode.AutoSize = True
        Me.lblFBBreathDetectionMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBBreathDetectionMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBBreathDetectionMode.Location = New System.Drawing.Point(4, 83)
        Me.lblFBBreathDetectionMode.Name = "lblFBBreathDetectionMode"
        Me.lblFBBreathDetectionMode.Size = New System.Drawing.Size(147, 13)
        Me.lblFBBreathDetectionMode.TabIndex = 11
        Me.lblFBBreathDetectionMode.Text = "20514::BreathDetectionMode"
        '
        'lblFBVTZeroMode
        '
        Me.lblFBVTZeroMode.AutoSize = True
        Me.lblFBVTZeroMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBVTZeroMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBVTZeroMode.Location = New System.Drawing.Point(4, 20)
        Me.lblFBVTZeroMode.Name = "lblFBVTZeroMode"
        Me.lblFBVTZeroMode.Size = New System.Drawing.Size(109, 13)
        Me.lblFBVTZeroMode.TabIndex = 9
        Me.lblFBVTZeroMode.Text = "20135::Zeroing Mode"
        '
        'chkFBVTZeroMode
        '
        Me.chkFBVTZeroMode.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBVTZeroMode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBVTZeroMode.CheckOnClick = True
        Me.chkFBVTZeroMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBVTZeroMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBVTZeroMode.FormattingEnabled = True
        Me.chkFBVTZeroMode.Location = New System.Drawing.Point(4, 38)
        Me.chkFBVTZeroMode.Name = "chkFBVTZeroMode"
        Me.chkFBVTZeroMode.Size = New System.Drawing.Size(123, 30)
        Me.chkFBVTZeroMode.TabIndex = 107
        Me.chkFBVTZeroMode.ThreeDCheckBoxes = True
        '
        'lblFBVTTidalVolume
        '
        Me.lblFBVTTidalVolume.AutoSize = True
        Me.lblFBVTTidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBVTTidalVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBVTTidalVolume.Location = New System.Drawing.Point(4, 171)
        Me.lblFBVTTidalVolume.Name = "lblFBVTTidalVolume"
        Me.lblFBVTTidalVolume.Size = New System.Drawing.Size(147, 13)
        Me.lblFBVTTidalVolume.TabIndex = 5
        Me.lblFBVTTidalVolume.Text = "20514::BreathDetectionMode"
        '
        'chkFBVTTidalVolume
        '
        Me.chkFBVTTidalVolume.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBVTTidalVolume.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBVTTidalVolume.CheckOnClick = True
        Me.chkFBVTTidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBVTTidalVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBVTTidalVolume.FormattingEnabled = True
        Me.chkFBVTTidalVolume.Location = New System.Drawing.Point(4, 188)
        Me.chkFBVTTidalVolume.Name = "chkFBVTTidalVolume"
        Me.chkFBVTTidalVolume.Size = New System.Drawing.Size(131, 45)
        Me.chkFBVTTidalVolume.TabIndex = 109
        Me.chkFBVTTidalVolume.ThreeDCheckBoxes = True
        '
        'gbFBDeviceSetting
        '
        Me.gbFBDeviceSetting.Controls.Add(Me.lblFBBreathDetectThresholdUnit)
        Me.gbFBDeviceSetting.Controls.Add(Me.nudFBBreathDetectThreshold)
        Me.gbFBDeviceSetting.Controls.Add(Me.lblFBBreathDetectThreshold)
        Me.gbFBDeviceSetting.Controls.Add(Me.chkFBListBoxFlowPort)
        Me.gbFBDeviceSetting.Controls.Add(Me.chkFBListBoxPressurePort)
        Me.gbFBDeviceSetting.Controls.Add(Me.lblFBPressurePort)
        Me.gbFBDeviceSetting.Controls.Add(Me.lblFBFlowPort)
        Me.gbFBDeviceSetting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBDeviceSetting.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBDeviceSetting.Location = New System.Drawing.Point(7, 18)
        Me.gbFBDeviceSetting.Name = "gbFBDeviceSetting"
        Me.gbFBDeviceSetting.Size = New System.Drawing.Size(246, 136)
        Me.gbFBDeviceSetting.TabIndex = 17
        Me.gbFBDeviceSetting.TabStop = False
        Me.gbFBDeviceSetting.Text = "20510::VT Plus/Mobile"
        '
        'lblFBBreathDetectThresholdUnit
        '
        Me.lblFBBreathDetectThresholdUnit.AutoSize = True
        Me.lblFBBreathDetectThresholdUnit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBBreathDetectThresholdUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBBreathDetectThresholdUnit.Location = New System.Drawing.Point(83, 114)
        Me.lblFBBreathDetectThresholdUnit.Name = "lblFBBreathDetectThresholdUnit"
        Me.lblFBBreathDetectThresholdUnit.Size = New System.Drawing.Size(27, 14)
        Me.lblFBBreathDetectThresholdUnit.TabIndex = 107
        Me.lblFBBreathDetectThresholdUnit.Text = "LPM"
        '
        'nudFBBreathDetectThreshold
        '
        Me.nudFBBreathDetectThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFBBreathDetectThreshold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudFBBreathDetectThreshold.Location = New System.Drawing.Point(8, 111)
        Me.nudFBBreathDetectThreshold.Name = "nudFBBreathDetectThreshold"
        Me.nudFBBreathDetectThreshold.Size = New System.Drawing.Size(69, 20)
        Me.nudFBBreathDetectThreshold.TabIndex = 106
        Me.nudFBBreathDetectThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFBBreathDetectThreshold
        '
        Me.lblFBBreathDetectThreshold.AutoSize = True
        Me.lblFBBreathDetectThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBBreathDetectThreshold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBBreathDetectThreshold.Location = New System.Drawing.Point(5, 97)
        Me.lblFBBreathDetectThreshold.Name = "lblFBBreathDetectThreshold"
        Me.lblFBBreathDetectThreshold.Size = New System.Drawing.Size(120, 13)
        Me.lblFBBreathDetectThreshold.TabIndex = 11
        Me.lblFBBreathDetectThreshold.Text = "BreathDetect Threshold"
        '
        'chkFBListBoxFlowPort
        '
        Me.chkFBListBoxFlowPort.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBListBoxFlowPort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBListBoxFlowPort.CheckOnClick = True
        Me.chkFBListBoxFlowPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBListBoxFlowPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBListBoxFlowPort.FormattingEnabled = True
        Me.chkFBListBoxFlowPort.Location = New System.Drawing.Point(118, 36)
        Me.chkFBListBoxFlowPort.Name = "chkFBListBoxFlowPort"
        Me.chkFBListBoxFlowPort.Size = New System.Drawing.Size(67, 30)
        Me.chkFBListBoxFlowPort.TabIndex = 105
        '
        'chkFBListBoxPressurePort
        '
        Me.chkFBListBoxPressurePort.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBListBoxPressurePort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBListBoxPressurePort.CheckOnClick = True
        Me.chkFBListBoxPressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBListBoxPressurePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBListBoxPressurePort.FormattingEnabled = True
        Me.chkFBListBoxPressurePort.Location = New System.Drawing.Point(8, 36)
        Me.chkFBListBoxPressurePort.Name = "chkFBListBoxPressurePort"
        Me.chkFBListBoxPressurePort.Size = New System.Drawing.Size(80, 45)
        Me.chkFBListBoxPressurePort.TabIndex = 104
        '
        'lblFBPressurePort
        '
        Me.lblFBPressurePort.AutoSize = True
        Me.lblFBPressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBPressurePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBPressurePort.Location = New System.Drawing.Point(7, 20)
        Me.lblFBPressurePort.Name = "lblFBPressurePort"
        Me.lblFBPressurePort.Size = New System.Drawing.Size(106, 13)
        Me.lblFBPressurePort.TabIndex = 0
        Me.lblFBPressurePort.Text = "20510::Pressure Port"
        '
        'lblFBFlowPort
        '
        Me.lblFBFlowPort.AutoSize = True
        Me.lblFBFlowPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBFlowPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBFlowPort.Location = New System.Drawing.Point(117, 20)
        Me.lblFBFlowPort.Name = "lblFBFlowPort"
        Me.lblFBFlowPort.Size = New System.Drawing.Size(125, 13)
        Me.lblFBFlowPort.TabIndex = 2
        Me.lblFBFlowPort.Text = "20529::Flow Port/Sensor"
        '
        'gbFBTestExecution
        '
        Me.gbFBTestExecution.Controls.Add(Me.tblFBExecitionSlider)
        Me.gbFBTestExecution.Controls.Add(Me.txtFBTestExecutionSeconds)
        Me.gbFBTestExecution.Controls.Add(Me.lblFBTestExecutionSeconds)
        Me.gbFBTestExecution.Controls.Add(Me.txtFBTestExecutionMinutes)
        Me.gbFBTestExecution.Controls.Add(Me.lblFBTestExecutionMinutes)
        Me.gbFBTestExecution.Controls.Add(Me.txtFBTestExecutionHours)
        Me.gbFBTestExecution.Controls.Add(Me.lblFBTestExecutionHours)
        Me.gbFBTestExecution.Controls.Add(Me.chkFBIndefinite)
        Me.gbFBTestExecution.Controls.Add(Me.lblFBTestDuration)
        Me.gbFBTestExecution.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBTestExecution.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBTestExecution.Location = New System.Drawing.Point(7, 166)
        Me.gbFBTestExecution.Name = "gbFBTestExecution"
        Me.gbFBTestExecution.Size = New System.Drawing.Size(246, 99)
        Me.gbFBTestExecution.TabIndex = 13
        Me.gbFBTestExecution.TabStop = False
        Me.gbFBTestExecution.Text = "20504::Execution Time"
        '
        'tblFBExecitionSlider
        '
        Me.tblFBExecitionSlider.AutoSize = False
        Me.tblFBExecitionSlider.LargeChange = 4
        Me.tblFBExecitionSlider.Location = New System.Drawing.Point(7, 62)
        Me.tblFBExecitionSlider.Maximum = 1080000
        Me.tblFBExecitionSlider.Name = "tblFBExecitionSlider"
        Me.tblFBExecitionSlider.Size = New System.Drawing.Size(232, 25)
        Me.tblFBExecitionSlider.TabIndex = 115
        Me.tblFBExecitionSlider.Value = 1
        '
        'txtFBTestExecutionSeconds
        '
        Me.txtFBTestExecutionSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBTestExecutionSeconds.Location = New System.Drawing.Point(132, 35)
        Me.txtFBTestExecutionSeconds.Name = "txtFBTestExecutionSeconds"
        Me.txtFBTestExecutionSeconds.Size = New System.Drawing.Size(35, 20)
        Me.txtFBTestExecutionSeconds.TabIndex = 114
        Me.txtFBTestExecutionSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFBTestExecutionSeconds
        '
        Me.lblFBTestExecutionSeconds.AutoSize = True
        Me.lblFBTestExecutionSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBTestExecutionSeconds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBTestExecutionSeconds.Location = New System.Drawing.Point(169, 39)
        Me.lblFBTestExecutionSeconds.Name = "lblFBTestExecutionSeconds"
        Me.lblFBTestExecutionSeconds.Size = New System.Drawing.Size(24, 13)
        Me.lblFBTestExecutionSeconds.TabIndex = 113
        Me.lblFBTestExecutionSeconds.Text = "sec"
        '
        'txtFBTestExecutionMinutes
        '
        Me.txtFBTestExecutionMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBTestExecutionMinutes.Location = New System.Drawing.Point(70, 35)
        Me.txtFBTestExecutionMinutes.Name = "txtFBTestExecutionMinutes"
        Me.txtFBTestExecutionMinutes.Size = New System.Drawing.Size(35, 20)
        Me.txtFBTestExecutionMinutes.TabIndex = 112
        Me.txtFBTestExecutionMinutes.Text = "10"
        Me.txtFBTestExecutionMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFBTestExecutionMinutes
        '
        Me.lblFBTestExecutionMinutes.AutoSize = True
        Me.lblFBTestExecutionMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBTestExecutionMinutes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBTestExecutionMinutes.Location = New System.Drawing.Point(108, 39)
        Me.lblFBTestExecutionMinutes.Name = "lblFBTestExecutionMinutes"
        Me.lblFBTestExecutionMinutes.Size = New System.Drawing.Size(23, 13)
        Me.lblFBTestExecutionMinutes.TabIndex = 111
        Me.lblFBTestExecutionMinutes.Text = "min"
        '
        'txtFBTestExecutionHours
        '
        Me.txtFBTestExecutionHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBTestExecutionHours.Location = New System.Drawing.Point(8, 35)
        Me.txtFBTestExecutionHours.Name = "txtFBTestExecutionHours"
        Me.txtFBTestExecutionHours.Size = New System.Drawing.Size(35, 20)
        Me.txtFBTestExecutionHours.TabIndex = 110
        Me.txtFBTestExecutionHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFBTestExecutionHours
        '
        Me.lblFBTestExecutionHours.AutoSize = True
        Me.lblFBTestExecutionHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBTestExecutionHours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBTestExecutionHours.Location = New System.Drawing.Point(47, 39)
        Me.lblFBTestExecutionHours.Name = "lblFBTestExecutionHours"
        Me.lblFBTestExecutionHours.Size = New System.Drawing.Size(21, 13)
        Me.lblFBTestExecutionHours.TabIndex = 107
        Me.lblFBTestExecutionHours.Text = "hrs"
        '
        'chkFBIndefinite
        '
        Me.chkFBIndefinite.AutoSize = True
        Me.chkFBIndefinite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBIndefinite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBIndefinite.Location = New System.Drawing.Point(119, 14)
        Me.chkFBIndefinite.Name = "chkFBIndefinite"
        Me.chkFBIndefinite.Size = New System.Drawing.Size(105, 18)
        Me.chkFBIndefinite.TabIndex = 106
        Me.chkFBIndefinite.Text = "20573::Indefinite"
        Me.chkFBIndefinite.UseVisualStyleBackColor = True
        '
        'lblFBTestDuration
        '
        Me.lblFBTestDuration.AutoSize = True
        Me.lblFBTestDuration.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBTestDuration.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBTestDuration.Location = New System.Drawing.Point(6, 14)
        Me.lblFBTestDuration.Name = "lblFBTestDuration"
        Me.lblFBTestDuration.Size = New System.Drawing.Size(106, 14)
        Me.lblFBTestDuration.TabIndex = 0
        Me.lblFBTestDuration.Text = "20506::Test Duration"
        '
        'gbFBVT305
        '
        Me.gbFBVT305.Controls.Add(Me.lblVT305FlowPortSensor)
        Me.gbFBVT305.Controls.Add(Me.lblVT305TidalVolume)
        Me.gbFBVT305.Controls.Add(Me.lblVT305ZeroingMode)
        Me.gbFBVT305.Controls.Add(Me.lblVT305TidalVolumeLabel)
        Me.gbFBVT305.Controls.Add(Me.lblVT305FlowPort)
        Me.gbFBVT305.Controls.Add(Me.lblVT305PressurePort)
        Me.gbFBVT305.Controls.Add(Me.lblVT305ZeroingModeLabel)
        Me.gbFBVT305.Controls.Add(Me.chkFBVT305PressurePort)
        Me.gbFBVT305.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBVT305.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBVT305.Location = New System.Drawing.Point(608, 16)
        Me.gbFBVT305.Name = "gbFBVT305"
        Me.gbFBVT305.Size = New System.Drawing.Size(152, 247)
        Me.gbFBVT305.TabIndex = 20
        Me.gbFBVT305.TabStop = False
        Me.gbFBVT305.Text = "VT 305"
        '
        'lblVT305FlowPortSensor
        '
        Me.lblVT305FlowPortSensor.AutoSize = True
        Me.lblVT305FlowPortSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305FlowPortSensor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305FlowPortSensor.Location = New System.Drawing.Point(6, 204)
        Me.lblVT305FlowPortSensor.Name = "lblVT305FlowPortSensor"
        Me.lblVT305FlowPortSensor.Size = New System.Drawing.Size(123, 13)
        Me.lblVT305FlowPortSensor.TabIndex = 127
        Me.lblVT305FlowPortSensor.Text = "lblVT305FlowPortSensor"
        '
        'lblVT305TidalVolume
        '
        Me.lblVT305TidalVolume.AutoSize = True
        Me.lblVT305TidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305TidalVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305TidalVolume.Location = New System.Drawing.Point(6, 85)
        Me.lblVT305TidalVolume.Name = "lblVT305TidalVolume"
        Me.lblVT305TidalVolume.Size = New System.Drawing.Size(107, 13)
        Me.lblVT305TidalVolume.TabIndex = 126
        Me.lblVT305TidalVolume.Text = "lblVT305TidalVolume"
        '
        'lblVT305ZeroingMode
        '
        Me.lblVT305ZeroingMode.AutoSize = True
        Me.lblVT305ZeroingMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305ZeroingMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305ZeroingMode.Location = New System.Drawing.Point(6, 37)
        Me.lblVT305ZeroingMode.Name = "lblVT305ZeroingMode"
        Me.lblVT305ZeroingMode.Size = New System.Drawing.Size(112, 13)
        Me.lblVT305ZeroingMode.TabIndex = 125
        Me.lblVT305ZeroingMode.Text = "lblVT305ZeroingMode"
        '
        'lblVT305TidalVolumeLabel
        '
        Me.lblVT305TidalVolumeLabel.AutoSize = True
        Me.lblVT305TidalVolumeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305TidalVolumeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305TidalVolumeLabel.Location = New System.Drawing.Point(6, 70)
        Me.lblVT305TidalVolumeLabel.Name = "lblVT305TidalVolumeLabel"
        Me.lblVT305TidalVolumeLabel.Size = New System.Drawing.Size(104, 13)
        Me.lblVT305TidalVolumeLabel.TabIndex = 116
        Me.lblVT305TidalVolumeLabel.Text = "20514::Tidal Volume"
        '
        'lblVT305FlowPort
        '
        Me.lblVT305FlowPort.AutoSize = True
        Me.lblVT305FlowPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305FlowPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305FlowPort.Location = New System.Drawing.Point(6, 191)
        Me.lblVT305FlowPort.Name = "lblVT305FlowPort"
        Me.lblVT305FlowPort.Size = New System.Drawing.Size(125, 13)
        Me.lblVT305FlowPort.TabIndex = 108
        Me.lblVT305FlowPort.Text = "20529::Flow Port/Sensor"
        '
        'lblVT305PressurePort
        '
        Me.lblVT305PressurePort.AutoSize = True
        Me.lblVT305PressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305PressurePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305PressurePort.Location = New System.Drawing.Point(6, 110)
        Me.lblVT305PressurePort.Name = "lblVT305PressurePort"
        Me.lblVT305PressurePort.Size = New System.Drawing.Size(106, 13)
        Me.lblVT305PressurePort.TabIndex = 108
        Me.lblVT305PressurePort.Text = "20510::Pressure Port"
        '
        'lblVT305ZeroingModeLabel
        '
        Me.lblVT305ZeroingModeLabel.AutoSize = True
        Me.lblVT305ZeroingModeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305ZeroingModeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305ZeroingModeLabel.Location = New System.Drawing.Point(6, 20)
        Me.lblVT305ZeroingModeLabel.Name = "lblVT305ZeroingModeLabel"
        Me.lblVT305ZeroingModeLabel.Size = New System.Drawing.Size(109, 13)
        Me.lblVT305ZeroingModeLabel.TabIndex = 112
        Me.lblVT305ZeroingModeLabel.Text = "20135::Zeroing Mode"
        '
        'chkFBVT305PressurePort
        '
        Me.chkFBVT305PressurePort.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBVT305PressurePort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBVT305PressurePort.CheckOnClick = True
        Me.chkFBVT305PressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBVT305PressurePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBVT305PressurePort.FormattingEnabled = True
        Me.chkFBVT305PressurePort.Location = New System.Drawing.Point(6, 128)
        Me.chkFBVT305PressurePort.Name = "chkFBVT305PressurePort"
        Me.chkFBVT305PressurePort.Size = New System.Drawing.Size(138, 60)
        Me.chkFBVT305PressurePort.TabIndex = 114
        '
        'gbFBParameterSettings
        '
        Me.gbFBParameterSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbFBParameterSettings.Controls.Add(Me.dgvFBParameterView)
        Me.gbFBParameterSettings.Controls.Add(Me.dgvFBStandardParameters)
        Me.gbFBParameterSettings.Controls.Add(Me.cboFBLimitsApply)
        Me.gbFBParameterSettings.Controls.Add(Me.lblFBLimitsApply)
        Me.gbFBParameterSettings.Controls.Add(Me.cboFBParameterView)
        Me.gbFBParameterSettings.Controls.Add(Me.lblFBParameterView)
        Me.gbFBParameterSettings.Controls.Add(Me.lblFBPredefinedSettings)
        Me.gbFBParameterSettings.Controls.Add(Me.cboFBPredefiendSettings)
        Me.gbFBParameterSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBParameterSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBParameterSettings.Location = New System.Drawing.Point(150, 0)
        Me.gbFBParameterSettings.Name = "gbFBParameterSettings"
        Me.gbFBParameterSettings.Size = New System.Drawing.Size(768, 287)
        Me.gbFBParameterSettings.TabIndex = 25
        Me.gbFBParameterSettings.TabStop = False
        Me.gbFBParameterSettings.Text = "25074::Parameter Settings"
        '
        'dgvFBParameterView
        '
        Me.dgvFBParameterView.AllowUserToAddRows = False
        Me.dgvFBParameterView.AllowUserToDeleteRows = False
        Me.dgvFBParameterView.AllowUserToResizeRows = False
        Me.dgvFBParameterView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvFBParameterView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvFBParameterView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFBParameterView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFBParameterView.Location = New System.Drawing.Point(6, 69)
        Me.dgvFBParameterView.MultiSelect = False
        Me.dgvFBParameterView.Name = "dgvFBParameterView"
        Me.dgvFBParameterView.RowHeadersWidth = 10
        Me.dgvFBParameterView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.dgvFBParameterView.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvFBParameterView.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvFBParameterView.Size = New System.Drawing.Size(393, 200)
        Me.dgvFBParameterView.TabIndex = 4
        '
        'dgvFBStandardParameters
        '
        Me.dgvFBStandardParameters.AllowUserToAddRows = False
        Me.dgvFBStandardParameters.AllowUserToDeleteRows = False
        Me.dgvFBStandardParameters.AllowUserToResizeRows = False
        Me.dgvFBStandardParameters.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvFBStandardParameters.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvFBStandardParameters.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvFBStandardParameters.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFBStandardParameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFBStandardParameters.Location = New System.Drawing.Point(410, 68)
        Me.dgvFBStandardParameters.MultiSelect = False
        Me.dgvFBStandardParameters.Name = "dgvFBStandardParameters"
        Me.dgvFBStandardParameters.RowHeadersWidth = 10
        Me.dgvFBStandardParameters.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        Me.dgvFBStandardParameters.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvFBStandardParameters.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvFBStandardParameters.Size = New System.Drawing.Size(229, 213)
        Me.dgvFBStandardParameters.TabIndex = 20
        '
        'cboFBLimitsApply
        '
        Me.cboFBLimitsApply.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFBLimitsApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFBLimitsApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboFBLimitsApply.FormattingEnabled = True
        Me.cboFBLimitsApply.Location = New System.Drawing.Point(425, 16)
        Me.cboFBLimitsApply.Name = "cboFBLimitsApply"
        Me.cboFBLimitsApply.Size = New System.Drawing.Size(121, 21)
        Me.cboFBLimitsApply.TabIndex = 19
        '
        'lblFBLimitsApply
        '
        Me.lblFBLimitsApply.AutoSize = True
        Me.lblFBLimitsApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBLimitsApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBLimitsApply.Location = New System.Drawing.Point(302, 20)
        Me.lblFBLimitsApply.Name = "lblFBLimitsApply"
        Me.lblFBLimitsApply.Size = New System.Drawing.Size(117, 13)
        Me.lblFBLimitsApply.TabIndex = 18
        Me.lblFBLimitsApply.Text = "20582::Limits Apply To:"
        '
        'cboFBParameterView
        '
        Me.cboFBParameterView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFBParameterView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFBParameterView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboFBParameterView.FormattingEnabled = True
        Me.cboFBParameterView.Location = New System.Drawing.Point(151, 42)
        Me.cboFBParameterView.Name = "cboFBParameterView"
        Me.cboFBParameterView.Size = New System.Drawing.Size(142, 21)
        Me.cboFBParameterView.TabIndex = 3
        '
        'lblFBParameterView
        '
        Me.lblFBParameterView.AutoSize = True
        Me.lblFBParameterView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBParameterView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBParameterView.Location = New System.Drawing.Point(6, 46)
        Me.lblFBParameterView.Name = "lblFBParameterView"
        Me.lblFBParameterView.Size = New System.Drawing.Size(117, 13)
        Me.lblFBParameterView.TabIndex = 2
        Me.lblFBParameterView.Text = "20535::Parameter View"
        '
        'lblFBPredefinedSettings
        '
        Me.lblFBPredefinedSettings.AutoSize = True
        Me.lblFBPredefinedSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBPredefinedSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBPredefinedSettings.Location = New System.Drawing.Point(6, 20)
        Me.lblFBPredefinedSettings.Name = "lblFBPredefinedSettings"
        Me.lblFBPredefinedSettings.Size = New System.Drawing.Size(130, 13)
        Me.lblFBPredefinedSettings.TabIndex = 1
        Me.lblFBPredefinedSettings.Text = "20528::Predefined Setting"
        '
        'cboFBPredefiendSettings
        '
        Me.cboFBPredefiendSettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFBPredefiendSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFBPredefiendSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboFBPredefiendSettings.FormattingEnabled = True
        Me.cboFBPredefiendSettings.Location = New System.Drawing.Point(151, 16)
        Me.cboFBPredefiendSettings.Name = "cboFBPredefiendSettings"
        Me.cboFBPredefiendSettings.Size = New System.Drawing.Size(142, 21)
        Me.cboFBPredefiendSettings.TabIndex = 0
        '
        'gbGasSettings
        '
        Me.gbGasSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbGasSettings.Controls.Add(Me.AdvanceViewControl)
        Me.gbGasSettings.Controls.Add(Me.GasTypeViewControl)
        Me.gbGasSettings.Controls.Add(Me.CorrectionModeViewControl)
        Me.gbGasSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbGasSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbGasSettings.Location = New System.Drawing.Point(150, 0)
        Me.gbGasSettings.Name = "gbGasSettings"
        Me.gbGasSettings.Size = New System.Drawing.Size(768, 287)
        Me.gbGasSettings.TabIndex = 1
        Me.gbGasSettings.TabStop = False
        Me.gbGasSettings.Text = "20164::Gas Settings"
        '
        'gbFBGraphSettings
        '
        Me.gbFBGraphSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbFBGraphSettings.CausesValidation = False
        Me.gbFBGraphSettings.Controls.Add(Me.cboFBAutomaticSnapshot)
        Me.gbFBGraphSettings.Controls.Add(Me.chkFBAutomaticSnapShot)
        Me.gbFBGraphSettings.Controls.Add(Me.gbFBStackedVolumeSetting)
        Me.gbFBGraphSettings.Controls.Add(Me.gbFBTrendSetting)
        Me.gbFBGraphSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBGraphSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBGraphSettings.Location = New System.Drawing.Point(150, 2)
        Me.gbFBGraphSettings.Name = "gbFBGraphSettings"
        Me.gbFBGraphSettings.Size = New System.Drawing.Size(768, 287)
        Me.gbFBGraphSettings.TabIndex = 23
        Me.gbFBGraphSettings.TabStop = False
        Me.gbFBGraphSettings.Text = "20502::Graph Settings"
        Me.gbFBGraphSettings.Visible = False
        '
        'cboFBAutomaticSnapshot
        '
        Me.cboFBAutomaticSnapshot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFBAutomaticSnapshot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboFBAutomaticSnapshot.FormattingEnabled = True
        Me.cboFBAutomaticSnapshot.Location = New System.Drawing.Point(229, 20)
        Me.cboFBAutomaticSnapshot.Name = "cboFBAutomaticSnapshot"
        Me.cboFBAutomaticSnapshot.Size = New System.Drawing.Size(121, 21)
        Me.cboFBAutomaticSnapshot.TabIndex = 6
        '
        'chkFBAutomaticSnapShot
        '
        Me.chkFBAutomaticSnapShot.AutoSize = True
        Me.chkFBAutomaticSnapShot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkFBAutomaticSnapShot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBAutomaticSnapShot.Location = New System.Drawing.Point(18, 22)
        Me.chkFBAutomaticSnapShot.Name = "chkFBAutomaticSnapShot"
        Me.chkFBAutomaticSnapShot.Size = New System.Drawing.Size(195, 17)
        Me.chkFBAutomaticSnapShot.TabIndex = 5
        Me.chkFBAutomaticSnapShot.Text = "20558::Enable Automatic SnapShot"
        Me.chkFBAutomaticSnapShot.UseVisualStyleBackColor = True
        '
        'gbFBStackedVolumeSetting
        '
        Me.gbFBStackedVolumeSetting.Controls.Add(Me.lblFBStackedVolumeCalculatedFor)
        Me.gbFBStackedVolumeSetting.Controls.Add(Me.chkFBStackedVolumeList)
        Me.gbFBStackedVolumeSetting.Controls.Add(Me.nudFBBreathStack)
        Me.gbFBStackedVolumeSetting.Controls.Add(Me.chkFBBreathToStack)
        Me.gbFBStackedVolumeSetting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBStackedVolumeSetting.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBStackedVolumeSetting.Location = New System.Drawing.Point(7, 55)
        Me.gbFBStackedVolumeSetting.Name = "gbFBStackedVolumeSetting"
        Me.gbFBStackedVolumeSetting.Size = New System.Drawing.Size(506, 90)
        Me.gbFBStackedVolumeSetting.TabIndex = 0
        Me.gbFBStackedVolumeSetting.TabStop = False
        Me.gbFBStackedVolumeSetting.Text = "20575::Stacked Volume Settings"
        '
        'lblFBStackedVolumeCalculatedFor
        '
        Me.lblFBStackedVolumeCalculatedFor.AutoSize = True
        Me.lblFBStackedVolumeCalculatedFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBStackedVolumeCalculatedFor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBStackedVolumeCalculatedFor.Location = New System.Drawing.Point(11, 55)
        Me.lblFBStackedVolumeCalculatedFor.Name = "lblFBStackedVolumeCalculatedFor"
        Me.lblFBStackedVolumeCalculatedFor.Size = New System.Drawing.Size(195, 13)
        Me.lblFBStackedVolumeCalculatedFor.TabIndex = 5
        Me.lblFBStackedVolumeCalculatedFor.Text = "20579::Stacked Volume Calculated For:"
        '
        'chkFBStackedVolumeList
        '
        Me.chkFBStackedVolumeList.BackColor = System.Drawing.SystemColors.Control
        Me.chkFBStackedVolumeList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkFBStackedVolumeList.CheckOnClick = True
        Me.chkFBStackedVolumeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBStackedVolumeList.FormattingEnabled = True
        Me.chkFBStackedVolumeList.Location = New System.Drawing.Point(223, 55)
        Me.chkFBStackedVolumeList.Name = "chkFBStackedVolumeList"
        Me.chkFBStackedVolumeList.Size = New System.Drawing.Size(173, 30)
        Me.chkFBStackedVolumeList.TabIndex = 4
        '
        'nudFBBreathStack
        '
        Me.nudFBBreathStack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFBBreathStack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudFBBreathStack.Location = New System.Drawing.Point(223, 23)
        Me.nudFBBreathStack.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudFBBreathStack.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFBBreathStack.Name = "nudFBBreathStack"
        Me.nudFBBreathStack.Size = New System.Drawing.Size(50, 20)
        Me.nudFBBreathStack.TabIndex = 3
        Me.nudFBBreathStack.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFBBreathStack.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkFBBreathToStack
        '
        Me.chkFBBreathToStack.AutoSize = True
        Me.chkFBBreathToStack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBBreathToStack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBBreathToStack.Location = New System.Drawing.Point(11, 23)
        Me.chkFBBreathToStack.Name = "chkFBBreathToStack"
        Me.chkFBBreathToStack.Size = New System.Drawing.Size(193, 17)
        Me.chkFBBreathToStack.TabIndex = 2
        Me.chkFBBreathToStack.Text = "20576::Number of Breaths to Stack"
        Me.chkFBBreathToStack.UseVisualStyleBackColor = True
        '
        'gbFBTrendSetting
        '
        Me.gbFBTrendSetting.Controls.Add(Me.txtFBTrendSecondsValue)
        Me.gbFBTrendSetting.Controls.Add(Me.lblFBTrendSecondsLabel)
        Me.gbFBTrendSetting.Controls.Add(Me.lblFBTrendHoursLabel)
        Me.gbFBTrendSetting.Controls.Add(Me.txtFBTrendMinutesValue)
        Me.gbFBTrendSetting.Controls.Add(Me.chkFBTrendTimeTitle)
        Me.gbFBTrendSetting.Controls.Add(Me.lblFBTrendMinutesLabel)
        Me.gbFBTrendSetting.Controls.Add(Me.chkFBTrendGraph)
        Me.gbFBTrendSetting.Controls.Add(Me.lblFBSamplingMinute)
        Me.gbFBTrendSetting.Controls.Add(Me.txtFBSamplingSeconds)
        Me.gbFBTrendSetting.Controls.Add(Me.txtFBTrendHoursValue)
        Me.gbFBTrendSetting.Controls.Add(Me.txtFBSamplingMinute)
        Me.gbFBTrendSetting.Controls.Add(Me.nudFBNoOfBreath)
        Me.gbFBTrendSetting.Controls.Add(Me.rdbFBNumberOfbreath)
        Me.gbFBTrendSetting.Controls.Add(Me.rdbFBSamplingPeriod)
        Me.gbFBTrendSetting.Controls.Add(Me.lblFBSamplingSeconds)
        Me.gbFBTrendSetting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFBTrendSetting.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbFBTrendSetting.Location = New System.Drawing.Point(7, 148)
        Me.gbFBTrendSetting.Name = "gbFBTrendSetting"
        Me.gbFBTrendSetting.Size = New System.Drawing.Size(506, 117)
        Me.gbFBTrendSetting.TabIndex = 4
        Me.gbFBTrendSetting.TabStop = False
        Me.gbFBTrendSetting.Text = "20579::Trend Graph Settings"
        '
        'txtFBTrendSecondsValue
        '
        Me.txtFBTrendSecondsValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBTrendSecondsValue.Location = New System.Drawing.Point(312, 43)
        Me.txtFBTrendSecondsValue.Name = "txtFBTrendSecondsValue"
        Me.txtFBTrendSecondsValue.Size = New System.Drawing.Size(36, 20)
        Me.txtFBTrendSecondsValue.TabIndex = 31
        Me.txtFBTrendSecondsValue.Text = "0"
        Me.txtFBTrendSecondsValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFBTrendSecondsLabel
        '
        Me.lblFBTrendSecondsLabel.AutoSize = True
        Me.lblFBTrendSecondsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBTrendSecondsLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBTrendSecondsLabel.Location = New System.Drawing.Point(352, 46)
        Me.lblFBTrendSecondsLabel.Name = "lblFBTrendSecondsLabel"
        Me.lblFBTrendSecondsLabel.Size = New System.Drawing.Size(26, 13)
        Me.lblFBTrendSecondsLabel.TabIndex = 30
        Me.lblFBTrendSecondsLabel.Text = "Sec"
        '
        'lblFBTrendHoursLabel
        '
        Me.lblFBTrendHoursLabel.AutoSize = True
        Me.lblFBTrendHoursLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBTrendHoursLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBTrendHoursLabel.Location = New System.Drawing.Point(197, 47)
        Me.lblFBTrendHoursLabel.Name = "lblFBTrendHoursLabel"
        Me.lblFBTrendHoursLabel.Size = New System.Drawing.Size(23, 13)
        Me.lblFBTrendHoursLabel.TabIndex = 28
        Me.lblFBTrendHoursLabel.Text = "Hrs"
        '
        'txtFBTrendMinutesValue
        '
        Me.txtFBTrendMinutesValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBTrendMinutesValue.Location = New System.Drawing.Point(236, 43)
        Me.txtFBTrendMinutesValue.Name = "txtFBTrendMinutesValue"
        Me.txtFBTrendMinutesValue.Size = New System.Drawing.Size(36, 20)
        Me.txtFBTrendMinutesValue.TabIndex = 27
        Me.txtFBTrendMinutesValue.Text = "0"
        Me.txtFBTrendMinutesValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkFBTrendTimeTitle
        '
        Me.chkFBTrendTimeTitle.AutoSize = True
        Me.chkFBTrendTimeTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBTrendTimeTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBTrendTimeTitle.Location = New System.Drawing.Point(10, 48)
        Me.chkFBTrendTimeTitle.Name = "chkFBTrendTimeTitle"
        Me.chkFBTrendTimeTitle.Size = New System.Drawing.Size(80, 17)
        Me.chkFBTrendTimeTitle.TabIndex = 29
        Me.chkFBTrendTimeTitle.Text = "Trend Time"
        Me.chkFBTrendTimeTitle.UseVisualStyleBackColor = True
        '
        'lblFBTrendMinutesLabel
        '
        Me.lblFBTrendMinutesLabel.AutoSize = True
        Me.lblFBTrendMinutesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBTrendMinutesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBTrendMinutesLabel.Location = New System.Drawing.Point(274, 47)
        Me.lblFBTrendMinutesLabel.Name = "lblFBTrendMinutesLabel"
        Me.lblFBTrendMinutesLabel.Size = New System.Drawing.Size(24, 13)
        Me.lblFBTrendMinutesLabel.TabIndex = 25
        Me.lblFBTrendMinutesLabel.Text = "Min"
        '
        'chkFBTrendGraph
        '
        Me.chkFBTrendGraph.AutoSize = True
        Me.chkFBTrendGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFBTrendGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFBTrendGraph.Location = New System.Drawing.Point(10, 22)
        Me.chkFBTrendGraph.Name = "chkFBTrendGraph"
        Me.chkFBTrendGraph.Size = New System.Drawing.Size(158, 17)
        Me.chkFBTrendGraph.TabIndex = 18
        Me.chkFBTrendGraph.Text = "20580:: EnableTrend Graph"
        Me.chkFBTrendGraph.UseVisualStyleBackColor = True
        '
        'lblFBSamplingMinute
        '
        Me.lblFBSamplingMinute.AutoSize = True
        Me.lblFBSamplingMinute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBSamplingMinute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBSamplingMinute.Location = New System.Drawing.Point(198, 78)
        Me.lblFBSamplingMinute.Name = "lblFBSamplingMinute"
        Me.lblFBSamplingMinute.Size = New System.Drawing.Size(24, 13)
        Me.lblFBSamplingMinute.TabIndex = 15
        Me.lblFBSamplingMinute.Text = "Min"
        '
        'txtFBSamplingSeconds
        '
        Me.txtFBSamplingSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBSamplingSeconds.Location = New System.Drawing.Point(236, 74)
        Me.txtFBSamplingSeconds.Name = "txtFBSamplingSeconds"
        Me.txtFBSamplingSeconds.Size = New System.Drawing.Size(36, 20)
        Me.txtFBSamplingSeconds.TabIndex = 14
        Me.txtFBSamplingSeconds.Text = "0"
        Me.txtFBSamplingSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFBTrendHoursValue
        '
        Me.txtFBTrendHoursValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBTrendHoursValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFBTrendHoursValue.Location = New System.Drawing.Point(158, 43)
        Me.txtFBTrendHoursValue.Name = "txtFBTrendHoursValue"
        Me.txtFBTrendHoursValue.Size = New System.Drawing.Size(36, 20)
        Me.txtFBTrendHoursValue.TabIndex = 26
        Me.txtFBTrendHoursValue.Text = "0"
        Me.txtFBTrendHoursValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFBSamplingMinute
        '
        Me.txtFBSamplingMinute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBSamplingMinute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFBSamplingMinute.Location = New System.Drawing.Point(159, 74)
        Me.txtFBSamplingMinute.Name = "txtFBSamplingMinute"
        Me.txtFBSamplingMinute.Size = New System.Drawing.Size(36, 20)
        Me.txtFBSamplingMinute.TabIndex = 13
        Me.txtFBSamplingMinute.Text = "0"
        Me.txtFBSamplingMinute.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudFBNoOfBreath
        '
        Me.nudFBNoOfBreath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFBNoOfBreath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudFBNoOfBreath.Location = New System.Drawing.Point(425, 74)
        Me.nudFBNoOfBreath.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudFBNoOfBreath.Name = "nudFBNoOfBreath"
        Me.nudFBNoOfBreath.Size = New System.Drawing.Size(61, 20)
        Me.nudFBNoOfBreath.TabIndex = 12
        Me.nudFBNoOfBreath.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdbFBNumberOfbreath
        '
        Me.rdbFBNumberOfbreath.AutoSize = True
        Me.rdbFBNumberOfbreath.Checked = True
        Me.rdbFBNumberOfbreath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbFBNumberOfbreath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFBNumberOfbreath.Location = New System.Drawing.Point(312, 74)
        Me.rdbFBNumberOfbreath.Name = "rdbFBNumberOfbreath"
        Me.rdbFBNumberOfbreath.Size = New System.Drawing.Size(91, 17)
        Me.rdbFBNumberOfbreath.TabIndex = 11
        Me.rdbFBNumberOfbreath.TabStop = True
        Me.rdbFBNumberOfbreath.Text = "No. of  Breath"
        Me.rdbFBNumberOfbreath.UseVisualStyleBackColor = True
        '
        'rdbFBSamplingPeriod
        '
        Me.rdbFBSamplingPeriod.AutoSize = True
        Me.rdbFBSamplingPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbFBSamplingPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbFBSamplingPeriod.Location = New System.Drawing.Point(10, 74)
        Me.rdbFBSamplingPeriod.Name = "rdbFBSamplingPeriod"
        Me.rdbFBSamplingPeriod.Size = New System.Drawing.Size(101, 17)
        Me.rdbFBSamplingPeriod.TabIndex = 10
        Me.rdbFBSamplingPeriod.Text = "Sampling Period"
        Me.rdbFBSamplingPeriod.UseVisualStyleBackColor = True
        '
        'lblFBSamplingSeconds
        '
        Me.lblFBSamplingSeconds.AutoSize = True
        Me.lblFBSamplingSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBSamplingSeconds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFBSamplingSeconds.Location = New System.Drawing.Point(274, 77)
        Me.lblFBSamplingSeconds.Name = "lblFBSamplingSeconds"
        Me.lblFBSamplingSeconds.Size = New System.Drawing.Size(26, 13)
        Me.lblFBSamplingSeconds.TabIndex = 6
        Me.lblFBSamplingSeconds.Text = "Sec"
        '
        'gbLTGraphSetting
        '
        Me.gbLTGraphSetting.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbLTGraphSetting.CausesValidation = False
        Me.gbLTGraphSetting.Controls.Add(Me.cboLTAutomaticSnapshot)
        Me.gbLTGraphSetting.Controls.Add(Me.chkLTAutomaticSnapShot)
        Me.gbLTGraphSetting.Controls.Add(Me.gbLTTrendSetting)
        Me.gbLTGraphSetting.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLTGraphSetting.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbLTGraphSetting.Location = New System.Drawing.Point(150, 0)
        Me.gbLTGraphSetting.Name = "gbLTGraphSetting"
        Me.gbLTGraphSetting.Size = New System.Drawing.Size(768, 287)
        Me.gbLTGraphSetting.TabIndex = 24
        Me.gbLTGraphSetting.TabStop = False
        Me.gbLTGraphSetting.Text = "20502::Graph Settings"
        Me.gbLTGraphSetting.Visible = False
        '
        'cboLTAutomaticSnapshot
        '
        Me.cboLTAutomaticSnapshot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLTAutomaticSnapshot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboLTAutomaticSnapshot.FormattingEnabled = True
        Me.cboLTAutomaticSnapshot.Location = New System.Drawing.Point(253, 26)
        Me.cboLTAutomaticSnapshot.Name = "cboLTAutomaticSnapshot"
        Me.cboLTAutomaticSnapshot.Size = New System.Drawing.Size(121, 21)
        Me.cboLTAutomaticSnapshot.TabIndex = 6
        '
        'chkLTAutomaticSnapShot
        '
        Me.chkLTAutomaticSnapShot.AutoSize = True
        Me.chkLTAutomaticSnapShot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkLTAutomaticSnapShot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLTAutomaticSnapShot.Location = New System.Drawing.Point(45, 28)
        Me.chkLTAutomaticSnapShot.Name = "chkLTAutomaticSnapShot"
        Me.chkLTAutomaticSnapShot.Size = New System.Drawing.Size(195, 17)
        Me.chkLTAutomaticSnapShot.TabIndex = 27
        Me.chkLTAutomaticSnapShot.Text = "20558::Enable Automatic SnapShot"
        Me.chkLTAutomaticSnapShot.UseVisualStyleBackColor = True
        '
        'gbLTTrendSetting
        '
        Me.gbLTTrendSetting.Controls.Add(Me.txtLTTrendSecondsValue)
        Me.gbLTTrendSetting.Controls.Add(Me.lblLTTrendSecondsLabel)
        Me.gbLTTrendSetting.Controls.Add(Me.chkLTTrendTimeTitle)
        Me.gbLTTrendSetting.Controls.Add(Me.lblLTTrendHoursLabel)
        Me.gbLTTrendSetting.Controls.Add(Me.txtLTTrendMinutesValue)
        Me.gbLTTrendSetting.Controls.Add(Me.txtLTTrendHoursValue)
        Me.gbLTTrendSetting.Controls.Add(Me.lblLTTrendMinutesLabel)
        Me.gbLTTrendSetting.Controls.Add(Me.chkLTTrendGraph)
        Me.gbLTTrendSetting.Controls.Add(Me.lblLTSamplingMinute)
        Me.gbLTTrendSetting.Controls.Add(Me.txtLTSamplingSeconds)
        Me.gbLTTrendSetting.Controls.Add(Me.txtLTSamplingMinute)
        Me.gbLTTrendSetting.Controls.Add(Me.rdbLTSamplingPeriod)
        Me.gbLTTrendSetting.Controls.Add(Me.lblLTSamplingSeconds)
        Me.gbLTTrendSetting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLTTrendSetting.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbLTTrendSetting.Location = New System.Drawing.Point(17, 60)
        Me.gbLTTrendSetting.Name = "gbLTTrendSetting"
        Me.gbLTTrendSetting.Size = New System.Drawing.Size(449, 115)
        Me.gbLTTrendSetting.TabIndex = 4
        Me.gbLTTrendSetting.TabStop = False
        Me.gbLTTrendSetting.Text = "20579::Trend Graph Settings"
        '
        'txtLTTrendSecondsValue
        '
        Me.txtLTTrendSecondsValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTTrendSecondsValue.Location = New System.Drawing.Point(332, 46)
        Me.txtLTTrendSecondsValue.Name = "txtLTTrendSecondsValue"
        Me.txtLTTrendSecondsValue.Size = New System.Drawing.Size(44, 20)
        Me.txtLTTrendSecondsValue.TabIndex = 26
        Me.txtLTTrendSecondsValue.Text = "0"
        Me.txtLTTrendSecondsValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLTTrendSecondsLabel
        '
        Me.lblLTTrendSecondsLabel.AutoSize = True
        Me.lblLTTrendSecondsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTTrendSecondsLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTTrendSecondsLabel.Location = New System.Drawing.Point(378, 50)
        Me.lblLTTrendSecondsLabel.Name = "lblLTTrendSecondsLabel"
        Me.lblLTTrendSecondsLabel.Size = New System.Drawing.Size(26, 13)
        Me.lblLTTrendSecondsLabel.TabIndex = 25
        Me.lblLTTrendSecondsLabel.Text = "Sec"
        '
        'chkLTTrendTimeTitle
        '
        Me.chkLTTrendTimeTitle.AutoSize = True
        Me.chkLTTrendTimeTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLTTrendTimeTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLTTrendTimeTitle.Location = New System.Drawing.Point(26, 48)
        Me.chkLTTrendTimeTitle.Name = "chkLTTrendTimeTitle"
        Me.chkLTTrendTimeTitle.Size = New System.Drawing.Size(80, 17)
        Me.chkLTTrendTimeTitle.TabIndex = 24
        Me.chkLTTrendTimeTitle.Text = "Trend Time"
        Me.chkLTTrendTimeTitle.UseVisualStyleBackColor = True
        '
        'lblLTTrendHoursLabel
        '
        Me.lblLTTrendHoursLabel.AutoSize = True
        Me.lblLTTrendHoursLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTTrendHoursLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTTrendHoursLabel.Location = New System.Drawing.Point(218, 50)
        Me.lblLTTrendHoursLabel.Name = "lblLTTrendHoursLabel"
        Me.lblLTTrendHoursLabel.Size = New System.Drawing.Size(23, 13)
        Me.lblLTTrendHoursLabel.TabIndex = 23
        Me.lblLTTrendHoursLabel.Text = "Hrs"
        '
        'txtLTTrendMinutesValue
        '
        Me.txtLTTrendMinutesValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTTrendMinutesValue.Location = New System.Drawing.Point(256, 46)
        Me.txtLTTrendMinutesValue.Name = "txtLTTrendMinutesValue"
        Me.txtLTTrendMinutesValue.Size = New System.Drawing.Size(44, 20)
        Me.txtLTTrendMinutesValue.TabIndex = 22
        Me.txtLTTrendMinutesValue.Text = "0"
        Me.txtLTTrendMinutesValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLTTrendHoursValue
        '
        Me.txtLTTrendHoursValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTTrendHoursValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLTTrendHoursValue.Location = New System.Drawing.Point(172, 46)
        Me.txtLTTrendHoursValue.Name = "txtLTTrendHoursValue"
        Me.txtLTTrendHoursValue.Size = New System.Drawing.Size(44, 20)
        Me.txtLTTrendHoursValue.TabIndex = 21
        Me.txtLTTrendHoursValue.Text = "0"
        Me.txtLTTrendHoursValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLTTrendMinutesLabel
        '
        Me.lblLTTrendMinutesLabel.AutoSize = True
        Me.lblLTTrendMinutesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTTrendMinutesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTTrendMinutesLabel.Location = New System.Drawing.Point(302, 50)
        Me.lblLTTrendMinutesLabel.Name = "lblLTTrendMinutesLabel"
        Me.lblLTTrendMinutesLabel.Size = New System.Drawing.Size(24, 13)
        Me.lblLTTrendMinutesLabel.TabIndex = 20
        Me.lblLTTrendMinutesLabel.Text = "Min"
        '
        'chkLTTrendGraph
        '
        Me.chkLTTrendGraph.AutoSize = True
        Me.chkLTTrendGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLTTrendGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLTTrendGraph.Location = New System.Drawing.Point(26, 21)
        Me.chkLTTrendGraph.Name = "chkLTTrendGraph"
        Me.chkLTTrendGraph.Size = New System.Drawing.Size(119, 17)
        Me.chkLTTrendGraph.TabIndex = 18
        Me.chkLTTrendGraph.Text = "EnableTrend Graph"
        Me.chkLTTrendGraph.UseVisualStyleBackColor = True
        '
        'lblLTSamplingMinute
        '
        Me.lblLTSamplingMinute.AutoSize = True
        Me.lblLTSamplingMinute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTSamplingMinute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTSamplingMinute.Location = New System.Drawing.Point(218, 77)
        Me.lblLTSamplingMinute.Name = "lblLTSamplingMinute"
        Me.lblLTSamplingMinute.Size = New System.Drawing.Size(59, 13)
        Me.lblLTSamplingMinute.TabIndex = 15
        Me.lblLTSamplingMinute.Text = "20508::min"
        '
        'txtLTSamplingSeconds
        '
        Me.txtLTSamplingSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTSamplingSeconds.Location = New System.Drawing.Point(257, 73)
        Me.txtLTSamplingSeconds.Name = "txtLTSamplingSeconds"
        Me.txtLTSamplingSeconds.Size = New System.Drawing.Size(44, 20)
        Me.txtLTSamplingSeconds.TabIndex = 14
        Me.txtLTSamplingSeconds.Text = "0"
        Me.txtLTSamplingSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLTSamplingMinute
        '
        Me.txtLTSamplingMinute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTSamplingMinute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLTSamplingMinute.Location = New System.Drawing.Point(172, 73)
        Me.txtLTSamplingMinute.Name = "txtLTSamplingMinute"
        Me.txtLTSamplingMinute.Size = New System.Drawing.Size(44, 20)
        Me.txtLTSamplingMinute.TabIndex = 13
        Me.txtLTSamplingMinute.Text = "0"
        Me.txtLTSamplingMinute.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdbLTSamplingPeriod
        '
        Me.rdbLTSamplingPeriod.AutoSize = True
        Me.rdbLTSamplingPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbLTSamplingPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdbLTSamplingPeriod.Location = New System.Drawing.Point(26, 75)
        Me.rdbLTSamplingPeriod.Name = "rdbLTSamplingPeriod"
        Me.rdbLTSamplingPeriod.Size = New System.Drawing.Size(137, 17)
        Me.rdbLTSamplingPeriod.TabIndex = 10
        Me.rdbLTSamplingPeriod.Text = "20583::Sampling Period"
        Me.rdbLTSamplingPeriod.UseVisualStyleBackColor = True
        '
        'lblLTSamplingSeconds
        '
        Me.lblLTSamplingSeconds.AutoSize = True
        Me.lblLTSamplingSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTSamplingSeconds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTSamplingSeconds.Location = New System.Drawing.Point(303, 76)
        Me.lblLTSamplingSeconds.Name = "lblLTSamplingSeconds"
        Me.lblLTSamplingSeconds.Size = New System.Drawing.Size(60, 13)
        Me.lblLTSamplingSeconds.TabIndex = 6
        Me.lblLTSamplingSeconds.Text = "20509::sec"
        '
        'gbLTParameterSetting
        '
        Me.gbLTParameterSetting.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbLTParameterSetting.CausesValidation = False
        Me.gbLTParameterSetting.Controls.Add(Me.cboLTLimitsApply)
        Me.gbLTParameterSetting.Controls.Add(Me.lblLTLimitsApply)
        Me.gbLTParameterSetting.Controls.Add(Me.nudLTComplianceValue)
        Me.gbLTParameterSetting.Controls.Add(Me.lblLTComplianceUnit)
        Me.gbLTParameterSetting.Controls.Add(Me.lblLTComplianceText)
        Me.gbLTParameterSetting.Controls.Add(Me.dgvLTParametergrid)
        Me.gbLTParameterSetting.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLTParameterSetting.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbLTParameterSetting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gbLTParameterSetting.Location = New System.Drawing.Point(150, 0)
        Me.gbLTParameterSetting.Name = "gbLTParameterSetting"
        Me.gbLTParameterSetting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbLTParameterSetting.Size = New System.Drawing.Size(768, 287)
        Me.gbLTParameterSetting.TabIndex = 24
        Me.gbLTParameterSetting.TabStop = False
        Me.gbLTParameterSetting.Text = "25074::Parameter Settings"
        '
        'cboLTLimitsApply
        '
        Me.cboLTLimitsApply.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLTLimitsApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLTLimitsApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboLTLimitsApply.FormattingEnabled = True
        Me.cboLTLimitsApply.Location = New System.Drawing.Point(369, 145)
        Me.cboLTLimitsApply.Name = "cboLTLimitsApply"
        Me.cboLTLimitsApply.Size = New System.Drawing.Size(121, 21)
        Me.cboLTLimitsApply.TabIndex = 21
        '
        'lblLTLimitsApply
        '
        Me.lblLTLimitsApply.AutoSize = True
        Me.lblLTLimitsApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTLimitsApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTLimitsApply.Location = New System.Drawing.Point(252, 148)
        Me.lblLTLimitsApply.Name = "lblLTLimitsApply"
        Me.lblLTLimitsApply.Size = New System.Drawing.Size(117, 13)
        Me.lblLTLimitsApply.TabIndex = 20
        Me.lblLTLimitsApply.Text = "20582::Limits Apply To:"
        '
        'nudLTComplianceValue
        '
        Me.nudLTComplianceValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudLTComplianceValue.Location = New System.Drawing.Point(129, 145)
        Me.nudLTComplianceValue.Name = "nudLTComplianceValue"
        Me.nudLTComplianceValue.Size = New System.Drawing.Size(54, 20)
        Me.nudLTComplianceValue.TabIndex = 9
        Me.nudLTComplianceValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLTComplianceUnit
        '
        Me.lblLTComplianceUnit.AutoSize = True
        Me.lblLTComplianceUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTComplianceUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTComplianceUnit.Location = New System.Drawing.Point(186, 148)
        Me.lblLTComplianceUnit.Name = "lblLTComplianceUnit"
        Me.lblLTComplianceUnit.Size = New System.Drawing.Size(58, 13)
        Me.lblLTComplianceUnit.TabIndex = 8
        Me.lblLTComplianceUnit.Text = "ml/cmH2O"
        '
        'lblLTComplianceText
        '
        Me.lblLTComplianceText.AutoSize = True
        Me.lblLTComplianceText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTComplianceText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTComplianceText.Location = New System.Drawing.Point(6, 148)
        Me.lblLTComplianceText.Name = "lblLTComplianceText"
        Me.lblLTComplianceText.Size = New System.Drawing.Size(99, 13)
        Me.lblLTComplianceText.TabIndex = 7
        Me.lblLTComplianceText.Text = "System Compliance"
        '
        'dgvLTParametergrid
        '
        Me.dgvLTParametergrid.AllowUserToAddRows = False
        Me.dgvLTParametergrid.AllowUserToDeleteRows = False
        Me.dgvLTParametergrid.AllowUserToResizeRows = False
        Me.dgvLTParametergrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvLTParametergrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvLTParametergrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvLTParametergrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLTParametergrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvLTParametergrid.Location = New System.Drawing.Point(13, 20)
        Me.dgvLTParametergrid.MultiSelect = False
        Me.dgvLTParametergrid.Name = "dgvLTParametergrid"
        Me.dgvLTParametergrid.RowHeadersWidth = 25
        Me.dgvLTParametergrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        Me.dgvLTParametergrid.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvLTParametergrid.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvLTParametergrid.Size = New System.Drawing.Size(427, 96)
        Me.dgvLTParametergrid.TabIndex = 0
        '
        'gbLTTestSettings
        '
        Me.gbLTTestSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbLTTestSettings.Controls.Add(Me.gbVT305LTSetting)
        Me.gbLTTestSettings.Controls.Add(Me.gbLTDeviceSelection)
        Me.gbLTTestSettings.Controls.Add(Me.gbLTExecutionTime)
        Me.gbLTTestSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLTTestSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbLTTestSettings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gbLTTestSettings.Location = New System.Drawing.Point(150, 0)
        Me.gbLTTestSettings.Name = "gbLTTestSettings"
        Me.gbLTTestSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbLTTestSettings.Size = New System.Drawing.Size(768, 287)
        Me.gbLTTestSettings.TabIndex = 19
        Me.gbLTTestSettings.TabStop = False
        Me.gbLTTestSettings.Text = "20503::General Test Setting"
        Me.gbLTTestSettings.Visible = False
        '
        'gbVT305LTSetting
        '
        Me.gbVT305LTSetting.Controls.Add(Me.lblVt305LTPressurePort)
        Me.gbVT305LTSetting.Controls.Add(Me.chkVT305LTListBoxPressurePort)
        Me.gbVT305LTSetting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbVT305LTSetting.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbVT305LTSetting.Location = New System.Drawing.Point(587, 21)
        Me.gbVT305LTSetting.Name = "gbVT305LTSetting"
        Me.gbVT305LTSetting.Size = New System.Drawing.Size(170, 133)
        Me.gbVT305LTSetting.TabIndex = 113
        Me.gbVT305LTSetting.TabStop = False
        Me.gbVT305LTSetting.Text = "VT 305"
        '
        'lblVt305LTPressurePort
        '
        Me.lblVt305LTPressurePort.AutoSize = True
        Me.lblVt305LTPressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVt305LTPressurePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVt305LTPressurePort.Location = New System.Drawing.Point(12, 19)
        Me.lblVt305LTPressurePort.Name = "lblVt305LTPressurePort"
        Me.lblVt305LTPressurePort.Size = New System.Drawing.Size(106, 13)
        Me.lblVt305LTPressurePort.TabIndex = 1
        Me.lblVt305LTPressurePort.Text = "20510::Pressure Port"
        '
        'chkVT305LTListBoxPressurePort
        '
        Me.chkVT305LTListBoxPressurePort.BackColor = System.Drawing.SystemColors.Control
        Me.chkVT305LTListBoxPressurePort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkVT305LTListBoxPressurePort.CheckOnClick = True
        Me.chkVT305LTListBoxPressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkVT305LTListBoxPressurePort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkVT305LTListBoxPressurePort.FormattingEnabled = True
        Me.chkVT305LTListBoxPressurePort.Location = New System.Drawing.Point(15, 36)
        Me.chkVT305LTListBoxPressurePort.Name = "chkVT305LTListBoxPressurePort"
        Me.chkVT305LTListBoxPressurePort.Size = New System.Drawing.Size(120, 60)
        Me.chkVT305LTListBoxPressurePort.TabIndex = 0
        '
        'gbLTDeviceSelection
        '
        Me.gbLTDeviceSelection.Controls.Add(Me.chkLTListBoxPressurePort)
        Me.gbLTDeviceSelection.Controls.Add(Me.lblLTPressurePort)
        Me.gbLTDeviceSelection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLTDeviceSelection.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbLTDeviceSelection.Location = New System.Drawing.Point(411, 21)
        Me.gbLTDeviceSelection.Name = "gbLTDeviceSelection"
        Me.gbLTDeviceSelection.Size = New System.Drawing.Size(170, 133)
        Me.gbLTDeviceSelection.TabIndex = 16
        Me.gbLTDeviceSelection.TabStop = False
        Me.gbLTDeviceSelection.Text = "VT Plus/Mobile"
        '
        'chkLTListBoxPressurePort
        '
        Me.chkLTListBoxPressurePort.BackColor = System.Drawing.SystemColors.Control
        Me.chkLTListBoxPressurePort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chkLTListBoxPressurePort.CheckOnClick = True
        Me.chkLTListBoxPressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLTListBoxPressurePort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkLTListBoxPressurePort.FormattingEnabled = True
        Me.chkLTListBoxPressurePort.Location = New System.Drawing.Point(17, 35)
        Me.chkLTListBoxPressurePort.Name = "chkLTListBoxPressurePort"
        Me.chkLTListBoxPressurePort.Size = New System.Drawing.Size(120, 60)
        Me.chkLTListBoxPressurePort.TabIndex = 2
        '
        'lblLTPressurePort
        '
        Me.lblLTPressurePort.AutoSize = True
        Me.lblLTPressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTPressurePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTPressurePort.Location = New System.Drawing.Point(14, 19)
        Me.lblLTPressurePort.Name = "lblLTPressurePort"
        Me.lblLTPressurePort.Size = New System.Drawing.Size(106, 13)
        Me.lblLTPressurePort.TabIndex = 0
        Me.lblLTPressurePort.Text = "20510::Pressure Port"
        '
        'gbLTExecutionTime
        '
        Me.gbLTExecutionTime.Controls.Add(Me.lblLTTestExecutionSeconds)
        Me.gbLTExecutionTime.Controls.Add(Me.txtLTTextExecutionSeconds)
        Me.gbLTExecutionTime.Controls.Add(Me.tbLTExecutionSlider)
        Me.gbLTExecutionTime.Controls.Add(Me.chkLTIndefinite)
        Me.gbLTExecutionTime.Controls.Add(Me.lblLTExecutionMinute)
        Me.gbLTExecutionTime.Controls.Add(Me.lblLTExecutionHours)
        Me.gbLTExecutionTime.Controls.Add(Me.txtLTExecutionMinute)
        Me.gbLTExecutionTime.Controls.Add(Me.txtLTExecutionHours)
        Me.gbLTExecutionTime.Controls.Add(Me.lblLTTestDuration)
        Me.gbLTExecutionTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLTExecutionTime.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbLTExecutionTime.Location = New System.Drawing.Point(15, 21)
        Me.gbLTExecutionTime.Name = "gbLTExecutionTime"
        Me.gbLTExecutionTime.Size = New System.Drawing.Size(390, 133)
        Me.gbLTExecutionTime.TabIndex = 13
        Me.gbLTExecutionTime.TabStop = False
        Me.gbLTExecutionTime.Text = "20504::Execution Time"
        '
        'lblLTTestExecutionSeconds
        '
        Me.lblLTTestExecutionSeconds.AutoSize = True
        Me.lblLTTestExecutionSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTTestExecutionSeconds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTTestExecutionSeconds.Location = New System.Drawing.Point(201, 42)
        Me.lblLTTestExecutionSeconds.Name = "lblLTTestExecutionSeconds"
        Me.lblLTTestExecutionSeconds.Size = New System.Drawing.Size(26, 13)
        Me.lblLTTestExecutionSeconds.TabIndex = 6
        Me.lblLTTestExecutionSeconds.Text = "Sec"
        '
        'txtLTTextExecutionSeconds
        '
        Me.txtLTTextExecutionSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTTextExecutionSeconds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLTTextExecutionSeconds.Location = New System.Drawing.Point(165, 39)
        Me.txtLTTextExecutionSeconds.Name = "txtLTTextExecutionSeconds"
        Me.txtLTTextExecutionSeconds.Size = New System.Drawing.Size(34, 20)
        Me.txtLTTextExecutionSeconds.TabIndex = 3
        Me.txtLTTextExecutionSeconds.Text = "0"
        Me.txtLTTextExecutionSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbLTExecutionSlider
        '
        Me.tbLTExecutionSlider.AutoSize = False
        Me.tbLTExecutionSlider.LargeChange = 4
        Me.tbLTExecutionSlider.Location = New System.Drawing.Point(13, 71)
        Me.tbLTExecutionSlider.Maximum = 1080000
        Me.tbLTExecutionSlider.Name = "tbLTExecutionSlider"
        Me.tbLTExecutionSlider.Size = New System.Drawing.Size(335, 25)
        Me.tbLTExecutionSlider.TabIndex = 6
        Me.tbLTExecutionSlider.TickFrequency = 8
        Me.tbLTExecutionSlider.Value = 1
        '
        'chkLTIndefinite
        '
        Me.chkLTIndefinite.AutoSize = True
        Me.chkLTIndefinite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLTIndefinite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLTIndefinite.Location = New System.Drawing.Point(229, 41)
        Me.chkLTIndefinite.Name = "chkLTIndefinite"
        Me.chkLTIndefinite.Size = New System.Drawing.Size(105, 17)
        Me.chkLTIndefinite.TabIndex = 5
        Me.chkLTIndefinite.Text = "20573::Indefinite"
        Me.chkLTIndefinite.UseVisualStyleBackColor = True
        '
        'lblLTExecutionMinute
        '
        Me.lblLTExecutionMinute.AutoSize = True
        Me.lblLTExecutionMinute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTExecutionMinute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTExecutionMinute.Location = New System.Drawing.Point(135, 42)
        Me.lblLTExecutionMinute.Name = "lblLTExecutionMinute"
        Me.lblLTExecutionMinute.Size = New System.Drawing.Size(24, 13)
        Me.lblLTExecutionMinute.TabIndex = 5
        Me.lblLTExecutionMinute.Text = "Min"
        '
        'lblLTExecutionHours
        '
        Me.lblLTExecutionHours.AutoSize = True
        Me.lblLTExecutionHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTExecutionHours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTExecutionHours.Location = New System.Drawing.Point(58, 42)
        Me.lblLTExecutionHours.Name = "lblLTExecutionHours"
        Me.lblLTExecutionHours.Size = New System.Drawing.Size(23, 13)
        Me.lblLTExecutionHours.TabIndex = 4
        Me.lblLTExecutionHours.Text = "Hrs"
        '
        'txtLTExecutionMinute
        '
        Me.txtLTExecutionMinute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTExecutionMinute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLTExecutionMinute.Location = New System.Drawing.Point(101, 39)
        Me.txtLTExecutionMinute.Name = "txtLTExecutionMinute"
        Me.txtLTExecutionMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtLTExecutionMinute.TabIndex = 2
        Me.txtLTExecutionMinute.Text = "0"
        Me.txtLTExecutionMinute.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLTExecutionHours
        '
        Me.txtLTExecutionHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTExecutionHours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLTExecutionHours.Location = New System.Drawing.Point(22, 39)
        Me.txtLTExecutionHours.Name = "txtLTExecutionHours"
        Me.txtLTExecutionHours.Size = New System.Drawing.Size(34, 20)
        Me.txtLTExecutionHours.TabIndex = 1
        Me.txtLTExecutionHours.Text = "0"
        Me.txtLTExecutionHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLTTestDuration
        '
        Me.lblLTTestDuration.AutoSize = True
        Me.lblLTTestDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTTestDuration.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLTTestDuration.Location = New System.Drawing.Point(22, 20)
        Me.lblLTTestDuration.Name = "lblLTTestDuration"
        Me.lblLTTestDuration.Size = New System.Drawing.Size(107, 13)
        Me.lblLTTestDuration.TabIndex = 0
        Me.lblLTTestDuration.Text = "20506::Test Duration"
        '
        'gbTestGuideSettings
        '
        Me.gbTestGuideSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbTestGuideSettings.Controls.Add(Me.chkAutoAdvance)
        Me.gbTestGuideSettings.Controls.Add(Me.chkNAButton)
        Me.gbTestGuideSettings.Controls.Add(Me.chkSkipButton)
        Me.gbTestGuideSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTestGuideSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbTestGuideSettings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gbTestGuideSettings.Location = New System.Drawing.Point(150, 0)
        Me.gbTestGuideSettings.Name = "gbTestGuideSettings"
        Me.gbTestGuideSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbTestGuideSettings.Size = New System.Drawing.Size(768, 287)
        Me.gbTestGuideSettings.TabIndex = 27
        Me.gbTestGuideSettings.TabStop = False
        Me.gbTestGuideSettings.Text = "20501::Test Guide Settings"
        Me.gbTestGuideSettings.Visible = False
        '
        'chkAutoAdvance
        '
        Me.chkAutoAdvance.AutoSize = True
        Me.chkAutoAdvance.Checked = True
        Me.chkAutoAdvance.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoAdvance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoAdvance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoAdvance.Location = New System.Drawing.Point(20, 106)
        Me.chkAutoAdvance.Name = "chkAutoAdvance"
        Me.chkAutoAdvance.Size = New System.Drawing.Size(166, 17)
        Me.chkAutoAdvance.TabIndex = 5
        Me.chkAutoAdvance.Text = "20516::Enable Auto Advance"
        Me.chkAutoAdvance.UseVisualStyleBackColor = True
        '
        'chkNAButton
        '
        Me.chkNAButton.AutoSize = True
        Me.chkNAButton.Checked = True
        Me.chkNAButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNAButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNAButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNAButton.Location = New System.Drawing.Point(20, 68)
        Me.chkNAButton.Name = "chkNAButton"
        Me.chkNAButton.Size = New System.Drawing.Size(147, 17)
        Me.chkNAButton.TabIndex = 4
        Me.chkNAButton.Text = "20515::Enable NA Button"
        Me.chkNAButton.UseVisualStyleBackColor = True
        '
        'chkSkipButton
        '
        Me.chkSkipButton.AutoSize = True
        Me.chkSkipButton.Checked = True
        Me.chkSkipButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSkipButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSkipButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSkipButton.Location = New System.Drawing.Point(20, 30)
        Me.chkSkipButton.Name = "chkSkipButton"
        Me.chkSkipButton.Size = New System.Drawing.Size(153, 17)
        Me.chkSkipButton.TabIndex = 3
        Me.chkSkipButton.Text = "20514::Enable Skip Button"
        Me.chkSkipButton.UseVisualStyleBackColor = True
        '
        'lstCustomSetupList
        '
        Me.lstCustomSetupList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstCustomSetupList.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.lstCustomSetupList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCustomSetupList.ForeColor = System.Drawing.SystemColors.Window
        Me.lstCustomSetupList.FormattingEnabled = True
        Me.lstCustomSetupList.ItemHeight = 14
        Me.lstCustomSetupList.Location = New System.Drawing.Point(4, 9)
        Me.lstCustomSetupList.Name = "lstCustomSetupList"
        Me.lstCustomSetupList.Size = New System.Drawing.Size(132, 200)
        Me.lstCustomSetupList.TabIndex = 3
        '
        'helpPanel
        '
        Me.helpPanel.BackColor = System.Drawing.SystemColors.Info
        Me.helpPanel.Controls.Add(Me.txtHelpText)
        Me.helpPanel.Controls.Add(Me.informationIcon)
        Me.helpPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.helpPanel.Location = New System.Drawing.Point(0, 307)
        Me.helpPanel.Name = "helpPanel"
        Me.helpPanel.Size = New System.Drawing.Size(924, 48)
        Me.helpPanel.TabIndex = 100
        '
        'txtHelpText
        '
        Me.txtHelpText.AllowDrop = True
        Me.txtHelpText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelpText.Location = New System.Drawing.Point(25, 3)
        Me.txtHelpText.Name = "txtHelpText"
        Me.txtHelpText.Size = New System.Drawing.Size(735, 46)
        Me.txtHelpText.TabIndex = 2
        Me.txtHelpText.Text = resources.GetString("txtHelpText.Text")
        '
        'informationIcon
        '
        Me.informationIcon.Image = CType(resources.GetObject("informationIcon.Image"), System.Drawing.Image)
        Me.informationIcon.Location = New System.Drawing.Point(5, 3)
        Me.informationIcon.Name = "informationIcon"
        Me.informationIcon.Size = New System.Drawing.Size(11, 12)
        Me.informationIcon.TabIndex = 0
        Me.informationIcon.TabStop = False
        '
        'BackgroundWorker1
        '
        '
        'AdvanceViewControl
        '
        Me.AdvanceViewControl.ExpiratoryMolecularWeightTextBox = ""
        Me.AdvanceViewControl.ExpiratoryRelativeHumidityNumericUpDown = 0
        Me.AdvanceViewControl.ExpiratoryTemperatureNumericUpDown = 0
        Me.AdvanceViewControl.ExpiratoryViscosityTextBox = ""
        Me.AdvanceViewControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.AdvanceViewControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AdvanceViewControl.Initialize = False
        Me.AdvanceViewControl.InspiratoryMolecularWeightTextBox = ""
        Me.AdvanceViewControl.InspiratoryRelativeHumidityNumericUpDown = 0
        Me.AdvanceViewControl.InspiratoryTemperatureNumericUpDown = 0
        Me.AdvanceViewControl.InspiratoryViscosityTextBox = ""
        Me.AdvanceViewControl.Location = New System.Drawing.Point(216, 11)
        Me.AdvanceViewControl.Name = "AdvanceViewControl"
        Me.AdvanceViewControl.PreferenceObject = Nothing
        Me.AdvanceViewControl.PreferenceView = Nothing
        Me.AdvanceViewControl.Size = New System.Drawing.Size(479, 227)
        Me.AdvanceViewControl.TabIndex = 0
        '
        'GasTypeViewControl
        '
        Me.GasTypeViewControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GasTypeViewControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GasTypeViewControl.VTPlusMobileGasTypeCombo = CType(resources.GetObject("GasTypeViewControl.GasTypeCombo"), System.Collections.Generic.KeyValuePair(Of String, String))
        Me.GasTypeViewControl.VTPlusMobileGasTypeSelectedIndex = -1
        Me.GasTypeViewControl.Initialize = False
        Me.GasTypeViewControl.Location = New System.Drawing.Point(7, 42)
        Me.GasTypeViewControl.Name = "GasTypeViewControl"
        Me.GasTypeViewControl.PreferenceObject = Nothing
        Me.GasTypeViewControl.PreferenceView = Nothing
        Me.GasTypeViewControl.Size = New System.Drawing.Size(198, 29)
        Me.GasTypeViewControl.TabIndex = 1
        '
        'CorrectionModeViewControl
        '
        Me.CorrectionModeViewControl.VTPlusMobileCorrectionModeCombo = CType(resources.GetObject("CorrectionModeViewControl.CorrectionModeCombo"), System.Collections.Generic.KeyValuePair(Of Integer, String))
        Me.CorrectionModeViewControl.VTPlusMobileCorrectionModeSelectedIndex = -1
        Me.CorrectionModeViewControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CorrectionModeViewControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CorrectionModeViewControl.Initialize = False
        Me.CorrectionModeViewControl.Location = New System.Drawing.Point(7, 84)
        Me.CorrectionModeViewControl.Name = "CorrectionModeViewControl"
        Me.CorrectionModeViewControl.PreferenceObject = Nothing
        Me.CorrectionModeViewControl.PreferenceView = Nothing
        Me.CorrectionModeViewControl.Size = New System.Drawing.Size(206, 27)
        Me.CorrectionModeViewControl.TabIndex = 2
        '
        'CustomSetupView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlCustomSecreen)
        Me.Controls.Add(Me.helpPanel)
        Me.Name = "CustomSetupView"
        Me.Size = New System.Drawing.Size(924, 355)
        Me.pnlCustomSecreen.ResumeLayout(False)
        Me.gbFBTestSettings.ResumeLayout(False)
        Me.gbFBVTMobile.ResumeLayout(False)
        Me.gbFBVTMobile.PerformLayout()
        Me.gbFBVTPlus.ResumeLayout(False)
        Me.gbFBVTPlus.PerformLayout()
        Me.gbFBDeviceSetting.ResumeLayout(False)
        Me.gbFBDeviceSetting.PerformLayout()
        CType(Me.nudFBBreathDetectThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFBTestExecution.ResumeLayout(False)
        Me.gbFBTestExecution.PerformLayout()
        CType(Me.tblFBExecitionSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFBVT305.ResumeLayout(False)
        Me.gbFBVT305.PerformLayout()
        Me.gbFBParameterSettings.ResumeLayout(False)
        Me.gbFBParameterSettings.PerformLayout()
        CType(Me.dgvFBParameterView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFBStandardParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbGasSettings.ResumeLayout(False)
        Me.gbFBGraphSettings.ResumeLayout(False)
        Me.gbFBGraphSettings.PerformLayout()
        Me.gbFBStackedVolumeSetting.ResumeLayout(False)
        Me.gbFBStackedVolumeSetting.PerformLayout()
        CType(Me.nudFBBreathStack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFBTrendSetting.ResumeLayout(False)
        Me.gbFBTrendSetting.PerformLayout()
        CType(Me.nudFBNoOfBreath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLTGraphSetting.ResumeLayout(False)
        Me.gbLTGraphSetting.PerformLayout()
        Me.gbLTTrendSetting.ResumeLayout(False)
        Me.gbLTTrendSetting.PerformLayout()
        Me.gbLTParameterSetting.ResumeLayout(False)
        Me.gbLTParameterSetting.PerformLayout()
        CType(Me.nudLTComplianceValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvLTParametergrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLTTestSettings.ResumeLayout(False)
        Me.gbVT305LTSetting.ResumeLayout(False)
        Me.gbVT305LTSetting.PerformLayout()
        Me.gbLTDeviceSelection.ResumeLayout(False)
        Me.gbLTDeviceSelection.PerformLayout()
        Me.gbLTExecutionTime.ResumeLayout(False)
        Me.gbLTExecutionTime.PerformLayout()
        CType(Me.tbLTExecutionSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTestGuideSettings.ResumeLayout(False)
        Me.gbTestGuideSettings.PerformLayout()
        Me.helpPanel.ResumeLayout(False)
        CType(Me.informationIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
