Partial Class PreferenceView
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreferenceView))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.tpAdvancedPage = New System.Windows.Forms.TabPage
        Me.pbHelpAdvanced = New System.Windows.Forms.PictureBox
        Me.btnAdvanceDefault = New System.Windows.Forms.Button
        Me.lblAdvancedPageTitle = New System.Windows.Forms.Label
        Me.tpGasSettingsPage = New System.Windows.Forms.TabPage
        Me.grpGasSettingsVT305 = New System.Windows.Forms.GroupBox
        Me.gbVT305GasCorrection = New System.Windows.Forms.GroupBox
        Me.lblVT305GasCorrectionText = New System.Windows.Forms.Label
        Me.gbVT305GasSettings = New System.Windows.Forms.GroupBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.nudVT305RelativeHumidity = New System.Windows.Forms.NumericUpDown
        Me.lblVT305RelativeHumidity = New System.Windows.Forms.Label
        Me.grpGasSettingVTPlusMobile = New System.Windows.Forms.GroupBox
        Me.gbGasSettings = New System.Windows.Forms.GroupBox
        Me.lblGasTemperatureUnit = New System.Windows.Forms.Label
        Me.lblHumidityUnit = New System.Windows.Forms.Label
        Me.nudVTPlusMobileRelativeHumidity = New System.Windows.Forms.NumericUpDown
        Me.lblRelativeHumidity = New System.Windows.Forms.Label
        Me.nudGasTemperature = New System.Windows.Forms.NumericUpDown
        Me.lblGasTemperature = New System.Windows.Forms.Label
        Me.gbGasCorrection = New System.Windows.Forms.GroupBox
        Me.lblAmbientTemperature = New System.Windows.Forms.Label
        Me.nudAmbientTemperature = New System.Windows.Forms.NumericUpDown
        Me.lblAmbientUnit = New System.Windows.Forms.Label
        Me.pbHelpGas = New System.Windows.Forms.PictureBox
        Me.lblGasPageTitle = New System.Windows.Forms.Label
        Me.btnGasDefault = New System.Windows.Forms.Button
        Me.btnVentilatorDefault = New System.Windows.Forms.Button
        Me.tpUnitPage = New System.Windows.Forms.TabPage
        Me.grpUnitSettings = New System.Windows.Forms.GroupBox
        Me.lblFLowUnit = New System.Windows.Forms.Label
        Me.lblAirwayPressureUnit = New System.Windows.Forms.Label
        Me.cboIERatioUnit = New System.Windows.Forms.ComboBox
        Me.lblHighPressureUnit = New System.Windows.Forms.Label
        Me.lblTemperatureUnit = New System.Windows.Forms.Label
        Me.lblIERatioUnit = New System.Windows.Forms.Label
        Me.cboBarometricPressureUnit = New System.Windows.Forms.ComboBox
        Me.cboFlowUnit = New System.Windows.Forms.ComboBox
        Me.cboLowPressureUnit = New System.Windows.Forms.ComboBox
        Me.cboAirwayPressureUnit = New System.Windows.Forms.ComboBox
        Me.cboVolumeUnit = New System.Windows.Forms.ComboBox
        Me.cboTemperatureUnit = New System.Windows.Forms.ComboBox
        Me.cboHighPressureUnit = New System.Windows.Forms.ComboBox
        Me.lblVolumeUnit = New System.Windows.Forms.Label
        Me.lblBarometricPressureUnit = New System.Windows.Forms.Label
        Me.lblLowPressureUnit = New System.Windows.Forms.Label
        Me.btnUnitDefault = New System.Windows.Forms.Button
        Me.pbHelpUnit = New System.Windows.Forms.PictureBox
        Me.tbctrlPreference = New System.Windows.Forms.TabControl
        Me.tpVentillatorPage = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblVT305ZeroingModeLabel = New System.Windows.Forms.Label
        Me.lblVT305TidalVolume = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.cboVT305PressurePort = New System.Windows.Forms.ComboBox
        Me.lblVT305FlowPortLabel = New System.Windows.Forms.Label
        Me.lblVTMobileBreathDetectThresholdUnit = New System.Windows.Forms.Label
        Me.lblVTMobileBreathDetectModeNotApplicable = New System.Windows.Forms.Label
        Me.nudVTMobileBreathDetectThreshold = New System.Windows.Forms.NumericUpDown
        Me.cboVTMobilePressurePort = New System.Windows.Forms.ComboBox
        Me.cboVTMobileFlowPortSensor = New System.Windows.Forms.ComboBox
        Me.cboVTPlusBiDirTidalVolume = New System.Windows.Forms.ComboBox
        Me.cboVTMobileZeroingMode = New System.Windows.Forms.ComboBox
        Me.cboVTMobileBiDirTidalVolume = New System.Windows.Forms.ComboBox
        Me.lblTidalVolume = New System.Windows.Forms.Label
        Me.cboVTPlusZeroingMode = New System.Windows.Forms.ComboBox
        Me.lblZeroingMode = New System.Windows.Forms.Label
        Me.lblVTPlusBreathDetectThresholdUnit = New System.Windows.Forms.Label
        Me.lblVT305Column = New System.Windows.Forms.Label
        Me.cboVTPlusBreathDetectMode = New System.Windows.Forms.ComboBox
        Me.lblVTPlusBreathDetectMode = New System.Windows.Forms.Label
        Me.nudVTPlusBreathDetectThreshold = New System.Windows.Forms.NumericUpDown
        Me.cboVTPlusFlowPortSensor = New System.Windows.Forms.ComboBox
        Me.lblBreathDetectThreshold = New System.Windows.Forms.Label
        Me.lblVTMobileColumnLabel = New System.Windows.Forms.Label
        Me.cboVTPlusPressurePort = New System.Windows.Forms.ComboBox
        Me.lblVTPlusColumn = New System.Windows.Forms.Label
        Me.lblPressurePort = New System.Windows.Forms.Label
        Me.lblFlowPort = New System.Windows.Forms.Label
        Me.grpVTplusMobile305 = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.lblShowPreviousMonitorData = New System.Windows.Forms.Label
        Me.chkNone = New System.Windows.Forms.CheckBox
        Me.cboShowPreviousMonitorData = New System.Windows.Forms.ComboBox
        Me.lblDefaultLimit = New System.Windows.Forms.Label
        Me.nudDefaultLimit = New System.Windows.Forms.NumericUpDown
        Me.pbHelpVentilator = New System.Windows.Forms.PictureBox
        Me.lblVentilatorPageTitle = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblMonitorData = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label29 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.AxXHelpText1 = New AxansurView.AxXHelpText
        Me.lblHelpText = New System.Windows.Forms.Label
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.UcVT305CorrectionModeView1 = New PlugInView.VT305CorrectionMode
        Me.VT305GasTypeView = New PlugInView.VT305GasTypeView
        Me.UcGasTypeView1 = New PlugInView.GasTypeView
        Me.UcCorrectionModeView1 = New PlugInView.CorrectionModeView
        Me.UcAdvanceView1 = New PlugInView.AdvanceView
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAdvancedPage.SuspendLayout()
        CType(Me.pbHelpAdvanced, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpGasSettingsPage.SuspendLayout()
        Me.grpGasSettingsVT305.SuspendLayout()
        Me.gbVT305GasCorrection.SuspendLayout()
        Me.gbVT305GasSettings.SuspendLayout()
        CType(Me.nudVT305RelativeHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGasSettingVTPlusMobile.SuspendLayout()
        Me.gbGasSettings.SuspendLayout()
        CType(Me.nudVTPlusMobileRelativeHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGasTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbGasCorrection.SuspendLayout()
        CType(Me.nudAmbientTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbHelpGas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpUnitPage.SuspendLayout()
        Me.grpUnitSettings.SuspendLayout()
        CType(Me.pbHelpUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbctrlPreference.SuspendLayout()
        Me.tpVentillatorPage.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudVTMobileBreathDetectThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVTPlusBreathDetectThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVTplusMobile305.SuspendLayout()
        CType(Me.nudDefaultLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbHelpVentilator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.AxXHelpText1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(196, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(196, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "g/mole"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(196, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "µP"
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Location = New System.Drawing.Point(127, 107)
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown8.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(127, 77)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(65, 20)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "0.00"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(127, 50)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(65, 20)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.Text = "0.0"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(210, 212)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 23)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "Gas Calculator"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(282, 47)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(225, 148)
        Me.GroupBox3.TabIndex = 32
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Expiratory Gas Settings"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown8)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Controls.Add(Me.TextBox2)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(19, 46)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(242, 149)
        Me.GroupBox4.TabIndex = 31
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Inspiratory Gas Settings"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(196, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "°C"
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Location = New System.Drawing.Point(127, 20)
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown9.TabIndex = 4
        Me.NumericUpDown9.Value = New Decimal(New Integer() {22, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Relative Humidity"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Molecular Weight"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Viscosity"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Temperature"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(418, 223)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 23)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "Factory Defaults"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Olive
        Me.Label10.Location = New System.Drawing.Point(16, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(134, 15)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Advanced Gas Settings"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(196, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(196, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "g/mole"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(196, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "µP"
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Location = New System.Drawing.Point(127, 107)
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown10.TabIndex = 8
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(127, 77)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(65, 20)
        Me.TextBox3.TabIndex = 7
        Me.TextBox3.Text = "0.00"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(127, 50)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(65, 20)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.Text = "0.0"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(210, 212)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 23)
        Me.Button3.TabIndex = 33
        Me.Button3.Text = "Gas Calculator"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(282, 47)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(225, 148)
        Me.GroupBox5.TabIndex = 32
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Expiratory Gas Settings"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox6.Controls.Add(Me.TextBox3)
        Me.GroupBox6.Controls.Add(Me.TextBox4)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown11)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Location = New System.Drawing.Point(19, 46)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(242, 149)
        Me.GroupBox6.TabIndex = 31
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Inspiratory Gas Settings"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(196, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "°C"
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.Location = New System.Drawing.Point(127, 20)
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown11.TabIndex = 4
        Me.NumericUpDown11.Value = New Decimal(New Integer() {22, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Relative Humidity"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 77)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Molecular Weight"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Viscosity"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Temperature"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(418, 223)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(99, 23)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "Factory Defaults"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Olive
        Me.Label19.Location = New System.Drawing.Point(16, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(134, 15)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Advanced Gas Settings"
        '
        'tpAdvancedPage
        '
        Me.tpAdvancedPage.BackColor = System.Drawing.SystemColors.Control
        Me.tpAdvancedPage.Controls.Add(Me.pbHelpAdvanced)
        Me.tpAdvancedPage.Controls.Add(Me.btnAdvanceDefault)
        Me.tpAdvancedPage.Controls.Add(Me.lblAdvancedPageTitle)
        Me.tpAdvancedPage.Controls.Add(Me.UcAdvanceView1)
        Me.tpAdvancedPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpAdvancedPage.Location = New System.Drawing.Point(4, 4)
        Me.tpAdvancedPage.Name = "tpAdvancedPage"
        Me.tpAdvancedPage.Size = New System.Drawing.Size(461, 270)
        Me.tpAdvancedPage.TabIndex = 3
        Me.tpAdvancedPage.Text = "&Advanced"
        '
        'pbHelpAdvanced
        '
        Me.pbHelpAdvanced.Image = CType(resources.GetObject("pbHelpAdvanced.Image"), System.Drawing.Image)
        Me.pbHelpAdvanced.Location = New System.Drawing.Point(449, -1)
        Me.pbHelpAdvanced.Name = "pbHelpAdvanced"
        Me.pbHelpAdvanced.Size = New System.Drawing.Size(13, 14)
        Me.pbHelpAdvanced.TabIndex = 34
        Me.pbHelpAdvanced.TabStop = False
        '
        'btnAdvanceDefault
        '
        Me.btnAdvanceDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvanceDefault.Location = New System.Drawing.Point(6, 244)
        Me.btnAdvanceDefault.Name = "btnAdvanceDefault"
        Me.btnAdvanceDefault.Size = New System.Drawing.Size(130, 23)
        Me.btnAdvanceDefault.TabIndex = 32
        Me.btnAdvanceDefault.Text = "Factory Defaults"
        Me.btnAdvanceDefault.UseVisualStyleBackColor = True
        '
        'lblAdvancedPageTitle
        '
        Me.lblAdvancedPageTitle.AutoSize = True
        Me.lblAdvancedPageTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvancedPageTitle.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblAdvancedPageTitle.Location = New System.Drawing.Point(232, 252)
        Me.lblAdvancedPageTitle.Name = "lblAdvancedPageTitle"
        Me.lblAdvancedPageTitle.Size = New System.Drawing.Size(138, 15)
        Me.lblAdvancedPageTitle.TabIndex = 28
        Me.lblAdvancedPageTitle.Text = "Advanced Gas Settings"
        Me.lblAdvancedPageTitle.Visible = False
        '
        'tpGasSettingsPage
        '
        Me.tpGasSettingsPage.BackColor = System.Drawing.SystemColors.Control
        Me.tpGasSettingsPage.Controls.Add(Me.UcVT305CorrectionModeView1)
        Me.tpGasSettingsPage.Controls.Add(Me.grpGasSettingsVT305)
        Me.tpGasSettingsPage.Controls.Add(Me.grpGasSettingVTPlusMobile)
        Me.tpGasSettingsPage.Controls.Add(Me.pbHelpGas)
        Me.tpGasSettingsPage.Controls.Add(Me.lblGasPageTitle)
        Me.tpGasSettingsPage.Controls.Add(Me.btnGasDefault)
        Me.tpGasSettingsPage.Location = New System.Drawing.Point(4, 4)
        Me.tpGasSettingsPage.Name = "tpGasSettingsPage"
        Me.tpGasSettingsPage.Size = New System.Drawing.Size(461, 270)
        Me.tpGasSettingsPage.TabIndex = 2
        Me.tpGasSettingsPage.Text = "&Gas Settings"
        '
        'grpGasSettingsVT305
        '
        Me.grpGasSettingsVT305.Controls.Add(Me.gbVT305GasCorrection)
        Me.grpGasSettingsVT305.Controls.Add(Me.gbVT305GasSettings)
        Me.grpGasSettingsVT305.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGasSettingsVT305.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpGasSettingsVT305.Location = New System.Drawing.Point(4, 149)
        Me.grpGasSettingsVT305.Name = "grpGasSettingsVT305"
        Me.grpGasSettingsVT305.Size = New System.Drawing.Size(457, 95)
        Me.grpGasSettingsVT305.TabIndex = 31
        Me.grpGasSettingsVT305.TabStop = False
        Me.grpGasSettingsVT305.Text = "VT 305"
        '
        'gbVT305GasCorrection
        '
        Me.gbVT305GasCorrection.Controls.Add(Me.lblVT305GasCorrectionText)
        Me.gbVT305GasCorrection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbVT305GasCorrection.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbVT305GasCorrection.Location = New System.Drawing.Point(220, 15)
        Me.gbVT305GasCorrection.Name = "gbVT305GasCorrection"
        Me.gbVT305GasCorrection.Size = New System.Drawing.Size(231, 73)
        Me.gbVT305GasCorrection.TabIndex = 29
        Me.gbVT305GasCorrection.TabStop = False
        Me.gbVT305GasCorrection.Text = "Gas Correction"
        '
        'lblVT305GasCorrectionText
        '
        Me.lblVT305GasCorrectionText.AutoSize = True
        Me.lblVT305GasCorrectionText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305GasCorrectionText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305GasCorrectionText.Location = New System.Drawing.Point(5, 21)
        Me.lblVT305GasCorrectionText.Name = "lblVT305GasCorrectionText"
        Me.lblVT305GasCorrectionText.Size = New System.Drawing.Size(154, 13)
        Me.lblVT305GasCorrectionText.TabIndex = 0
        Me.lblVT305GasCorrectionText.Text = "VT305GasCorrectionModeText"
        '
        'gbVT305GasSettings
        '
        Me.gbVT305GasSettings.Controls.Add(Me.VT305GasTypeView)
        Me.gbVT305GasSettings.Controls.Add(Me.Label54)
        Me.gbVT305GasSettings.Controls.Add(Me.nudVT305RelativeHumidity)
        Me.gbVT305GasSettings.Controls.Add(Me.lblVT305RelativeHumidity)
        Me.gbVT305GasSettings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbVT305GasSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbVT305GasSettings.Location = New System.Drawing.Point(5, 15)
        Me.gbVT305GasSettings.Name = "gbVT305GasSettings"
        Me.gbVT305GasSettings.Size = New System.Drawing.Size(213, 73)
        Me.gbVT305GasSettings.TabIndex = 25
        Me.gbVT305GasSettings.TabStop = False
        Me.gbVT305GasSettings.Text = "Gas Settings"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(190, 51)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(15, 13)
        Me.Label54.TabIndex = 8
        Me.Label54.Text = "%"
        '
        'nudVT305RelativeHumidity
        '
        Me.nudVT305RelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudVT305RelativeHumidity.Location = New System.Drawing.Point(125, 47)
        Me.nudVT305RelativeHumidity.Name = "nudVT305RelativeHumidity"
        Me.nudVT305RelativeHumidity.Size = New System.Drawing.Size(61, 20)
        Me.nudVT305RelativeHumidity.TabIndex = 21
        Me.nudVT305RelativeHumidity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVT305RelativeHumidity
        '
        Me.lblVT305RelativeHumidity.AutoSize = True
        Me.lblVT305RelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305RelativeHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305RelativeHumidity.Location = New System.Drawing.Point(7, 50)
        Me.lblVT305RelativeHumidity.Name = "lblVT305RelativeHumidity"
        Me.lblVT305RelativeHumidity.Size = New System.Drawing.Size(89, 13)
        Me.lblVT305RelativeHumidity.TabIndex = 4
        Me.lblVT305RelativeHumidity.Text = "Relative Humidity"
        '
        'grpGasSettingVTPlusMobile
        '
        Me.grpGasSettingVTPlusMobile.Controls.Add(Me.gbGasSettings)
        Me.grpGasSettingVTPlusMobile.Controls.Add(Me.gbGasCorrection)
        Me.grpGasSettingVTPlusMobile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGasSettingVTPlusMobile.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpGasSettingVTPlusMobile.Location = New System.Drawing.Point(4, 10)
        Me.grpGasSettingVTPlusMobile.Name = "grpGasSettingVTPlusMobile"
        Me.grpGasSettingVTPlusMobile.Size = New System.Drawing.Size(457, 131)
        Me.grpGasSettingVTPlusMobile.TabIndex = 30
        Me.grpGasSettingVTPlusMobile.TabStop = False
        Me.grpGasSettingVTPlusMobile.Text = "VT Plus/Mobile"
        '
        'gbGasSettings
        '
        Me.gbGasSettings.Controls.Add(Me.UcGasTypeView1)
        Me.gbGasSettings.Controls.Add(Me.lblGasTemperatureUnit)
        Me.gbGasSettings.Controls.Add(Me.lblHumidityUnit)
        Me.gbGasSettings.Controls.Add(Me.nudVTPlusMobileRelativeHumidity)
        Me.gbGasSettings.Controls.Add(Me.lblRelativeHumidity)
        Me.gbGasSettings.Controls.Add(Me.nudGasTemperature)
        Me.gbGasSettings.Controls.Add(Me.lblGasTemperature)
        Me.gbGasSettings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbGasSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbGasSettings.Location = New System.Drawing.Point(5, 13)
        Me.gbGasSettings.Name = "gbGasSettings"
        Me.gbGasSettings.Size = New System.Drawing.Size(213, 108)
        Me.gbGasSettings.TabIndex = 24
        Me.gbGasSettings.TabStop = False
        Me.gbGasSettings.Text = "Gas Settings"
        '
        'lblGasTemperatureUnit
        '
        Me.lblGasTemperatureUnit.AutoSize = True
        Me.lblGasTemperatureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGasTemperatureUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGasTemperatureUnit.Location = New System.Drawing.Point(188, 53)
        Me.lblGasTemperatureUnit.Name = "lblGasTemperatureUnit"
        Me.lblGasTemperatureUnit.Size = New System.Drawing.Size(18, 13)
        Me.lblGasTemperatureUnit.TabIndex = 12
        Me.lblGasTemperatureUnit.Text = "°C"
        '
        'lblHumidityUnit
        '
        Me.lblHumidityUnit.AutoSize = True
        Me.lblHumidityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHumidityUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHumidityUnit.Location = New System.Drawing.Point(190, 81)
        Me.lblHumidityUnit.Name = "lblHumidityUnit"
        Me.lblHumidityUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblHumidityUnit.TabIndex = 8
        Me.lblHumidityUnit.Text = "%"
        '
        'nudVTPlusMobileRelativeHumidity
        '
        Me.nudVTPlusMobileRelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudVTPlusMobileRelativeHumidity.Location = New System.Drawing.Point(125, 77)
        Me.nudVTPlusMobileRelativeHumidity.Name = "nudVTPlusMobileRelativeHumidity"
        Me.nudVTPlusMobileRelativeHumidity.Size = New System.Drawing.Size(61, 20)
        Me.nudVTPlusMobileRelativeHumidity.TabIndex = 21
        Me.nudVTPlusMobileRelativeHumidity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRelativeHumidity
        '
        Me.lblRelativeHumidity.AutoSize = True
        Me.lblRelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelativeHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRelativeHumidity.Location = New System.Drawing.Point(7, 81)
        Me.lblRelativeHumidity.Name = "lblRelativeHumidity"
        Me.lblRelativeHumidity.Size = New System.Drawing.Size(89, 13)
        Me.lblRelativeHumidity.TabIndex = 4
        Me.lblRelativeHumidity.Text = "Relative Humidity"
        '
        'nudGasTemperature
        '
        Me.nudGasTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudGasTemperature.Location = New System.Drawing.Point(125, 49)
        Me.nudGasTemperature.Name = "nudGasTemperature"
        Me.nudGasTemperature.Size = New System.Drawing.Size(61, 20)
        Me.nudGasTemperature.TabIndex = 20
        Me.nudGasTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGasTemperature
        '
        Me.lblGasTemperature.AutoSize = True
        Me.lblGasTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGasTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGasTemperature.Location = New System.Drawing.Point(7, 53)
        Me.lblGasTemperature.Name = "lblGasTemperature"
        Me.lblGasTemperature.Size = New System.Drawing.Size(89, 13)
        Me.lblGasTemperature.TabIndex = 2
        Me.lblGasTemperature.Text = "Gas Temperature"
        '
        'gbGasCorrection
        '
        Me.gbGasCorrection.Controls.Add(Me.lblAmbientTemperature)
        Me.gbGasCorrection.Controls.Add(Me.nudAmbientTemperature)
        Me.gbGasCorrection.Controls.Add(Me.lblAmbientUnit)
        Me.gbGasCorrection.Controls.Add(Me.UcCorrectionModeView1)
        Me.gbGasCorrection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbGasCorrection.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbGasCorrection.Location = New System.Drawing.Point(220, 13)
        Me.gbGasCorrection.Name = "gbGasCorrection"
        Me.gbGasCorrection.Size = New System.Drawing.Size(231, 108)
        Me.gbGasCorrection.TabIndex = 28
        Me.gbGasCorrection.TabStop = False
        Me.gbGasCorrection.Text = "Gas Correction"
        '
        'lblAmbientTemperature
        '
        Me.lblAmbientTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmbientTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAmbientTemperature.Location = New System.Drawing.Point(9, 53)
        Me.lblAmbientTemperature.Name = "lblAmbientTemperature"
        Me.lblAmbientTemperature.Size = New System.Drawing.Size(116, 14)
        Me.lblAmbientTemperature.TabIndex = 4
        Me.lblAmbientTemperature.Text = "Ambient Temperature"
        '
        'nudAmbientTemperature
        '
        Me.nudAmbientTemperature.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudAmbientTemperature.Location = New System.Drawing.Point(126, 49)
        Me.nudAmbientTemperature.Name = "nudAmbientTemperature"
        Me.nudAmbientTemperature.Size = New System.Drawing.Size(61, 20)
        Me.nudAmbientTemperature.TabIndex = 3
        Me.nudAmbientTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAmbientUnit
        '
        Me.lblAmbientUnit.AutoSize = True
        Me.lblAmbientUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmbientUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAmbientUnit.Location = New System.Drawing.Point(189, 52)
        Me.lblAmbientUnit.Name = "lblAmbientUnit"
        Me.lblAmbientUnit.Size = New System.Drawing.Size(18, 13)
        Me.lblAmbientUnit.TabIndex = 2
        Me.lblAmbientUnit.Text = "°C"
        '
        'pbHelpGas
        '
        Me.pbHelpGas.Image = CType(resources.GetObject("pbHelpGas.Image"), System.Drawing.Image)
        Me.pbHelpGas.Location = New System.Drawing.Point(449, -1)
        Me.pbHelpGas.Name = "pbHelpGas"
        Me.pbHelpGas.Size = New System.Drawing.Size(13, 14)
        Me.pbHelpGas.TabIndex = 29
        Me.pbHelpGas.TabStop = False
        '
        'lblGasPageTitle
        '
        Me.lblGasPageTitle.AutoSize = True
        Me.lblGasPageTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGasPageTitle.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblGasPageTitle.Location = New System.Drawing.Point(4, 10)
        Me.lblGasPageTitle.Name = "lblGasPageTitle"
        Me.lblGasPageTitle.Size = New System.Drawing.Size(79, 15)
        Me.lblGasPageTitle.TabIndex = 27
        Me.lblGasPageTitle.Text = "Gas Settings"
        Me.lblGasPageTitle.Visible = False
        '
        'btnGasDefault
        '
        Me.btnGasDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGasDefault.Location = New System.Drawing.Point(6, 244)
        Me.btnGasDefault.Name = "btnGasDefault"
        Me.btnGasDefault.Size = New System.Drawing.Size(130, 23)
        Me.btnGasDefault.TabIndex = 5
        Me.btnGasDefault.Text = "Factory Defaults"
        Me.btnGasDefault.UseVisualStyleBackColor = True
        '
        'btnVentilatorDefault
        '
        Me.btnVentilatorDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVentilatorDefault.Location = New System.Drawing.Point(6, 244)
        Me.btnVentilatorDefault.Name = "btnVentilatorDefault"
        Me.btnVentilatorDefault.Size = New System.Drawing.Size(130, 23)
        Me.btnVentilatorDefault.TabIndex = 19
        Me.btnVentilatorDefault.Text = "Factory Defaults"
        Me.btnVentilatorDefault.UseVisualStyleBackColor = True
        '
        'tpUnitPage
        '
        Me.tpUnitPage.BackColor = System.Drawing.SystemColors.Control
        Me.tpUnitPage.Controls.Add(Me.grpUnitSettings)
        Me.tpUnitPage.Controls.Add(Me.btnUnitDefault)
        Me.tpUnitPage.Controls.Add(Me.pbHelpUnit)
        Me.tpUnitPage.ForeColor = System.Drawing.Color.Black
        Me.tpUnitPage.Location = New System.Drawing.Point(4, 4)
        Me.tpUnitPage.Name = "tpUnitPage"
        Me.tpUnitPage.Padding = New System.Windows.Forms.Padding(3)
        Me.tpUnitPage.Size = New System.Drawing.Size(461, 270)
        Me.tpUnitPage.TabIndex = 0
        Me.tpUnitPage.Text = "&Unit Settings"
        '
        'grpUnitSettings
        '
        Me.grpUnitSettings.Controls.Add(Me.lblFLowUnit)
        Me.grpUnitSettings.Controls.Add(Me.lblAirwayPressureUnit)
        Me.grpUnitSettings.Controls.Add(Me.cboIERatioUnit)
        Me.grpUnitSettings.Controls.Add(Me.lblHighPressureUnit)
        Me.grpUnitSettings.Controls.Add(Me.lblTemperatureUnit)
        Me.grpUnitSettings.Controls.Add(Me.lblIERatioUnit)
        Me.grpUnitSettings.Controls.Add(Me.cboBarometricPressureUnit)
        Me.grpUnitSettings.Controls.Add(Me.cboFlowUnit)
        Me.grpUnitSettings.Controls.Add(Me.cboLowPressureUnit)
        Me.grpUnitSettings.Controls.Add(Me.cboAirwayPressureUnit)
        Me.grpUnitSettings.Controls.Add(Me.cboVolumeUnit)
        Me.grpUnitSettings.Controls.Add(Me.cboTemperatureUnit)
        Me.grpUnitSettings.Controls.Add(Me.cboHighPressureUnit)
        Me.grpUnitSettings.Controls.Add(Me.lblVolumeUnit)
        Me.grpUnitSettings.Controls.Add(Me.lblBarometricPressureUnit)
        Me.grpUnitSettings.Controls.Add(Me.lblLowPressureUnit)
        Me.grpUnitSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUnitSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpUnitSettings.Location = New System.Drawing.Point(4, 10)
        Me.grpUnitSettings.Name = "grpUnitSettings"
        Me.grpUnitSettings.Size = New System.Drawing.Size(457, 234)
        Me.grpUnitSettings.TabIndex = 19
        Me.grpUnitSettings.TabStop = False
        Me.grpUnitSettings.Text = "VT Plus/Mobile/305"
        '
        'lblFLowUnit
        '
        Me.lblFLowUnit.AutoSize = True
        Me.lblFLowUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFLowUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFLowUnit.Location = New System.Drawing.Point(8, 33)
        Me.lblFLowUnit.Name = "lblFLowUnit"
        Me.lblFLowUnit.Size = New System.Drawing.Size(51, 13)
        Me.lblFLowUnit.TabIndex = 1
        Me.lblFLowUnit.Text = "Flow Unit"
        '
        'lblAirwayPressureUnit
        '
        Me.lblAirwayPressureUnit.AutoSize = True
        Me.lblAirwayPressureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirwayPressureUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAirwayPressureUnit.Location = New System.Drawing.Point(8, 89)
        Me.lblAirwayPressureUnit.Name = "lblAirwayPressureUnit"
        Me.lblAirwayPressureUnit.Size = New System.Drawing.Size(104, 13)
        Me.lblAirwayPressureUnit.TabIndex = 5
        Me.lblAirwayPressureUnit.Text = "Airway Pressure Unit"
        '
        'cboIERatioUnit
        '
        Me.cboIERatioUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIERatioUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIERatioUnit.FormattingEnabled = True
        Me.cboIERatioUnit.Location = New System.Drawing.Point(366, 198)
        Me.cboIERatioUnit.Name = "cboIERatioUnit"
        Me.cboIERatioUnit.Size = New System.Drawing.Size(77, 21)
        Me.cboIERatioUnit.TabIndex = 16
        '
        'lblHighPressureUnit
        '
        Me.lblHighPressureUnit.AutoSize = True
        Me.lblHighPressureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighPressureUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHighPressureUnit.Location = New System.Drawing.Point(8, 145)
        Me.lblHighPressureUnit.Name = "lblHighPressureUnit"
        Me.lblHighPressureUnit.Size = New System.Drawing.Size(95, 13)
        Me.lblHighPressureUnit.TabIndex = 9
        Me.lblHighPressureUnit.Text = "High Pressure Unit"
        '
        'lblTemperatureUnit
        '
        Me.lblTemperatureUnit.AutoSize = True
        Me.lblTemperatureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemperatureUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTemperatureUnit.Location = New System.Drawing.Point(8, 201)
        Me.lblTemperatureUnit.Name = "lblTemperatureUnit"
        Me.lblTemperatureUnit.Size = New System.Drawing.Size(89, 13)
        Me.lblTemperatureUnit.TabIndex = 13
        Me.lblTemperatureUnit.Text = "Temperature Unit"
        '
        'lblIERatioUnit
        '
        Me.lblIERatioUnit.AutoSize = True
        Me.lblIERatioUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIERatioUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIERatioUnit.Location = New System.Drawing.Point(227, 201)
        Me.lblIERatioUnit.Name = "lblIERatioUnit"
        Me.lblIERatioUnit.Size = New System.Drawing.Size(67, 13)
        Me.lblIERatioUnit.TabIndex = 15
        Me.lblIERatioUnit.Text = "IE Ratio Unit"
        '
        'cboBarometricPressureUnit
        '
        Me.cboBarometricPressureUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBarometricPressureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBarometricPressureUnit.FormattingEnabled = True
        Me.cboBarometricPressureUnit.Location = New System.Drawing.Point(366, 142)
        Me.cboBarometricPressureUnit.Name = "cboBarometricPressureUnit"
        Me.cboBarometricPressureUnit.Size = New System.Drawing.Size(77, 21)
        Me.cboBarometricPressureUnit.TabIndex = 12
        '
        'cboFlowUnit
        '
        Me.cboFlowUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlowUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFlowUnit.FormattingEnabled = True
        Me.cboFlowUnit.Location = New System.Drawing.Point(121, 30)
        Me.cboFlowUnit.Name = "cboFlowUnit"
        Me.cboFlowUnit.Size = New System.Drawing.Size(77, 21)
        Me.cboFlowUnit.TabIndex = 2
        '
        'cboLowPressureUnit
        '
        Me.cboLowPressureUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLowPressureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLowPressureUnit.FormattingEnabled = True
        Me.cboLowPressureUnit.Location = New System.Drawing.Point(366, 86)
        Me.cboLowPressureUnit.Name = "cboLowPressureUnit"
        Me.cboLowPressureUnit.Size = New System.Drawing.Size(77, 21)
        Me.cboLowPressureUnit.TabIndex = 8
        '
        'cboAirwayPressureUnit
        '
        Me.cboAirwayPressureUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAirwayPressureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAirwayPressureUnit.FormattingEnabled = True
        Me.cboAirwayPressureUnit.Location = New System.Drawing.Point(121, 86)
        Me.cboAirwayPressureUnit.Name = "cboAirwayPressureUnit"
        Me.cboAirwayPressureUnit.Size = New System.Drawing.Size(77, 21)
        Me.cboAirwayPressureUnit.TabIndex = 6
        '
        'cboVolumeUnit
        '
        Me.cboVolumeUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVolumeUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVolumeUnit.FormattingEnabled = True
        Me.cboVolumeUnit.Location = New System.Drawing.Point(366, 30)
        Me.cboVolumeUnit.Name = "cboVolumeUnit"
        Me.cboVolumeUnit.Size = New System.Drawing.Size(77, 21)
        Me.cboVolumeUnit.TabIndex = 4
        '
        'cboTemperatureUnit
        '
        Me.cboTemperatureUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTemperatureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTemperatureUnit.FormattingEnabled = True
        Me.cboTemperatureUnit.Location = New System.Drawing.Point(121, 198)
        Me.cboTemperatureUnit.Name = "cboTemperatureUnit"
        Me.cboTemperatureUnit.Size = New System.Drawing.Size(77, 21)
        Me.cboTemperatureUnit.TabIndex = 14
        '
        'cboHighPressureUnit
        '
        Me.cboHighPressureUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHighPressureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHighPressureUnit.FormattingEnabled = True
        Me.cboHighPressureUnit.Location = New System.Drawing.Point(121, 142)
        Me.cboHighPressureUnit.Name = "cboHighPressureUnit"
        Me.cboHighPressureUnit.Size = New System.Drawing.Size(77, 21)
        Me.cboHighPressureUnit.TabIndex = 10
        Me.cboHighPressureUnit.Tag = ""
        '
        'lblVolumeUnit
        '
        Me.lblVolumeUnit.AutoSize = True
        Me.lblVolumeUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolumeUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVolumeUnit.Location = New System.Drawing.Point(227, 33)
        Me.lblVolumeUnit.Name = "lblVolumeUnit"
        Me.lblVolumeUnit.Size = New System.Drawing.Size(64, 13)
        Me.lblVolumeUnit.TabIndex = 3
        Me.lblVolumeUnit.Text = "Volume Unit"
        '
        'lblBarometricPressureUnit
        '
        Me.lblBarometricPressureUnit.AutoSize = True
        Me.lblBarometricPressureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarometricPressureUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarometricPressureUnit.Location = New System.Drawing.Point(227, 145)
        Me.lblBarometricPressureUnit.Name = "lblBarometricPressureUnit"
        Me.lblBarometricPressureUnit.Size = New System.Drawing.Size(123, 13)
        Me.lblBarometricPressureUnit.TabIndex = 11
        Me.lblBarometricPressureUnit.Text = "Barometric Pressure Unit"
        '
        'lblLowPressureUnit
        '
        Me.lblLowPressureUnit.AutoSize = True
        Me.lblLowPressureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowPressureUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLowPressureUnit.Location = New System.Drawing.Point(227, 89)
        Me.lblLowPressureUnit.Name = "lblLowPressureUnit"
        Me.lblLowPressureUnit.Size = New System.Drawing.Size(93, 13)
        Me.lblLowPressureUnit.TabIndex = 7
        Me.lblLowPressureUnit.Text = "Low Pressure Unit"
        '
        'btnUnitDefault
        '
        Me.btnUnitDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnitDefault.Location = New System.Drawing.Point(6, 244)
        Me.btnUnitDefault.Name = "btnUnitDefault"
        Me.btnUnitDefault.Size = New System.Drawing.Size(130, 23)
        Me.btnUnitDefault.TabIndex = 17
        Me.btnUnitDefault.Text = "Factory Defaults"
        Me.btnUnitDefault.UseVisualStyleBackColor = True
        '
        'pbHelpUnit
        '
        Me.pbHelpUnit.Image = CType(resources.GetObject("pbHelpUnit.Image"), System.Drawing.Image)
        Me.pbHelpUnit.Location = New System.Drawing.Point(449, -1)
        Me.pbHelpUnit.Name = "pbHelpUnit"
        Me.pbHelpUnit.Size = New System.Drawing.Size(13, 14)
        Me.pbHelpUnit.TabIndex = 18
        Me.pbHelpUnit.TabStop = False
        '
        'tbctrlPreference
        '
        Me.tbctrlPreference.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tbctrlPreference.Controls.Add(Me.tpUnitPage)
        Me.tbctrlPreference.Controls.Add(Me.tpVentillatorPage)
        Me.tbctrlPreference.Controls.Add(Me.tpGasSettingsPage)
        Me.tbctrlPreference.Controls.Add(Me.tpAdvancedPage)
        Me.tbctrlPreference.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tbctrlPreference.Location = New System.Drawing.Point(2, 3)
        Me.tbctrlPreference.Margin = New System.Windows.Forms.Padding(10, 10, 20, 20)
        Me.tbctrlPreference.Name = "tbctrlPreference"
        Me.tbctrlPreference.SelectedIndex = 0
        Me.tbctrlPreference.Size = New System.Drawing.Size(469, 296)
        Me.tbctrlPreference.TabIndex = 1
        '
        'tpVentillatorPage
        '
        Me.tpVentillatorPage.BackColor = System.Drawing.SystemColors.Control
        Me.tpVentillatorPage.Controls.Add(Me.GroupBox2)
        Me.tpVentillatorPage.Controls.Add(Me.grpVTplusMobile305)
        Me.tpVentillatorPage.Controls.Add(Me.pbHelpVentilator)
        Me.tpVentillatorPage.Controls.Add(Me.btnVentilatorDefault)
        Me.tpVentillatorPage.Controls.Add(Me.lblVentilatorPageTitle)
        Me.tpVentillatorPage.Location = New System.Drawing.Point(4, 4)
        Me.tpVentillatorPage.Name = "tpVentillatorPage"
        Me.tpVentillatorPage.Padding = New System.Windows.Forms.Padding(3)
        Me.tpVentillatorPage.Size = New System.Drawing.Size(461, 270)
        Me.tpVentillatorPage.TabIndex = 1
        Me.tpVentillatorPage.Text = "&Ventilator Test Settings"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblVT305ZeroingModeLabel)
        Me.GroupBox2.Controls.Add(Me.lblVT305TidalVolume)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.cboVT305PressurePort)
        Me.GroupBox2.Controls.Add(Me.lblVT305FlowPortLabel)
        Me.GroupBox2.Controls.Add(Me.lblVTMobileBreathDetectThresholdUnit)
        Me.GroupBox2.Controls.Add(Me.lblVTMobileBreathDetectModeNotApplicable)
        Me.GroupBox2.Controls.Add(Me.nudVTMobileBreathDetectThreshold)
        Me.GroupBox2.Controls.Add(Me.cboVTMobilePressurePort)
        Me.GroupBox2.Controls.Add(Me.cboVTMobileFlowPortSensor)
        Me.GroupBox2.Controls.Add(Me.cboVTPlusBiDirTidalVolume)
        Me.GroupBox2.Controls.Add(Me.cboVTMobileZeroingMode)
        Me.GroupBox2.Controls.Add(Me.cboVTMobileBiDirTidalVolume)
        Me.GroupBox2.Controls.Add(Me.lblTidalVolume)
        Me.GroupBox2.Controls.Add(Me.cboVTPlusZeroingMode)
        Me.GroupBox2.Controls.Add(Me.lblZeroingMode)
        Me.GroupBox2.Controls.Add(Me.lblVTPlusBreathDetectThresholdUnit)
        Me.GroupBox2.Controls.Add(Me.lblVT305Column)
        Me.GroupBox2.Controls.Add(Me.cboVTPlusBreathDetectMode)
        Me.GroupBox2.Controls.Add(Me.lblVTPlusBreathDetectMode)
        Me.GroupBox2.Controls.Add(Me.nudVTPlusBreathDetectThreshold)
        Me.GroupBox2.Controls.Add(Me.cboVTPlusFlowPortSensor)
        Me.GroupBox2.Controls.Add(Me.lblBreathDetectThreshold)
        Me.GroupBox2.Controls.Add(Me.lblVTMobileColumnLabel)
        Me.GroupBox2.Controls.Add(Me.cboVTPlusPressurePort)
        Me.GroupBox2.Controls.Add(Me.lblVTPlusColumn)
        Me.GroupBox2.Controls.Add(Me.lblPressurePort)
        Me.GroupBox2.Controls.Add(Me.lblFlowPort)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 49)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(457, 195)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        '
        'lblVT305ZeroingModeLabel
        '
        Me.lblVT305ZeroingModeLabel.AutoSize = True
        Me.lblVT305ZeroingModeLabel.Location = New System.Drawing.Point(393, 168)
        Me.lblVT305ZeroingModeLabel.Name = "lblVT305ZeroingModeLabel"
        Me.lblVT305ZeroingModeLabel.Size = New System.Drawing.Size(42, 13)
        Me.lblVT305ZeroingModeLabel.TabIndex = 56
        Me.lblVT305ZeroingModeLabel.Text = "Manual"
        '
        'lblVT305TidalVolume
        '
        Me.lblVT305TidalVolume.AutoSize = True
        Me.lblVT305TidalVolume.Location = New System.Drawing.Point(393, 140)
        Me.lblVT305TidalVolume.Name = "lblVT305TidalVolume"
        Me.lblVT305TidalVolume.Size = New System.Drawing.Size(29, 13)
        Me.lblVT305TidalVolume.TabIndex = 55
        Me.lblVT305TidalVolume.Text = "Both"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(402, 82)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(10, 13)
        Me.Label49.TabIndex = 54
        Me.Label49.Text = "-"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(402, 107)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(10, 13)
        Me.Label48.TabIndex = 53
        Me.Label48.Text = "-"
        '
        'cboVT305PressurePort
        '
        Me.cboVT305PressurePort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVT305PressurePort.FormattingEnabled = True
        Me.cboVT305PressurePort.Location = New System.Drawing.Point(352, 54)
        Me.cboVT305PressurePort.Name = "cboVT305PressurePort"
        Me.cboVT305PressurePort.Size = New System.Drawing.Size(100, 21)
        Me.cboVT305PressurePort.TabIndex = 52
        '
        'lblVT305FlowPortLabel
        '
        Me.lblVT305FlowPortLabel.AutoSize = True
        Me.lblVT305FlowPortLabel.Location = New System.Drawing.Point(393, 29)
        Me.lblVT305FlowPortLabel.Name = "lblVT305FlowPortLabel"
        Me.lblVT305FlowPortLabel.Size = New System.Drawing.Size(29, 13)
        Me.lblVT305FlowPortLabel.TabIndex = 51
        Me.lblVT305FlowPortLabel.Text = "High"
        '
        'lblVTMobileBreathDetectThresholdUnit
        '
        Me.lblVTMobileBreathDetectThresholdUnit.AutoSize = True
        Me.lblVTMobileBreathDetectThresholdUnit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVTMobileBreathDetectThresholdUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVTMobileBreathDetectThresholdUnit.Location = New System.Drawing.Point(321, 85)
        Me.lblVTMobileBreathDetectThresholdUnit.Name = "lblVTMobileBreathDetectThresholdUnit"
        Me.lblVTMobileBreathDetectThresholdUnit.Size = New System.Drawing.Size(27, 14)
        Me.lblVTMobileBreathDetectThresholdUnit.TabIndex = 50
        Me.lblVTMobileBreathDetectThresholdUnit.Text = "LPM"
        '
        'lblVTMobileBreathDetectModeNotApplicable
        '
        Me.lblVTMobileBreathDetectModeNotApplicable.AutoSize = True
        Me.lblVTMobileBreathDetectModeNotApplicable.Location = New System.Drawing.Point(284, 111)
        Me.lblVTMobileBreathDetectModeNotApplicable.Name = "lblVTMobileBreathDetectModeNotApplicable"
        Me.lblVTMobileBreathDetectModeNotApplicable.Size = New System.Drawing.Size(10, 13)
        Me.lblVTMobileBreathDetectModeNotApplicable.TabIndex = 49
        Me.lblVTMobileBreathDetectModeNotApplicable.Text = "-"
        '
        'nudVTMobileBreathDetectThreshold
        '
        Me.nudVTMobileBreathDetectThreshold.DecimalPlaces = 2
        Me.nudVTMobileBreathDetectThreshold.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudVTMobileBreathDetectThreshold.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudVTMobileBreathDetectThreshold.InterceptArrowKeys = False
        Me.nudVTMobileBreathDetectThreshold.Location = New System.Drawing.Point(243, 82)
        Me.nudVTMobileBreathDetectThreshold.Maximum = New Decimal(New Integer() {1000, 0, 0, 131072})
        Me.nudVTMobileBreathDetectThreshold.Minimum = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.nudVTMobileBreathDetectThreshold.Name = "nudVTMobileBreathDetectThreshold"
        Me.nudVTMobileBreathDetectThreshold.Size = New System.Drawing.Size(75, 20)
        Me.nudVTMobileBreathDetectThreshold.TabIndex = 48
        Me.nudVTMobileBreathDetectThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVTMobileBreathDetectThreshold.Value = New Decimal(New Integer() {200, 0, 0, 131072})
        '
        'cboVTMobilePressurePort
        '
        Me.cboVTMobilePressurePort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTMobilePressurePort.FormattingEnabled = True
        Me.cboVTMobilePressurePort.Location = New System.Drawing.Point(243, 54)
        Me.cboVTMobilePressurePort.Name = "cboVTMobilePressurePort"
        Me.cboVTMobilePressurePort.Size = New System.Drawing.Size(100, 21)
        Me.cboVTMobilePressurePort.TabIndex = 47
        '
        'cboVTMobileFlowPortSensor
        '
        Me.cboVTMobileFlowPortSensor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTMobileFlowPortSensor.FormattingEnabled = True
        Me.cboVTMobileFlowPortSensor.Location = New System.Drawing.Point(243, 25)
        Me.cboVTMobileFlowPortSensor.Name = "cboVTMobileFlowPortSensor"
        Me.cboVTMobileFlowPortSensor.Size = New System.Drawing.Size(100, 21)
        Me.cboVTMobileFlowPortSensor.TabIndex = 46
        '
        'cboVTPlusBiDirTidalVolume
        '
        Me.cboVTPlusBiDirTidalVolume.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTPlusBiDirTidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVTPlusBiDirTidalVolume.FormattingEnabled = True
        Me.cboVTPlusBiDirTidalVolume.Location = New System.Drawing.Point(131, 137)
        Me.cboVTPlusBiDirTidalVolume.Name = "cboVTPlusBiDirTidalVolume"
        Me.cboVTPlusBiDirTidalVolume.Size = New System.Drawing.Size(100, 21)
        Me.cboVTPlusBiDirTidalVolume.TabIndex = 16
        '
        'cboVTMobileZeroingMode
        '
        Me.cboVTMobileZeroingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTMobileZeroingMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVTMobileZeroingMode.FormattingEnabled = True
        Me.cboVTMobileZeroingMode.Location = New System.Drawing.Point(243, 165)
        Me.cboVTMobileZeroingMode.Name = "cboVTMobileZeroingMode"
        Me.cboVTMobileZeroingMode.Size = New System.Drawing.Size(100, 21)
        Me.cboVTMobileZeroingMode.TabIndex = 17
        '
        'cboVTMobileBiDirTidalVolume
        '
        Me.cboVTMobileBiDirTidalVolume.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTMobileBiDirTidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVTMobileBiDirTidalVolume.FormattingEnabled = True
        Me.cboVTMobileBiDirTidalVolume.Location = New System.Drawing.Point(243, 137)
        Me.cboVTMobileBiDirTidalVolume.Name = "cboVTMobileBiDirTidalVolume"
        Me.cboVTMobileBiDirTidalVolume.Size = New System.Drawing.Size(100, 21)
        Me.cboVTMobileBiDirTidalVolume.TabIndex = 18
        '
        'lblTidalVolume
        '
        Me.lblTidalVolume.AutoSize = True
        Me.lblTidalVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTidalVolume.Location = New System.Drawing.Point(3, 140)
        Me.lblTidalVolume.Name = "lblTidalVolume"
        Me.lblTidalVolume.Size = New System.Drawing.Size(68, 13)
        Me.lblTidalVolume.TabIndex = 11
        Me.lblTidalVolume.Text = "Tidal Volume"
        '
        'cboVTPlusZeroingMode
        '
        Me.cboVTPlusZeroingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTPlusZeroingMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVTPlusZeroingMode.FormattingEnabled = True
        Me.cboVTPlusZeroingMode.Location = New System.Drawing.Point(131, 165)
        Me.cboVTPlusZeroingMode.Name = "cboVTPlusZeroingMode"
        Me.cboVTPlusZeroingMode.Size = New System.Drawing.Size(100, 21)
        Me.cboVTPlusZeroingMode.TabIndex = 14
        '
        'lblZeroingMode
        '
        Me.lblZeroingMode.AutoSize = True
        Me.lblZeroingMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZeroingMode.Location = New System.Drawing.Point(3, 168)
        Me.lblZeroingMode.Name = "lblZeroingMode"
        Me.lblZeroingMode.Size = New System.Drawing.Size(73, 13)
        Me.lblZeroingMode.TabIndex = 13
        Me.lblZeroingMode.Text = "Zeroing Mode"
        '
        'lblVTPlusBreathDetectThresholdUnit
        '
        Me.lblVTPlusBreathDetectThresholdUnit.AutoSize = True
        Me.lblVTPlusBreathDetectThresholdUnit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVTPlusBreathDetectThresholdUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVTPlusBreathDetectThresholdUnit.Location = New System.Drawing.Point(210, 85)
        Me.lblVTPlusBreathDetectThresholdUnit.Name = "lblVTPlusBreathDetectThresholdUnit"
        Me.lblVTPlusBreathDetectThresholdUnit.Size = New System.Drawing.Size(27, 14)
        Me.lblVTPlusBreathDetectThresholdUnit.TabIndex = 45
        Me.lblVTPlusBreathDetectThresholdUnit.Text = "LPM"
        '
        'lblVT305Column
        '
        Me.lblVT305Column.AutoSize = True
        Me.lblVT305Column.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305Column.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblVT305Column.Location = New System.Drawing.Point(383, 10)
        Me.lblVT305Column.Name = "lblVT305Column"
        Me.lblVT305Column.Size = New System.Drawing.Size(43, 14)
        Me.lblVT305Column.TabIndex = 29
        Me.lblVT305Column.Text = "VT 305"
        '
        'cboVTPlusBreathDetectMode
        '
        Me.cboVTPlusBreathDetectMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTPlusBreathDetectMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVTPlusBreathDetectMode.FormattingEnabled = True
        Me.cboVTPlusBreathDetectMode.Location = New System.Drawing.Point(131, 109)
        Me.cboVTPlusBreathDetectMode.Name = "cboVTPlusBreathDetectMode"
        Me.cboVTPlusBreathDetectMode.Size = New System.Drawing.Size(100, 21)
        Me.cboVTPlusBreathDetectMode.TabIndex = 15
        '
        'lblVTPlusBreathDetectMode
        '
        Me.lblVTPlusBreathDetectMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVTPlusBreathDetectMode.Location = New System.Drawing.Point(3, 111)
        Me.lblVTPlusBreathDetectMode.Name = "lblVTPlusBreathDetectMode"
        Me.lblVTPlusBreathDetectMode.Size = New System.Drawing.Size(123, 13)
        Me.lblVTPlusBreathDetectMode.TabIndex = 8
        Me.lblVTPlusBreathDetectMode.Text = "Breath Detect Mode" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'nudVTPlusBreathDetectThreshold
        '
        Me.nudVTPlusBreathDetectThreshold.DecimalPlaces = 2
        Me.nudVTPlusBreathDetectThreshold.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudVTPlusBreathDetectThreshold.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudVTPlusBreathDetectThreshold.InterceptArrowKeys = False
        Me.nudVTPlusBreathDetectThreshold.Location = New System.Drawing.Point(132, 82)
        Me.nudVTPlusBreathDetectThreshold.Maximum = New Decimal(New Integer() {1000, 0, 0, 131072})
        Me.nudVTPlusBreathDetectThreshold.Minimum = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.nudVTPlusBreathDetectThreshold.Name = "nudVTPlusBreathDetectThreshold"
        Me.nudVTPlusBreathDetectThreshold.Size = New System.Drawing.Size(75, 20)
        Me.nudVTPlusBreathDetectThreshold.TabIndex = 11
        Me.nudVTPlusBreathDetectThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVTPlusBreathDetectThreshold.Value = New Decimal(New Integer() {200, 0, 0, 131072})
        '
        'cboVTPlusFlowPortSensor
        '
        Me.cboVTPlusFlowPortSensor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTPlusFlowPortSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVTPlusFlowPortSensor.FormattingEnabled = True
        Me.cboVTPlusFlowPortSensor.Location = New System.Drawing.Point(131, 26)
        Me.cboVTPlusFlowPortSensor.Name = "cboVTPlusFlowPortSensor"
        Me.cboVTPlusFlowPortSensor.Size = New System.Drawing.Size(100, 21)
        Me.cboVTPlusFlowPortSensor.TabIndex = 9
        '
        'lblBreathDetectThreshold
        '
        Me.lblBreathDetectThreshold.AutoSize = True
        Me.lblBreathDetectThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBreathDetectThreshold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBreathDetectThreshold.Location = New System.Drawing.Point(3, 84)
        Me.lblBreathDetectThreshold.Name = "lblBreathDetectThreshold"
        Me.lblBreathDetectThreshold.Size = New System.Drawing.Size(123, 13)
        Me.lblBreathDetectThreshold.TabIndex = 38
        Me.lblBreathDetectThreshold.Text = "Breath Detect Threshold"
        '
        'lblVTMobileColumnLabel
        '
        Me.lblVTMobileColumnLabel.AutoSize = True
        Me.lblVTMobileColumnLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVTMobileColumnLabel.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblVTMobileColumnLabel.Location = New System.Drawing.Point(262, 9)
        Me.lblVTMobileColumnLabel.Name = "lblVTMobileColumnLabel"
        Me.lblVTMobileColumnLabel.Size = New System.Drawing.Size(62, 14)
        Me.lblVTMobileColumnLabel.TabIndex = 28
        Me.lblVTMobileColumnLabel.Text = "VT Mobile"
        '
        'cboVTPlusPressurePort
        '
        Me.cboVTPlusPressurePort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVTPlusPressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVTPlusPressurePort.FormattingEnabled = True
        Me.cboVTPlusPressurePort.Location = New System.Drawing.Point(131, 54)
        Me.cboVTPlusPressurePort.Name = "cboVTPlusPressurePort"
        Me.cboVTPlusPressurePort.Size = New System.Drawing.Size(100, 21)
        Me.cboVTPlusPressurePort.TabIndex = 10
        '
        'lblVTPlusColumn
        '
        Me.lblVTPlusColumn.AutoSize = True
        Me.lblVTPlusColumn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVTPlusColumn.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblVTPlusColumn.Location = New System.Drawing.Point(155, 10)
        Me.lblVTPlusColumn.Name = "lblVTPlusColumn"
        Me.lblVTPlusColumn.Size = New System.Drawing.Size(49, 14)
        Me.lblVTPlusColumn.TabIndex = 27
        Me.lblVTPlusColumn.Text = "VT Plus"
        '
        'lblPressurePort
        '
        Me.lblPressurePort.AutoSize = True
        Me.lblPressurePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressurePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPressurePort.Location = New System.Drawing.Point(3, 57)
        Me.lblPressurePort.Name = "lblPressurePort"
        Me.lblPressurePort.Size = New System.Drawing.Size(70, 13)
        Me.lblPressurePort.TabIndex = 36
        Me.lblPressurePort.Text = "Pressure Port"
        '
        'lblFlowPort
        '
        Me.lblFlowPort.AutoSize = True
        Me.lblFlowPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlowPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFlowPort.Location = New System.Drawing.Point(3, 29)
        Me.lblFlowPort.Name = "lblFlowPort"
        Me.lblFlowPort.Size = New System.Drawing.Size(92, 13)
        Me.lblFlowPort.TabIndex = 26
        Me.lblFlowPort.Text = "Flow Port/ Sensor"
        '
        'grpVTplusMobile305
        '
        Me.grpVTplusMobile305.Controls.Add(Me.Label52)
        Me.grpVTplusMobile305.Controls.Add(Me.Label51)
        Me.grpVTplusMobile305.Controls.Add(Me.lblShowPreviousMonitorData)
        Me.grpVTplusMobile305.Controls.Add(Me.chkNone)
        Me.grpVTplusMobile305.Controls.Add(Me.cboShowPreviousMonitorData)
        Me.grpVTplusMobile305.Controls.Add(Me.lblDefaultLimit)
        Me.grpVTplusMobile305.Controls.Add(Me.nudDefaultLimit)
        Me.grpVTplusMobile305.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpVTplusMobile305.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpVTplusMobile305.Location = New System.Drawing.Point(4, 10)
        Me.grpVTplusMobile305.Name = "grpVTplusMobile305"
        Me.grpVTplusMobile305.Size = New System.Drawing.Size(457, 39)
        Me.grpVTplusMobile305.TabIndex = 38
        Me.grpVTplusMobile305.TabStop = False
        Me.grpVTplusMobile305.Text = "VT Plus/Mobile/305"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(330, 21)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(11, 15)
        Me.Label52.TabIndex = 46
        Me.Label52.Text = "-"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(328, 12)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(14, 15)
        Me.Label51.TabIndex = 45
        Me.Label51.Text = "+"
        '
        'lblShowPreviousMonitorData
        '
        Me.lblShowPreviousMonitorData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowPreviousMonitorData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShowPreviousMonitorData.Location = New System.Drawing.Point(3, 16)
        Me.lblShowPreviousMonitorData.Name = "lblShowPreviousMonitorData"
        Me.lblShowPreviousMonitorData.Size = New System.Drawing.Size(155, 16)
        Me.lblShowPreviousMonitorData.TabIndex = 43
        Me.lblShowPreviousMonitorData.Text = "Show Previous Monitor Data"
        '
        'chkNone
        '
        Me.chkNone.AutoSize = True
        Me.chkNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNone.Location = New System.Drawing.Point(399, 15)
        Me.chkNone.Name = "chkNone"
        Me.chkNone.Size = New System.Drawing.Size(52, 17)
        Me.chkNone.TabIndex = 44
        Me.chkNone.Text = "None"
        Me.chkNone.UseVisualStyleBackColor = True
        '
        'cboShowPreviousMonitorData
        '
        Me.cboShowPreviousMonitorData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShowPreviousMonitorData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowPreviousMonitorData.FormattingEnabled = True
        Me.cboShowPreviousMonitorData.Location = New System.Drawing.Point(159, 11)
        Me.cboShowPreviousMonitorData.Name = "cboShowPreviousMonitorData"
        Me.cboShowPreviousMonitorData.Size = New System.Drawing.Size(72, 21)
        Me.cboShowPreviousMonitorData.TabIndex = 13
        '
        'lblDefaultLimit
        '
        Me.lblDefaultLimit.AutoSize = True
        Me.lblDefaultLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefaultLimit.Location = New System.Drawing.Point(245, 16)
        Me.lblDefaultLimit.Name = "lblDefaultLimit"
        Me.lblDefaultLimit.Size = New System.Drawing.Size(82, 13)
        Me.lblDefaultLimit.TabIndex = 40
        Me.lblDefaultLimit.Text = "Default Limit (%)"
        '
        'nudDefaultLimit
        '
        Me.nudDefaultLimit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudDefaultLimit.Location = New System.Drawing.Point(347, 13)
        Me.nudDefaultLimit.Name = "nudDefaultLimit"
        Me.nudDefaultLimit.Size = New System.Drawing.Size(46, 20)
        Me.nudDefaultLimit.TabIndex = 12
        '
        'pbHelpVentilator
        '
        Me.pbHelpVentilator.Image = CType(resources.GetObject("pbHelpVentilator.Image"), System.Drawing.Image)
        Me.pbHelpVentilator.Location = New System.Drawing.Point(449, -1)
        Me.pbHelpVentilator.Name = "pbHelpVentilator"
        Me.pbHelpVentilator.Size = New System.Drawing.Size(13, 14)
        Me.pbHelpVentilator.TabIndex = 37
        Me.pbHelpVentilator.TabStop = False
        '
        'lblVentilatorPageTitle
        '
        Me.lblVentilatorPageTitle.AutoSize = True
        Me.lblVentilatorPageTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVentilatorPageTitle.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblVentilatorPageTitle.Location = New System.Drawing.Point(4, 6)
        Me.lblVentilatorPageTitle.Name = "lblVentilatorPageTitle"
        Me.lblVentilatorPageTitle.Size = New System.Drawing.Size(138, 15)
        Me.lblVentilatorPageTitle.TabIndex = 10
        Me.lblVentilatorPageTitle.Text = "Ventilator Test Settings"
        Me.lblVentilatorPageTitle.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(63, 77)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(152, 157)
        Me.GroupBox8.TabIndex = 38
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "20134::VT Mobile"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 108)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(132, 13)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "20138::Bi-Dir Tidal Volume"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(109, 13)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "20135::Zeroing Mode"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(133, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "20136::Manual Zero Mode"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 0
        '
        'lblMonitorData
        '
        Me.lblMonitorData.Location = New System.Drawing.Point(0, 0)
        Me.lblMonitorData.Name = "lblMonitorData"
        Me.lblMonitorData.Size = New System.Drawing.Size(100, 23)
        Me.lblMonitorData.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label23)
        Me.GroupBox9.Controls.Add(Me.ComboBox1)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.ComboBox2)
        Me.GroupBox9.Controls.Add(Me.Label25)
        Me.GroupBox9.Controls.Add(Me.ComboBox3)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.ComboBox4)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(5, 27)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(471, 88)
        Me.GroupBox9.TabIndex = 24
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "20133::VT Plus"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(73, 13)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "Zeroing Mode"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(120, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox1.TabIndex = 14
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 60)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(97, 13)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "Manual Zero Mode"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(120, 57)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox2.TabIndex = 16
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(231, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(103, 13)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Breath Detect Mode"
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(355, 13)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox3.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(231, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 13)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Bi-Dir Tidal Volume"
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(355, 54)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox4.TabIndex = 12
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(103, 192)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 13)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "LPM"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label28.Location = New System.Drawing.Point(11, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(191, 15)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "20132::VT Ventilator Test Settings"
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(245, 46)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox5.TabIndex = 40
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown1.Location = New System.Drawing.Point(245, 197)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(96, 20)
        Me.NumericUpDown1.TabIndex = 37
        Me.NumericUpDown1.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(245, 102)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox6.TabIndex = 35
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 2
        Me.NumericUpDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown2.Location = New System.Drawing.Point(245, 151)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {1000, 0, 0, 131072})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(96, 20)
        Me.NumericUpDown2.TabIndex = 33
        Me.NumericUpDown2.Value = New Decimal(New Integer() {200, 0, 0, 131072})
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(0, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 23)
        Me.Label29.TabIndex = 0
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(72, 46)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox7.TabIndex = 41
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(242, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 13)
        Me.Label30.TabIndex = 39
        Me.Label30.Text = "20155::Flow Port"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.ComboBox8)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Controls.Add(Me.ComboBox9)
        Me.GroupBox10.Controls.Add(Me.Label33)
        Me.GroupBox10.Controls.Add(Me.ComboBox10)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(63, 77)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(152, 157)
        Me.GroupBox10.TabIndex = 38
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "20134::VT Mobile"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(9, 108)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(132, 13)
        Me.Label31.TabIndex = 17
        Me.Label31.Text = "20138::Bi-Dir Tidal Volume"
        '
        'ComboBox8
        '
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(9, 128)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox8.TabIndex = 18
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(109, 13)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "20135::Zeroing Mode"
        '
        'ComboBox9
        '
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(9, 32)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox9.TabIndex = 14
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 60)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(133, 13)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = "20136::Manual Zero Mode"
        '
        'ComboBox10
        '
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(9, 80)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox10.TabIndex = 16
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(0, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 23)
        Me.Label34.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(0, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 23)
        Me.Label35.TabIndex = 0
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(242, 134)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(159, 13)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "20161::Breath Detect Threshold"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label37)
        Me.GroupBox11.Controls.Add(Me.ComboBox11)
        Me.GroupBox11.Controls.Add(Me.Label38)
        Me.GroupBox11.Controls.Add(Me.ComboBox12)
        Me.GroupBox11.Controls.Add(Me.Label39)
        Me.GroupBox11.Controls.Add(Me.ComboBox13)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.GroupBox11.Controls.Add(Me.ComboBox14)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(5, 27)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(471, 88)
        Me.GroupBox11.TabIndex = 24
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "20133::VT Plus"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(6, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(73, 13)
        Me.Label37.TabIndex = 13
        Me.Label37.Text = "Zeroing Mode"
        '
        'ComboBox11
        '
        Me.ComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(120, 16)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox11.TabIndex = 14
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(6, 60)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(97, 13)
        Me.Label38.TabIndex = 15
        Me.Label38.Text = "Manual Zero Mode"
        '
        'ComboBox12
        '
        Me.ComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(120, 57)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox12.TabIndex = 16
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(231, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(103, 13)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Breath Detect Mode"
        '
        'ComboBox13
        '
        Me.ComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(355, 13)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox13.TabIndex = 9
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(231, 57)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(96, 13)
        Me.Label40.TabIndex = 11
        Me.Label40.Text = "Bi-Dir Tidal Volume"
        '
        'ComboBox14
        '
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(355, 54)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox14.TabIndex = 12
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(103, 192)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(29, 13)
        Me.Label41.TabIndex = 19
        Me.Label41.Text = "LPM"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label42.Location = New System.Drawing.Point(11, 6)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(191, 15)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "20132::VT Ventilator Test Settings"
        '
        'AxXHelpText1
        '
        Me.AxXHelpText1.Enabled = True
        Me.AxXHelpText1.Location = New System.Drawing.Point(5, 294)
        Me.AxXHelpText1.Name = "AxXHelpText1"
        Me.AxXHelpText1.OcxState = CType(resources.GetObject("AxXHelpText1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxXHelpText1.Size = New System.Drawing.Size(471, 19)
        Me.AxXHelpText1.TabIndex = 0
        '
        'lblHelpText
        '
        Me.lblHelpText.BackColor = System.Drawing.SystemColors.Info
        Me.lblHelpText.Location = New System.Drawing.Point(10, 296)
        Me.lblHelpText.Name = "lblHelpText"
        Me.lblHelpText.Size = New System.Drawing.Size(447, 18)
        Me.lblHelpText.TabIndex = 2
        Me.lblHelpText.Text = resources.GetString("lblHelpText.Text")
        Me.lblHelpText.Visible = False
        '
        'UcVT305CorrectionModeView1
        '
        Me.UcVT305CorrectionModeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcVT305CorrectionModeView1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UcVT305CorrectionModeView1.Initialize = False
        Me.UcVT305CorrectionModeView1.Location = New System.Drawing.Point(228, 243)
        Me.UcVT305CorrectionModeView1.Name = "UcVT305CorrectionModeView1"
        Me.UcVT305CorrectionModeView1.PreferenceObject = Nothing
        Me.UcVT305CorrectionModeView1.PreferenceView = Nothing
        Me.UcVT305CorrectionModeView1.Size = New System.Drawing.Size(188, 24)
        Me.UcVT305CorrectionModeView1.TabIndex = 0
        Me.UcVT305CorrectionModeView1.Visible = False
        Me.UcVT305CorrectionModeView1.VT305CorrectionModeCombo = CType(resources.GetObject("UcVT305CorrectionModeView1.VT305CorrectionModeCombo"), System.Collections.Generic.KeyValuePair(Of Integer, String))
        Me.UcVT305CorrectionModeView1.VT305CorrectionModeSelectedIndex = -1
        '
        'VT305GasTypeView
        '
        Me.VT305GasTypeView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VT305GasTypeView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VT305GasTypeView.Initialize = False
        Me.VT305GasTypeView.Location = New System.Drawing.Point(6, 15)
        Me.VT305GasTypeView.Name = "VT305GasTypeView"
        Me.VT305GasTypeView.PreferenceObject = Nothing
        Me.VT305GasTypeView.PreferenceView = Nothing
        Me.VT305GasTypeView.Size = New System.Drawing.Size(197, 27)
        Me.VT305GasTypeView.TabIndex = 22
        Me.VT305GasTypeView.VT305GasTypeCombo = CType(resources.GetObject("VT305GasTypeView.VT305GasTypeCombo"), System.Collections.Generic.KeyValuePair(Of String, String))
        Me.VT305GasTypeView.VT305GasTypeSelectedIndex = -1
        '
        'UcGasTypeView1
        '
        Me.UcGasTypeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcGasTypeView1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UcGasTypeView1.VTPlusMobileGasTypeCombo = CType(resources.GetObject("UcGasTypeView1.GasTypeCombo"), System.Collections.Generic.KeyValuePair(Of String, String))
        Me.UcGasTypeView1.VTPlusMobileGasTypeSelectedIndex = -1
        Me.UcGasTypeView1.Initialize = False
        Me.UcGasTypeView1.Location = New System.Drawing.Point(6, 18)
        Me.UcGasTypeView1.Name = "UcGasTypeView1"
        Me.UcGasTypeView1.PreferenceObject = Nothing
        Me.UcGasTypeView1.PreferenceView = Nothing
        Me.UcGasTypeView1.Size = New System.Drawing.Size(198, 26)
        Me.UcGasTypeView1.TabIndex = 22
        '
        'UcCorrectionModeView1
        '
        Me.UcCorrectionModeView1.VTPlusMobileCorrectionModeCombo = CType(resources.GetObject("UcCorrectionModeView1.CorrectionModeCombo"), System.Collections.Generic.KeyValuePair(Of Integer, String))
        Me.UcCorrectionModeView1.VTPlusMobileCorrectionModeSelectedIndex = -1
        Me.UcCorrectionModeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcCorrectionModeView1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UcCorrectionModeView1.Initialize = False
        Me.UcCorrectionModeView1.Location = New System.Drawing.Point(6, 18)
        Me.UcCorrectionModeView1.Name = "UcCorrectionModeView1"
        Me.UcCorrectionModeView1.PreferenceObject = Nothing
        Me.UcCorrectionModeView1.PreferenceView = Nothing
        Me.UcCorrectionModeView1.Size = New System.Drawing.Size(198, 24)
        Me.UcCorrectionModeView1.TabIndex = 0
        '
        'UcAdvanceView1
        '
        Me.UcAdvanceView1.BackColor = System.Drawing.SystemColors.Control
        Me.UcAdvanceView1.ExpiratoryMolecularWeightTextBox = ""
        Me.UcAdvanceView1.ExpiratoryRelativeHumidityNumericUpDown = CType(0, Double)
        Me.UcAdvanceView1.ExpiratoryTemperatureNumericUpDown = CType(0, Double)
        Me.UcAdvanceView1.ExpiratoryViscosityTextBox = ""
        Me.UcAdvanceView1.Initialize = False
        Me.UcAdvanceView1.InspiratoryMolecularWeightTextBox = ""
        Me.UcAdvanceView1.InspiratoryRelativeHumidityNumericUpDown = CType(0, Double)
        Me.UcAdvanceView1.InspiratoryTemperatureNumericUpDown = CType(0, Double)
        Me.UcAdvanceView1.InspiratoryViscosityTextBox = ""
        Me.UcAdvanceView1.Location = New System.Drawing.Point(1, 7)
        Me.UcAdvanceView1.Name = "UcAdvanceView1"
        Me.UcAdvanceView1.PreferenceObject = Nothing
        Me.UcAdvanceView1.PreferenceView = Nothing
        Me.UcAdvanceView1.Size = New System.Drawing.Size(463, 230)
        Me.UcAdvanceView1.TabIndex = 33
        '
        'PreferenceView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.lblHelpText)
        Me.Controls.Add(Me.AxXHelpText1)
        Me.Controls.Add(Me.tbctrlPreference)
        Me.Name = "PreferenceView"
        Me.Size = New System.Drawing.Size(477, 347)
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAdvancedPage.ResumeLayout(False)
        Me.tpAdvancedPage.PerformLayout()
        CType(Me.pbHelpAdvanced, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpGasSettingsPage.ResumeLayout(False)
        Me.tpGasSettingsPage.PerformLayout()
        Me.grpGasSettingsVT305.ResumeLayout(False)
        Me.gbVT305GasCorrection.ResumeLayout(False)
        Me.gbVT305GasCorrection.PerformLayout()
        Me.gbVT305GasSettings.ResumeLayout(False)
        Me.gbVT305GasSettings.PerformLayout()
        CType(Me.nudVT305RelativeHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGasSettingVTPlusMobile.ResumeLayout(False)
        Me.gbGasSettings.ResumeLayout(False)
        Me.gbGasSettings.PerformLayout()
        CType(Me.nudVTPlusMobileRelativeHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGasTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbGasCorrection.ResumeLayout(False)
        Me.gbGasCorrection.PerformLayout()
        CType(Me.nudAmbientTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbHelpGas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpUnitPage.ResumeLayout(False)
        Me.grpUnitSettings.ResumeLayout(False)
        Me.grpUnitSettings.PerformLayout()
        CType(Me.pbHelpUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbctrlPreference.ResumeLayout(False)
        Me.tpVentillatorPage.ResumeLayout(False)
        Me.tpVentillatorPage.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudVTMobileBreathDetectThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVTPlusBreathDetectThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVTplusMobile305.ResumeLayout(False)
        Me.grpVTplusMobile305.PerformLayout()
        CType(Me.nudDefaultLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbHelpVentilator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.AxXHelpText1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
