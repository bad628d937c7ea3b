' Sets out what a custom test setup screen must expose so a presenter can fill it and read it
' back. The members fall into LT test, device, graph and parameter groups, matching FB groups, a
' test guide list and a gas setting area. Captions are plain string properties, and numeric ranges
' come as separate Value, Minimum, Maximum and Increment members. Each choice list is split into a
' Load method that receives the items and a Set method or SelectedIndex property that picks one.
' Grids are filled through BindingSource loaders or reached directly through read-only
' DataGridView properties.
Imports System.Windows.Forms

Public Interface ICustomSetupView
    '---------------------------------- Lung Test Setting --------------------------
    Property LTTestSettingVisible() As Boolean
    ''' <summary>
    ''' Durations are exchanged as separate hours, minutes and seconds strings, each with its own
    ''' caption, so conversion to numbers falls to whichever side reads them.
    ''' </summary>
    Property LTGeneralTestSettingLabel() As String
    Property LTExecutionTimeLabel() As String
    Property LTTestDurationLabel() As String
    Property LTTestExecutionHoursLabel() As String
    Property LTTestExecutionHoursValue() As String
    Property LTTestExecutionMinuteLabel() As String
    Property LTTestExecutionMinuteValue() As String
    Property LTTestExecutionSecondsLabel() As String
    Property LTTestExecutionSecondsValue() As String
    Property LTIndefiniteLabel() As String
    ''' <summary>
    ''' Indefinite state is a plain Boolean, and enabling the duration inputs is the separate
    ''' LTTestExecutionEnable call; nothing in this contract ties the two together.
    ''' </summary>
    Property LTIndefiniteChecked() As Boolean
    Property LTSliderValue() As String

    Sub LTTestExecutionEnable(ByVal enabled As Boolean)

    '------------------ Lung Test - Device Setting -----------------------
    Property LTDeviceSettingLabel() As String
    Property LTVT305PressureSettingLabel() As String
    Property LTPressurePortLabel() As String
    Property LTSystemCompliantLabel() As String
    Property LTSystemCompliantUnitLabel() As String
    ''' <summary>
    ''' LTSystemCompliantValue is a Double whose range, step and precision are set through the
    ''' Minimum, Maximum, Increment and DecimalPlaces members below, so the presenter decides them
    ''' rather than the form.
    ''' </summary>
    Property LTSystemCompliantValue() As Double
    Property LTSystemCompliantMinimum() As Double
    Property LTSystemCompliantMaximum() As Double
    Property LTSystemCompliantIncrement() As Double
    Property LTSystemCompliantDecimalPlaces() As Integer

    ''' <summary>
    ''' Each port list arrives as an untyped Object plus an enabled flag, while the chosen entry is
    ''' set separately by an Integer; the VT305 pair below follows the same split.
    ''' </summary>
    Sub LoadLTPressurePortItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetLTPressurePortSelected(ByVal selectedValue As Integer)
    Property VT305LTPressurePortLabel() As String
    Sub LoadVT305LTPressurePortItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetVT305LTPressurePortSelected(ByVal selectedValue As Integer)

    '---------------------------- Lung Test - Graph Setting -----------------------------------------

    '-------------------- Lung Test - Graph - Trend Graph Setting --------------------------

    Property LTGraphSettingVisible() As Boolean
    Property LTGraphSettingLabel() As String
    Property LTAutomaticSnapshotLabel() As String
    Property LTAutomaticSnapshotChecked() As Boolean
    Sub LoadLTSnapshotApplyTo(ByVal listItem As Object)
    ''' <summary>
    ''' The snapshot target list is loaded without an enabled flag, and its choice is read and
    ''' written by position rather than by value.
    ''' </summary>
    Property LTSnapshotApplyToSelectedIndex() As Integer

    Property LTTrendGraphSettingLabel() As String
    Property LTTrendGraphLabel() As String
    Property LTTrendGraphChecked() As Boolean

    ''' <summary>
    ''' Sampling period has both an LTSamplingPeriodEnable property and an LTSamplingPeriodEnabled
    ''' method taking a flag, alongside minute and second strings; the trend period below has the
    ''' same shape with hours added.
    ''' </summary>
    Property LTSamplingPeriodChecked() As Boolean
    Property LTSamplingPeriodLabel() As String
    Property LTSamplingPeriodEnable() As Boolean
    Property LTSamplingMinutesValue() As String
    Property LTSamplingMinutesLabel() As String
    Property LTSamplingSecondsValue() As String
    Property LTSamplingSecondsLabel() As String
    Sub LTSamplingPeriodEnabled(ByVal enabled As Boolean)

    Property LTTrendPeriodChecked() As Boolean
    Property LTTrendPeriodLabel() As String
    Property LTTrendPeriodEnable() As Boolean
    Property LTTrendHoursValue() As String
    Property LTTrendHoursLabel() As String
    Property LTTrendMinutesValue() As String
    Property LTTrendMinutesLabel() As String
    Property LTTrendSecondsValue() As String
    Property LTTrendSecondsLabel() As String
    Sub LTTrendPeriodEnabled(ByVal enabled As Boolean)

    '---------------------------- Lung Test - Parameter Setting -----------------------------------------
    Property LTParameterSettingVisible() As Boolean
    Property LTParameterSettingLabel() As String
    ''' <summary>
    ''' Grid rows arrive as a BindingSource and columns as an untyped Object through separate
    ''' loaders, while LTDataGrid hands out the DataGridView itself for direct access.
    ''' </summary>
    Sub LoadLTDataGridItem(ByVal listItem As BindingSource)
    Sub LoadLTDataGridColum(ByVal listItem As Object)
    ReadOnly Property LTDataGrid() As DataGridView
    Property LTLimitsApplyLabel() As String
    Sub LoadLTLimitsApplyTo(ByVal listItem As Object)
    Property LTLimitsApplyToSelectedIndex() As Integer

    '---------------------------------------- Flow Benchmark Test Setting -----------------------
    Property FBTestSettingVisible() As Boolean
    ''' <summary>
    ''' The FB duration members mirror the LT ones, except that the hours, minutes and seconds
    ''' values drop the Value suffix.
    ''' </summary>
    Property FBTestSettingLabel() As String
    Property FBExecutionTimeLabel() As String
    Property FBTestDurationLabel() As String
    Property FBTestExecutionHoursLabel() As String
    Property FBTestExecutionHours() As String
    Property FBTestExecutionMinuteLabel() As String
    Property FBTestExecutionMinute() As String
    Property FBTestExecutionSecondsLabel() As String
    Property FBTestExecutionSeconds() As String
    Property FBIndefiniteLabel() As String
    Property FBIndefiniteChecked() As Boolean
    Property FBSliderValue() As String
    Sub FBTestExecutionEnable(ByVal enabled As Boolean)
    '------------------ Flow Benchmark Test - Device Setting -----------------------
    Property FBDeviceSettingLabel() As String
    Property FBPressurePortLabel() As String
    Sub LoadFBPressurePortItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetFBPressurePortSelected(ByVal selectedValue As Integer)
    Property FBVT305FBPressurePortLabel() As String
    Sub LoadVT305FBPressurePortItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetVT305FBPressurePortSelected(ByVal selectedValue As Integer)

    '-----------Port-------------
    Property FBFlowPortLabel() As String
    Sub LoadFBFlowPortItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetFBFlowPortSelected(ByVal selectedValue As Integer)
    ''' <summary>
    ''' The current flow port is read as an Object here but written as an Integer through
    ''' SetFBFlowPortSelected.
    ''' </summary>
    Property FBFlowPortSelected() As Object

    Property FBVT305FlowPortLabel() As String
    ''' <summary>
    ''' The VT305 flow port, zero mode and tidal volume loaders take their items as a String instead
    ''' of an Object.
    ''' </summary>
    Sub LoadFBVT305FlowPortItem(ByVal listItem As String, ByVal enabled As Boolean)
    Sub SetFBVT305FlowPortSelected(ByVal selectedValue As Integer)
    '-----------------------------

    '------------------ Flow Benchmark Test - Device - Breath Detection Mode ----------------------
    Property FBPlusGroupLabel() As String
    ''' <summary>
    ''' Device settings are split into Plus, Mobile and 305 groups, each with its own caption and
    ''' list loaders; only Plus has a breath detection mode list and a tidal enable property.
    ''' </summary>
    Property FBMobileGroupLabel() As String
    Property FB305GroupLabel() As String
    Property FBPlusBreathDetectionModeLabel() As String
    Property FBPlusBreathDetectionModeSelected() As Object
    Sub LoadFBPlusBreathDetectionModeItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetFBPlusBreathDetectionModeSelected(ByVal selectedValue As Integer)
    Property FBPlusZeroModeLabel() As String
    Sub LoadFBPlusZeroModeItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetFBPlusZeroModeSelected(ByVal selectedValue As Integer)

    Property FBVT305ZeroModeLabel() As String
    Sub LoadFBVT305ZeroModeItem(ByVal listItem As String, ByVal enabled As Boolean)
    Sub SetFBVT305ZeroModeSelected(ByVal selectedValue As Integer)


    Property FBMobileZeroModeLabel() As String
    Sub LoadFBMobileZeroModeItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetFBMobileZeroModeSelected(ByVal selectedValue As Integer)

    Property FBPlusTidalVolumeLabel() As String
    Sub LoadFBPlusTidalVolumeItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetFBPlusTidalVolumeSelected(ByVal selectedValue As Integer)
    Property FBPlusTidalEnable() As Boolean

    Property FBMobileTidalVolumeLabel() As String
    Sub LoadFBMobileTidalVolumeItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetFBMobileTidalVolumeSelected(ByVal selectedValue As Integer)


    Property FBVT305TidalVolumeLabel() As String
    Sub LoadFBVT305TidalVolumeItem(ByVal listItem As String, ByVal enabled As Boolean)
    Sub SetFBVT305TidalVolumeSelected(ByVal selectedValue As Integer)
    Property FBBreathDetectThresholdLabel() As String
    Property FBBreathDetectThresholdUnitName() As String
    ''' <summary>
    ''' The breath detect threshold follows the numeric range pattern, with maximum, minimum,
    ''' decimal and increment members all typed as Double.
    ''' </summary>
    Property FBBreathDetectThresholdValue() As Double
    Property FBBreathDetectThresholdMaximumValue() As Double
    Property FBBreathDetectThresholdMinimumValue() As Double
    Property FBBreathDetectThresholdDecimalValue() As Double
    Property FBBreathDetectThresholdIncrement() As Double

    '-----------------------------------Flow Benchmark Test - Parameter Setting---------------------------------
    Property FBParameterSettingVisible() As Boolean
    Property FBParameterSettingLabel() As String
    Property FBPredefinedSettingLabel() As String
    Sub LoadFBPredefinedSetting(ByVal listItem As Object)
    Property FBPredefinedSettingSelectedIndex() As Integer
    Property FBParameterViewLabel() As String
    Sub LoadFBParameterView(ByVal listItem As Object)
    ''' <summary>
    ''' DeleteFBParameterView takes a list position and an enabled flag rather than an item value.
    ''' </summary>
    Sub DeleteFBParameterView(ByVal index As Integer, ByVal enabled As Boolean)
    Property FBParameterViewSelectedIndex() As Integer
    Sub LoadFBDataGridItem(ByVal listItem As BindingSource)
    Sub LoadFBDataGridColum(ByVal listItem As Object)
    ReadOnly Property FBDataGrid() As DataGridView
    Property FBLimitsApplyLabel() As String
    Sub LoadFBLimitsApplyTo(ByVal listItem As Object)
    Property FBLimitsApplyToSelectedIndex() As Integer
    ''' <summary>
    ''' A second, standard-parameter grid is filled the same way as the parameter grid: a
    ''' BindingSource for rows and an Object for columns.
    ''' </summary>
    Sub LoadFBStandardParameterUnit(ByVal listItem As BindingSource)
    Sub LoadFBStandardDataGridColumn(ByVal listItem As Object)
    ReadOnly Property FBStandardDataGrid() As DataGridView
    ''' <summary>
    ''' The last settings travel as a String array in both directions; the contract fixes neither
    ''' its length nor its order.
    ''' </summary>
    Sub SetFBLastSettingValue(ByVal value() As String)
    Function GetFBLastSettingValue() As String()

    '------------------------------- Benchmark Test - Graph Setting -----------------------
    Property FBGraphSettingVisible() As Boolean
    Property FBGraphSettingLabel() As String
    Property FBStackedVolumeLabel() As String
    Property FBBreathToStackCheck() As Boolean
    ''' <summary>
    ''' The breath-to-stack count is an Integer bounded by its own maximum and minimum members, with
    ''' its check and enable flags held separately.
    ''' </summary>
    Property FBBreathToStackValue() As Integer
    Property FBBreathToStackEnable() As Boolean
    Property FBBreathToStackLabel() As String
    Property FBBreathToStackMaximumValue() As Integer
    Property FBBreathToStackMinimumValue() As Integer
    Property FBStackCalculatedLabel() As String
    ''' <summary>
    ''' The stack calculated state is written as a String here but read back as a Boolean through
    ''' the read-only property below.
    ''' </summary>
    Sub SetFBStackCalculatedEnable(ByVal selectedValue As String)
    ReadOnly Property GetFBStackCalculatedEnable() As Boolean
    Sub LoadFBStackVolumeItem(ByVal listItem As Object, ByVal enabled As Boolean)
    Sub SetFBStackVolumeSelected(ByVal selectedValue As Integer)

    '--------------------------------- Flow Benchmark Test - Graph Setting - Trend Graph Setting -----------------
    Property FBAutomaticSnapshotLabel() As String
    Property FBAutomaticSnapshotChecked() As Boolean
    Sub LoadFBSnapshotApplyTo(ByVal listItem As Object)
    Property FBSnapshotApplyToSelectedIndex() As Integer

    Property FBTrendGraphSettingLabel() As String
    Property FBTrendGraphLabel() As String
    Property FBTrendGraphChecked() As Boolean

    Property FBSamplingPeriodChecked() As Boolean
    Property FBSamplingPeriodLabel() As String
    Property FBSamplingPeriodEnable() As Boolean
    Property FBSamplingMinutesValue() As String
    Property FBSamplingMinutesLabel() As String
    Property FBSamplingSecondsValue() As String
    Property FBSamplingSecondsLabel() As String
    Sub FBSamplingPeriodEnabled(ByVal enabled As Boolean)

    Property FBTrendPeriodChecked() As Boolean
    Property FBTrendPeriodLabel() As String
    Property FBTrendPeriodEnable() As Boolean
    Property FBTrendHoursValue() As String
    Property FBTrendHoursLabel() As String
    Property FBTrendMinutesValue() As String
    Property FBTrendMinutesLabel() As String
    Property FBTrendSecondsValue() As String
    Property FBTrendSecondsLabel() As String
    Sub FBTrendPeriodEnabled(ByVal enabled As Boolean)

    Property FBBreathChecked() As Boolean
    Property FBBreathLabel() As String
    Property FBBreathEnable() As Boolean
    ''' <summary>
    ''' The breath value is a String while its bounds are Integers, so the caller converts between
    ''' them.
    ''' </summary>
    Property FBBreathValue() As String
    Property FBBreathMaximumValue() As Integer
    Property FBBreathMinimumValue() As Integer
    Sub FBBreathEnabled(ByVal enabled As Boolean)

    '---------------------------- Test Guide Setting -----------------------------------------
    Property TestGuideVisible() As Boolean
    Property TestGuideLabel() As String
    Property SkipButtonChecked() As Boolean
    Property NAButtonChecked() As Boolean
    Property AutoAdvanceButtonChecked() As Boolean
    Property SkipButtonLabel() As String
    Property NAButtonLabel() As String
    ''' <summary>
    ''' The auto-advance caption is set through a method, unlike the skip and NA captions, which are
    ''' properties.
    ''' </summary>
    Sub SetAutoAdvanceLabel(ByVal labelText As String)
    ''' <summary>
    ''' The guide list is loaded as an untyped Object and described by ListSelectedIndex and
    ''' ListItemCount; TestId is a Long.
    ''' </summary>
    Sub LoadListItem(ByVal listItem As Object)
    Property ListSelectedIndex() As Integer
    Property TestId() As Long
    Property ListItemCount() As Integer
    Property HelpText() As String

    Property GasSettingVisible() As Boolean
    Property GasSettingLabel() As String
    ''' <summary>
    ''' LoadControl receives the whole preference object rather than individual values.
    ''' </summary>
    Sub LoadControl(ByVal preferenceObject As PlugInDTO.IPreference)

    Property LoadingFromFile() As Boolean

    ''' <summary>
    ''' Background is settable, so the presenter and the form can share one BackgroundWorker.
    ''' </summary>
    Property Background() As System.ComponentModel.BackgroundWorker


End Interface
