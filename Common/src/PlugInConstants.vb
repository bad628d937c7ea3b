Option Explicit On
Imports System.Globalization
Imports System.Runtime.InteropServices

''' <summary>
''' Shared constants and process-wide Shared state for the plug-in, plus one language set per
''' instance that is read from the registry when the instance is built. Public Const values are
''' copied into every assembly that uses them when that assembly is compiled, so a changed value
''' here reaches another assembly only after that assembly is rebuilt. Constants may refer to
''' constants declared further down, as PlugInPath does with PlugInId, because declaration order
''' does not matter for them. The Shared fields are not constants: there is one copy per application
''' domain, shared by every instance and every caller.
''' </summary>
Public Class PlugInConstants

    ''' <summary>
    ''' Created in the constructor before the registry is read, and replaced only through the
    ''' LanguageSet setter. If the constructor fails with a GasFlowAnalyzerException after this
    ''' assignment, that exception is only logged, and this field then holds a language set on which
    ''' Initialize never ran.
    ''' </summary>
    Private _objAnsurLng As AnsurLng.CLanguageSet
    ''' <summary>
    ''' Written only through VTApplicationPath and never set in this class, so it is Nothing until a
    ''' caller assigns it.
    ''' </summary>
    Private _fileName As String
    ''' <summary>
    ''' Shared, so every instance and caller sees one value. It starts at 0 until something assigns
    ''' it.
    ''' </summary>
    Public Shared BreathRate As Integer
    ''' <summary>
    ''' Shared flag that starts as False. Any caller that changes it changes it for the whole
    ''' plug-in, because this class keeps no copy per instance.
    ''' </summary>
    Public Shared IsResultSnapshot As Boolean
    ''' <summary>
    ''' Shared flag that starts as False. It is set separately from IsResultSnapshot and
    ''' IsResultTrend, and nothing in this class keeps the three flags consistent with one another.
    ''' </summary>
    Public Shared IsResultRecordOption As Boolean
    ''' <summary>
    ''' Shared flag that starts as False. Like the two flags above it, it is not reset by this class
    ''' between tests.
    ''' </summary>
    Public Shared IsResultTrend As Boolean

#Region "Constants for Ansur"
    '''' <summary>
    '''' Constant for this application's ID.
    '''' </summary>
    Public Const ApplicationId As String = "VTGasFlowAnalyzer"

    '''' <summary>
    '''' Constant for License.
    '''' </summary>
    Public Const License As String = "License"

    '''' <summary>
    '''' Constant for Application Root.
    '''' </summary>
    Public Const ApplicationRoot As String = "Software\Selmetra\ansur"

    'Path for Language
    '''' <summary>
    '''' Constant for Language Path.
    '''' </summary>
    Public Const LanguagePath As String = ApplicationRoot & "\Executive\Language"

    'Key for Language
    '''' <summary>
    '''' Constant for Language Key.
    '''' </summary>
    Public Const LanguageKey As String = "GUI"

    'Key for PlugIn path
    '''' <summary>
    '''' Constant for Plug-In Path.
    '''' </summary>
    Public Const PlugInPath As String = ApplicationRoot & "\" & PlugInId

    'Encrypting Value
    '''' <summary>
    '''' Constant for EncryptValue.
    '''' </summary>
    Public Const EncryptValue As Integer = 6

    'Id  For PlugIn
    '''' <summary>
    '''' Constant for Plug-In ID.
    '''' </summary>
    Public Const PlugInId As String = "VTPlus"

    'Name of  the  plugin
    '''' <summary>
    '''' Constant for Plug-In Name.
    '''' </summary>
    Public Const PlugInName As String = "20000::VT Gas Flow Analyzer"

    'id for Full Breadth Parameter Test
    '''' <summary>
    '''' Constant for FullBreadthParameterTestId.
    '''' </summary>
    Public Const FullBreadthParameterTestId As Integer = 1000

    'id For Leak test
    '''' <summary>
    '''' Constant for LeakTestId.
    '''' </summary>
    Public Const LeakTestId As Integer = 2000

    'id For continuos flow test
    '''' <summary>
    '''' Constant for ContinuosFlowTestId.
    '''' </summary>
    Public Const ContinuosFlowTestId As Integer = 3000

    ' The three test ids under the other names the presenters read.
    Public Const FullBreath As Integer = FullBreadthParameterTestId
    Public Const LeakTest As Integer = LeakTestId
    Public Const ContinuousFlow As Integer = ContinuosFlowTestId

    Public Enum TestId
        FullBreath = FullBreadthParameterTestId
        LeakTest = LeakTestId
        ContinuousFlows = ContinuosFlowTestId
    End Enum
#End Region

#Region " Constants for Masterxml "

    ''' <summary>
    ''' Master XML File
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ConfigFileName As String = "VTPlus.mpc"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LogFileName As String = "VTPlus.log"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FileSize As Integer = 1000

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BackUpSize As Integer = 20

#End Region

#Region " Constants for MREP "
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MREP_RTF_FAILX_MARK As String = "{{\fonttbl{\f0\fcharset2 Wingdings}}\f0\fs18 û}"

#End Region


#Region "Constants For MRB "
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PassValue As String = "Pass"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FailValue As String = "Fail"


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FullBreadthParameterTestDescription As String = "Full Breath Test"
#End Region

#Region "CommunicationsObject.xml"
    ''Constant for Frequency time
    Public Const ResultInterval As Long = 5
#End Region

#Region " Constants are used for XML Schema validation. "
    ''' <summary>
    ''' Constant for the plug-in folder
    ''' </summary>
    Public Const ApplicationPath As String = "PlugIns\VTPlus\"
#End Region

#Region " Default Assignments "

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultEventFunction As String = "InvalidXmlHandler()"


#End Region

#Region " For Control Names "

    ''' <summary>
    ''' Constant for Correction Mode element check
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CorrectionMode As String = "CorrectionMode"


    ''' <summary>
    ''' Constant for HelpTextControl element check
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HelpTextControl As String = "HelpText"


    ''' <summary>
    ''' Constant for LimitTextControl element check
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LimitTextControl As String = "LimitControl"


    ''' <summary>
    ''' Constant for RelativeHumidity element check
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RelativeHumidity As String = "RelativeHumidity"

    ''' <summary>
    ''' Constant for BreathDetectMode in Preference Control.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BreathDetectMode As String = "BreathDetectMode"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutomaticZeroMode As String = "AutomaticZeroMode"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SerialMode As String = "SerialMode"

    ''' <summary>
    ''' Constant for SerialNumber in Preference Control
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SerialNumbr As String = "SerialNumber"

    'Version Command in Preference Control
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Version As String = "Version"
    'Status Message in Preference Control
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Status As String = "Status"
    'ping in Preference Control
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PING As String = "PING"
#End Region

#Region "Images"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FullBreathImageSize16 As String = "TE_FB1"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LeakTestImageSize16 As String = "TE_LT1"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ContinuosFlowTestImageSize16 As String = "TE_CF1"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultImageSize16 As String = "Device_16"

    '   Constant for the Full Breath Image
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FullBreathImageSize32 As String = "TE_FB2"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LeakTestImageSize32 As String = "TE_LT2"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ContinuosFlowTestImageSize32 As String = "TE_CF2"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultImageSize32 As String = "Device_32"

#End Region

#Region "StackLimits"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HighPress As String = "15;16"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LowPress As String = "13;14"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AirwayPress As String = "11;12"
#End Region 'PlugIn Constants

#Region "Gas Calculator"
    'Constant Used For Launching GasCalculator
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasCalculatorDisplayName As String = "20192 :: Gas Calculator"

#End Region

#Region "Constants for XML file"
    ''' <summary>
    ''' Constant for MasterXmlFile Name.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const MasterXmlFileName As String = "GasFlowAnalyzerMaster.xml"

    ''' <summary>
    ''' Constant for XmlSchema File Name.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const MasterXsdFileName As String = "GasFlowAnalyzerMaster.xsd"

    ''' <summary>
    ''' Constant for the assembly name.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const AssemblyName As String = "Common"
    ''' <summary>
    ''' Constant for XML Tag in Master XML.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const XmlTag As String = "<?xml version='1.0' encoding='utf-8' ?> "

    ''' <summary>
    ''' Constant for XML Tag in Master XML.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const XmlAdditionalTag As String = "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"""

    ''' <summary>
    ''' Constant for the Node name for Leak Test.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const LeakNodeName As String = "/DeviceCommunication/Devices/Device/TestElements/LeakTest"

    ''' <summary>
    ''' Constant for the node name for the full breath test.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const FullBreathNodeName As String = "/DeviceCommunication/Devices/Device/TestElements/FullBreathParameterTest"

    ''' <summary>
    ''' Constant for the node name for the continuous flow test.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const ContinuousFlowNodeName As String = "/DeviceCommunication/Devices/Device/TestElements/ContinuousFlowTest"

    ''' <summary>
    ''' Constant for the node name for the log configuration.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const LogConfigurationNodeName As String = "/DeviceCommunication/logInfo"

    ''' <summary>
    ''' Constant for the delim character.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const Delimiter As String = ";"

    ''' <summary>
    ''' Constant for the delim character.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const DelimiterMinimumAndMaximum As String = ":"

    ''' <summary>
    ''' Constant for the delim character.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const SlashDelimiter As String = "/"

    ''' <summary>
    ''' Constant for the delim character.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const BackSlashDelimiter As String = "\"

    ''' <summary>
    ''' Constant for the name of the parameter column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const ParameterColumnName As String = "ParamID"


    ''' <summary>
    ''' Constant for the name of the parameter column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const MapParameterColumnName As String = "MapParamID"

    ''' <summary>
    ''' Constant for the name of the checked column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const CheckedColumnName As String = "Checked"

    ''' <summary>
    ''' Constant for the name of the displayname column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const DisplayColumnName As String = "DisplayName"

    ''' <summary>
    ''' Constant for the name of the setvalue column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const SetValueColumnName As String = "Settings"

    ''' <summary>
    ''' Constant for the name of the byte value column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const ByteValueColumnName As String = "ByteValue"

    ''' <summary>
    ''' Constant for the name of the modifed settings column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const ModifedSettingsColumnName As String = "ModifedSettings"

    ''' <summary>
    ''' Constant for the stacked volume key.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const StackedVolumeKey As String = "SV"

    ''' <summary>
    ''' Constant for the name of the key column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const KeyColumnName As String = "KeyName"

    ''' <summary>
    ''' Constant for the name of the unitid column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const UnitIdColumnName As String = "UnitID"

    ''' <summary>
    ''' Constant for the name of the unitselection column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const UnitSelectionColumnName As String = "Unit"

    ''' <summary>
    ''' Constant for the name of the unitselected column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const UnitSelectedColumnName As String = "UnitSelected"

    ''' <summary>
    ''' Constant for the name of the unitselectedid column.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const UnitSelectedIdColumnName As String = "UnitSelectedID"

    'Default Value for the settings Column in Standard Settings
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SettingsDefaultValue As String = "20211::None"

    'Default String for the settings Column in Standard Settings
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SettingsDefaultString As String = "None"

    ''' <summary>
    ''' Constant for the Value Name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ValueName As String = "Value"

    ''' <summary>
    ''' Constant for the Key Name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KeyName As String = "Key"

    ''' <summary>
    ''' Constant for leak rate position.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LeakRatePosition As String = "1"

    ''' <summary>
    ''' Constant for default id.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultID As Integer = 100

#End Region

#Region "DeviceSettings"

    'Breath_Link
    Public Const StackedVolumeTestName As String = "20519::Stacked Volume Test"

    ''' <summary>
    ''' Constant for the DeviceSetting.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Const DeviceSetting As String = "/DeviceCommunication/Devices/Device/DeviceSettings"

#End Region

#Region "Waveform"
    ''' <summary>
    ''' Constant for the Graph Values .
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Const GraphValues As String = "/DeviceCommunication/Devices/Device/GraphValues"
#End Region

#Region "Limits Control Constants"
    ''' <summary>
    ''' Constant for the compliance delimiter.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const ComplianceDelimiter As String = "/"

    ''' <summary>
    ''' Constant for the included column name.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const IncludedColumnName As String = "20603::Included"

    ''' <summary>
    ''' Constant for the parameter column name.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const ParameterDisplayColumnName As String = "20604::Parameter"


    ''' <summary>
    ''' Constant for the settings column name.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const SettingsColumnName As String = "20605::Settings"

    ''' <summary>
    ''' Constant for the unit column name.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const UnitColumnName As String = "20920 :: Unit"

    ''' <summary>
    ''' Constant for the waveform column name.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const WaveformDisplayColumnName As String = "20606::Waveform"
#End Region

#Region "Preference Constants"
    ''' <summary>
    ''' Constant for the Node Name for Preference.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const PreferenceNodeName As String = "/DeviceCommunication/Devices/Device/Preference"

    ''' <summary>
    ''' Constant for the Node Name for UnitSettings Preference.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const PreferenceUnitSettingNodeName As String = "/DeviceCommunication/Devices/Device/Preference/UnitSettings"

    ''' <summary>
    ''' Constant for the Node Name for VentilatorTestSetting Preference.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const PreferenceVentilatorTestSettingsNodeName As String = "/DeviceCommunication/Devices/Device/Preference/VentilatorTestSettings"

    ''' <summary>
    ''' Constant for the Node Name for GasSetting Preference.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const PreferenceGasSettingsNodeName As String = "/DeviceCommunication/Devices/Device/Preference/GasSettings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PreferenceAdvanceGasSettingsNodeName As String = "/DeviceCommunication/Devices/Device/Preference/AdvanceGasSettings"

    ''' <summary>
    ''' Constant for the Node Name for GasSetting Preference.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const PreferenceGasCalculatorNodeName As String = "/DeviceCommunication/Devices/Device/Preference/GasCalculator"

    ''' <summary>
    ''' Constant for the Node Name for the Gas Calculator Display Name in GasSetting Preference.
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const PreferenceGasCalculatorDisplayNodeName As String = "/DeviceCommunication/Devices/Device/Preference/GasCalculatorName"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BaudRate As String = "38400"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BaudRate1 As String = "2400"

    ''' <summary>
    ''' Constant for flow unit id.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FlowUnitId As String = "U1"

    ''' <summary>
    ''' Constant for volume unit id.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VolumeUnitId As String = "U2"

    ''' <summary>
    ''' Constant for airway pressure unit id.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AirwayPressureUnitId As String = "U3"

    ''' <summary>
    ''' Constant for barometric pressure unit id.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BarometricPressureUnitId As String = "U6"

    ''' <summary>
    ''' Constant for IERatio unit id.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IERatioUnitId As String = "U8"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NewLineCharacter As String = "\n "

#End Region

#Region "Additional Constants"
    ''' <summary>
    ''' Constant for the default column width.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultColumnWidth As Integer = 60

    ''' <summary>
    ''' Constant for the slider resolution
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SliderResolution As Long = 1

    ''' <summary>
    ''' Constant for the minutes per hour
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MinutesPerHour As Long = 60

    ''' <summary>
    ''' Constant for the indefinite test duration
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IndefiniteTestDuration As Long = 0
#End Region

#Region "Constant for Graph Settings and Value "
    ''' <summary>
    ''' Constant for channelmaximum name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ChannelMaximumName As String = "max"

    ''' <summary>
    ''' Constant for channelminimum name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ChannelMinimumName As String = "min"

    ''' <summary>
    ''' Constant for channelaverage name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ChannelAverageName As String = "Average"

    ''' <summary>
    ''' Constant for channelprevious name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ChannelPreviousName As String = "Previous Data"

    'Constant used for the Tables
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ChannelAvgIndex As Integer = 3

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ChannelMinimumIndex As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ChannelMaximumIndex As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ChannelPreviousIndex As Integer = 0

    'COLORS'
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PreviousColor As Integer = 7437693

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformColor As Integer = 16777215

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SnapshotColor As Integer = 16777215

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DetectLevelColor As Integer = 16776960

    'Channel Colors
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendMinimumColor As Integer = 16711680

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendMaximumColor As Integer = 192

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LimitsColor As Integer = 65280

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendAvgColor As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CursorColor As Integer = 16776960

    ' Constant Used for waveforms and Decimals

    'Annotation Texts

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AnnotateCursor As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AnnotateLimits As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AnnotateLimitsHigh As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AnnotateLimitsLow As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AnnotateDetectLevel As Integer = 1

    'LEGENDS INDEX

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LegendDetectLevel As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LegendMaximum As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LegendMinimum As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LegendLimit As Integer = 3

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LegendAvg As Integer = 4

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RecordOptionLabel As String = "20701::Record Option"


#End Region

#Region "Constants for Buttons for Menugrid"
    'Record Text

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RecordingStartedString As String = "20302::Recording Started"

    'Snapshot

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SnapShotMaximumCount As Integer = 50

#End Region

#Region "Waveform Scale Constants"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformDefaultScale As Integer = 30

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformMaximumScale As Integer = 60

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformMinimumScale As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformMinimumSpanScale As Integer = 5

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformMinimumSpanScale2 As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformMinimumSpanScale4 As Integer = 4

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformMinimumSpanScale3 As Integer = 3

    'Updated Start Points for the Graph 
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutoScaleYFactorMaximum As Single = 1.1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutoScaleYFactorMinimum As Single = 0.9

#End Region

#Region "Waveform , trend"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqWaveform01sec As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqWaveform01secAfter As Integer = 50

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend05Hrs As Integer = 18000

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend02Hrs As Integer = 7200

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend01Hrs As Integer = 3600

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend30Minute As Integer = 1800

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend20Minute As Integer = 1200


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend10Minute As Integer = 600

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend05Minute As Integer = 300

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend02Minute As Integer = 120

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend01Minute As Integer = 60

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend30Sec As Integer = 30

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend20Sec As Integer = 20

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const labelFreqTrend10Sec As Integer = 10

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FrequencyWaveform01Sec As Integer = 50

    ' Only for Waveform
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FrameRateMaximum As Integer = 30


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FrameRateMinimum As Integer = 1

#End Region

#Region "Error Messages "

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InitializeError As String = "Exception when initializing the class."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SyncError As String = "Exception when synchronizing the graph settings."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RefreshError As String = "Exception when refreshing the class."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SettingFocusError As String = "Exception when Setting the focus to the user control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DockError As String = "Exception when docking the user control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HideError As String = "Exception when hiding the user control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MoveError As String = "Exception when calling move function in the user control."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ShowError As String = "Exception when calling Show function in the user control."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UndockingError As String = "Exception when undocking the user control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UnloadError As String = "Exception when unloading the user control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CreatingInstanceError As String = "Exception when creating new instance of the class."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SendChangeEventError As String = "Exception when Sending the change event to Ansur."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ExecutingEventError As String = "Exception when executing event."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ControlPropertyError As String = "Exception when changing the property of the control."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadingControlError As String = "Exception when loading the control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NullObjectError As String = "Exception when object storing is nothing."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CloneError As String = "Exception when object is cloned."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CreateDialogError As String = "Exception when creating the dialog."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StandardError As String = "Exception when defining or refreshing standards for the Plug-In."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FindingFailedError As String = "Exception when finding the failed standards in the Plug-In."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidXmlTag As String = "Invalid XML tag present."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PrintError As String = "Exception when printing the Test Result."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UpdateStatusError As String = "Exception when updating the status of the Test Result data."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SaveError As String = "Exception when saving the values."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LimitError As String = "Exception when adding limit to the object."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CreatingTestLimitError As String = "Exception when creating test limit."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PipelineError As String = "Exception while creating pipeline."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ReportScaleBoundaryError As String = "Exception while storing the scale boundaries."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ParseLimitsError As String = "Exception when parsing limits and displaying in the user control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadingError As String = "Exception when loading the user control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefiningLimits As String = "Exception when defining the limits."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ShowingLimits As String = "Exception when showing the limits."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CloningError As String = "Exception during cloning the test element."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadingPlugInError As String = "Exception during loading the Plug-In."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadingImagesError As String = "Exception during loading the icons of the Plug-In."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LicenseCanceledError As String = "User cancelled the license, do not display the plug-In."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EncryptLicenseError As String = "Exception when encrypting the license key."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DecryptLicenseError As String = "Exception when decrypting the license key."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ValidatingLicenseError As String = "Exception when validating the license key."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadingXmlError As String = "Exception when loading XML file."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadingLanguageError As String = "Exception when loading Language file."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ReadingXmlError As String = "Exception when reading the MPC File."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ParsingXmlError As String = "Exception when parsing the MPC file content."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ReadingInfoError As String = "Exception when reading the MPC file content."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SavingError As String = "Exception when saving the template."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidXmlFile As String = "Invalid XML file entered."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SchemaValidationError As String = "Schema validation failed due to: "

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WriteXmlError As String = "Failed to write to XML file: "

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SchemaError As String = "XML Schema validation: XML File is altered and not matching with the actual schema. See log file for more details."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LogException As String = "Exception when writing to log file."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UnHandledError As String = "Unknown error occured."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidTestError As String = "Invalid test error."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CommentUpdatingError As String = "Error when updating the comments."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StopTestError As String = "Exception when stopping the test."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FullScreenRecordOptionError As String = "Exception when loading Recordoption ."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MeasurementError As String = "Exception when getting the measurement values."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ServiceRecordError As String = "Exception when getting the service record Data."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SnapshotError As String = "Exception while creating snapshot."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AppendWaveformError As String = "Exception while appending waveform values."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CopyWaveformrror As String = "Exception while copying waveforms."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendError As String = "Exception while creating Trend."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IntilizeWaveform As String = "Exception while initilizing waveform."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IntilizeRecordOption As String = "Exception while initilizing waveform after Recording."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RecordOptionError As String = "Exception while recording waveform."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ResultStatusSettingError As String = "Exception when setting the result status."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CreatingXmlError As String = "Exception when creating measurement XML Tag."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KeyPressError As String = "Exception in keypress event."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DynamicWaveFormError As String = "Exception while drawing waveform."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CloseFormError As String = "Exception while closing form ."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidRegistryEntry As String = " Invalid registry entry."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidXMLFilePath As String = "20601::XML File does not exist in the path specified in registry."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidMPCFilePath As String = "20602::MPC File does not exist in the path specified in registry."
    ''' <summary>
    ''' Plain log text with no numeric id in front, like the other error messages in this region. It
    ''' is written as it stands rather than looked up by id.
    ''' </summary>
    Public Const ValidationError As String = "Exception while validation."

#End Region

#Region "Trend Constants"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyArrayIndex As Integer = 13

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyCurrent As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyMax As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyMin As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyAvg As Integer = 3

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyStacked As Integer = 4


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyHigh As Integer = 5

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyLow As Integer = 6

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyLeakRate As Integer = 7

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyVolumeLost As Integer = 8

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyXCounter As Integer = 9


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyDrawMinIndex As Integer = 11

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyDrawAvgIndex As Integer = 10

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyDrawMaxIndex As Integer = 12

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DyDrawCountIndex As Integer = 13


    ' Graph Setting Tags
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphSetting As String = "GraphSettings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphAutoScaleX As String = "AutoScaleX"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphXmin As String = "XMin"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphXmax As String = "XMax"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphAutoScaleY As String = "AutoScaleY"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphYmin As String = "YMin"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphYmax As String = "YMax"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphDetectLevel As String = "ShowDetectLevel"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphLimit As String = "ShowLimits"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphShowMax As String = "ShowMax"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphShowMin As String = "ShowMin"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphShowStack As String = "ShowStack"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphShowLeakRate As String = "ShowLeakRate"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphShowVolumeLost As String = "ShowVolumeLost"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RecordPrefix As String = "R"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SnapShotPrefix As String = "S"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendPrefix As String = "T"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphCursor As String = "ShowCursor"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphHorizontalCursorPoint1 As String = "HorizontalPoint1"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphHorizontalCursorPoint2 As String = "HorizontalPoint2"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphHorizontalDifference As String = "HorizontalDifference"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphVerticalCursorPoint1 As String = "VerticalPoint1"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphVerticalCursorPoint2 As String = "VerticalPoint2"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphVerticalDifference As String = "VerticalDifference"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphHorizontalCursorPercentPoint1 As String = "HorizontalPercentPoint1"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphHorizontalCursorPercentPoint2 As String = "HorizontalPercentPoint2"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphVerticalCursorPercentPoint1 As String = "VerticalPercentPoint1"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphVerticalCursorPercentPoint2 As String = "VerticalPercentPoint2"
#End Region

#Region "Communication Errors"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Communication_WithDevice As String = "20965::Exception while opening the port."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Communication_Data As String = "20971::Exception while sending or receiving data."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const INDEFINITE_TESTDURATION As Long = 0


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Connection_Error As String = "20966::Error while communicating to the device."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SnapShotSelect As String = "20967::Select a snapshot to delete."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Open_Port As String = "20968::Error while opening the port."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Test_Failed As String = "20969::Test execution failed."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Test_Completed As String = "20970::Test completed."
#End Region

#Region "CalculateGasValues"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Inspiratory_IDX As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Expiratory_IDX As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const N2_IDX As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const O2_IDX As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CO2_IDX As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const N2O_IDX As Integer = 3

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const He_IDX As Integer = 4

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom1_IDX As Integer = 5

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom2_IDX As Integer = 6

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom3_IDX As Integer = 7

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom4_IDX As Integer = 8

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom5_IDX As Integer = 9

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom6_IDX As Integer = 10

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom7_IDX As Integer = 11

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom8_IDX As Integer = 12

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom9_IDX As Integer = 13

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Custom10_IDX As Integer = 14

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WV_IDX As Integer = 15

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TempConstant As Double = 0.03041

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaterVaporConstant As Double = 5.931

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BarometricMmHg As Double = 760

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Divider As Double = 100

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TotalGasPercentage As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BalanceGasTotal As Double = 100.0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RoomAir_IDX As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasText_Save As String = "Save"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasText_Edit As String = "Edit"


#End Region

#Region "Graph Control"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Call_Back As String = "Change"

#End Region

#Region "CommonCode"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const None_IDX As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserDefined_IDX As Integer = 1

#End Region

#Region "GasSettings"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UnitSetting_IDX As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VentilatorSetting_IDX As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasSetting_IDX As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Advanced_Idx As Integer = 3

#End Region

#Region "Preference"
    ''' <summary>
    ''' First of six lines that form one paragraph, read in order 1 to 6. Their ids 20251 to 20256
    ''' are consecutive, and the header follows at 20257.
    ''' </summary>
    Public Const ZeroingModeMessage1 As String = "20251::When a zero occurs, valves inside the device open the sensors to ambient pressure"
    ''' <summary>
    ''' Continues the sentence started in ZeroingModeMessage1. It ends with a full stop, so the next
    ''' line starts a new sentence.
    ''' </summary>
    Public Const ZeroingModeMessage2 As String = "20252::and measure the zero value that shall be subtracted from future measurements."
    ''' <summary>
    ''' Standalone sentence within the paragraph.
    ''' </summary>
    Public Const ZeroingModeMessage3 As String = "20253::Note that no breath parameters shall be calculated for any breath in which a zero occurs."
    ''' <summary>
    ''' Ends mid-sentence at "during", and ZeroingModeMessage5 completes it. The two must stay
    ''' together and in this order.
    ''' </summary>
    Public Const ZeroingModeMessage4 As String = "20254::For this reason, it may be desirable to turn off automatic zeroing while during"
    ''' <summary>
    ''' Completes the sentence begun in ZeroingModeMessage4.
    ''' </summary>
    Public Const ZeroingModeMessage5 As String = "20255::a critical test."
    ''' <summary>
    ''' Last line of the paragraph.
    ''' </summary>
    Public Const ZeroingModeMessage6 As String = "20256::Note that the unused Flow port must have nothing attached on while the zeroing occurs."
    ''' <summary>
    ''' Title for the six lines above. Its id, 20257, comes right after theirs.
    ''' </summary>
    Public Const ZeroingModeMessageHeader As String = "20257::Automatic Zeroing for VT Plus"

#End Region

#Region "GasCalculator"

    ''' <summary>
    ''' Labels for user gases 1 to 10 use ids 20230 to 20239, so user gas n has id 20229 + n. For
    ''' example, user gas 7 is 20236. Adding an eleventh label would need 20240, which this pattern
    ''' does not reserve.
    ''' </summary>
    Public Const UserGas1calcLabel As String = "20230::User Gas #1"
    ''' <summary>
    ''' Id 20231, which is 20229 + 2.
    ''' </summary>
    Public Const UserGas2calcLabel As String = "20231::User Gas #2"
    ''' <summary>
    ''' Id 20232, which is 20229 + 3.
    ''' </summary>
    Public Const UserGas3calcLabel As String = "20232::User Gas #3"
    ''' <summary>
    ''' Id 20233, which is 20229 + 4.
    ''' </summary>
    Public Const UserGas4calcLabel As String = "20233::User Gas #4"
    ''' <summary>
    ''' Id 20234, which is 20229 + 5.
    ''' </summary>
    Public Const UserGas5calcLabel As String = "20234::User Gas #5"
    ''' <summary>
    ''' Id 20235, which is 20229 + 6.
    ''' </summary>
    Public Const UserGas6calcLabel As String = "20235::User Gas #6"
    ''' <summary>
    ''' Id 20236, which is 20229 + 7.
    ''' </summary>
    Public Const UserGas7calcLabel As String = "20236::User Gas #7"
    ''' <summary>
    ''' Id 20237, which is 20229 + 8.
    ''' </summary>
    Public Const UserGas8calcLabel As String = "20237::User Gas #8"
    ''' <summary>
    ''' Id 20238, which is 20229 + 9.
    ''' </summary>
    Public Const UserGas9calcLabel As String = "20238::User Gas #9"
    ''' <summary>
    ''' Id 20239, the last in the run. The suffix here has two digits, so code that builds these
    ''' names from the gas number must allow for 10.
    ''' </summary>
    Public Const UserGas10calcLabel As String = "20239::User Gas #10"


    ''' <summary>
    ''' Screen label paired with expiratoryLabel. The ids 20152 and 20153 are adjacent.
    ''' </summary>
    Public Const inspiratoryLabel As String = "20152::Inspiratory"
    ''' <summary>
    ''' Id 20153, one after inspiratoryLabel.
    ''' </summary>
    Public Const expiratoryLabel As String = "20153::Expiratory"

    ''' <summary>
    ''' Screen label with its own id, separate from the BalanceGasTotal value used in calculations.
    ''' </summary>
    Public Const balanceGasLabel As String = "20194::Balance Gas"

    ''' <summary>
    ''' Id 20189. It sits next to molecularCalcLabel at 20190 and apart from the ViscosityTag XML
    ''' name.
    ''' </summary>
    Public Const viscosityCalcLabel As String = "20189::Viscosity"
    ''' <summary>
    ''' Id 20190. The text differs from the MolecularTag XML name "MolecularWeight" only by a space,
    ''' but the two are separate constants and do not change together.
    ''' </summary>
    Public Const molecularCalcLabel As String = "20190::Molecular Weight"
#End Region


#Region "GasSettings Exception"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasCalculateLoadError As String = "Exception while loading the Gas Calculator."

#End Region

#Region "Controls Exception"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InitialisationError As String = "Exception while initialising the controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SetControlError As String = "Exception while setting the values to the controls/ XML."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FlowUnitIndexchangeError As String = "Exception while changing the index of the FlowUnit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VolumeUnitIndexchangeError As String = "Exception while changing the index of the VolumeUnit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AirwayPressureUnitIndexChangeError As String = "Exception while changing the index of the AirwayPressureUnit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HighPressureUnitIndexchangeError As String = "Exception while changing the index of the HighPressureUnit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LowPressureUnitIndexChangeError As String = "Exception while changing the index of the LowPressureUnit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BarometricPressureUnitIndexchangeError As String = "Exception while changing the index of the BarometricPressureUnit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TemperatureUnitIndexchangeError As String = "Exception while changing the index of the TemperatureUnit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IERatioUnitIndexchangeError As String = "Exception while changing the index of the IERatioUnit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VTPlusZeroingModeIndexchangeError As String = "Exception while changing the index of the VTPlusZeroingMode control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BreathDetectModeIndexchangeError As String = "Exception while changing the index of the BreathDetectMode control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VTPlusBiDirTidalVolumeIndexchangeError As String = "Exception while changing the index of the VTPlusBiDirTidalVolume control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VTMobileZeroingModeIndexchangeError As String = "Exception while changing the index of the VTMobileZeroingMode control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VTMobileBiDirTidalVolumeIndexchangeError As String = "Exception while changing the index of the VTMobileBiDirTidalVolume control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FlowPortIndexchangeError As String = "Exception while changing the index of the FlowPort control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PressurePortIndexchangeError As String = "Exception while changing the index of the PressurePort control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultLimitValueChangeError As String = "Exception while changing the value of the DefaultLimit control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ShowPreviousMonitorDataIndexchangeError As String = "Exception while changing the index of the ShowPreviousMonitorData control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BreathDetectThresholdValueChangeError As String = "Exception while changing the value of the BreathDetectThreshold control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasTypeIndexChangeError As String = "Exception while changing the index of the GasType control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasTemperatureValueChangeError As String = "Exception while changing the value of the GasTemperature control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RelativeHumidityValueChangeError As String = "Exception while changing the value of the RelativeHumidity control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CorrectionModeIndexChangeError As String = "Exception while changing the index of the CorrectionMode control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AmbientTemperatureValueChangeError As String = "Exception while changing the value of the AmbientTemperature control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InspiratoryTemperatureValueChangeError As String = "Exception while changing the value of the InspiratoryTemperature control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InspiratoryViscosityTextChangeError As String = "Exception while changing the value of the InspiratoryViscosity control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InspiratoryMolecularWeightTextChangeError As String = "Exception while changing the value of the InspiratoryMolecularWeight control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InspiratoryRelativeHumidityValueChangeError As String = "Exception while changing the value of the InspiratoryRelativeHumidity control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ExpiratoryTemperatureValueChangeError As String = "Exception while changing the value of the ExpiratoryTemperature control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ExpiratoryViscosityTextChangeError As String = "Exception while changing the value of the ExpiratoryViscosity control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ExpiratoryMolecularWeightTextChangeError As String = "Exception while changing the value of the ExpiratoryMolecularWeight control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ExpiratoryRelativeHumidityValueChangeError As String = "Exception while changing the value of the ExpiratoryRelativeHumidity control."

#End Region

#Region "DataService Exception"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultUnitLoadError As String = "Exception while loading the Default Unit."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultVentilatorLoadError As String = "Exception while loading the default Ventilator Settings."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultGasSettingsLoadError As String = "Exception while loading the default Gas Settings."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DefaultAdvanceSettingsLoadError As String = "Exception while loading the default Advance Settings."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BlendGasRenameError As String = "Exception while renaming the Blend Gas's name."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BlendGasIndexChangeError As String = "Exception while changing the index of BlendGas control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BlendGasUpadateTextError As String = "Exception while updating the text of BlendGas control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const N2ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory N2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const N2CheckedChangeError As String = "Exception while changing the value of N2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const N2InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory N2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const O2ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory O2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const O2CheckedChangeError As String = "Exception while changing the value of O2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const O2InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory O2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CO2ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory CO2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CO2CheckedChangeError As String = "Exception while changing the value of CO2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CO2InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory CO2 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HeExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory He control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HeCheckedChangeError As String = "Exception while changing the value of He control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HeInspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory He control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const N2OExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory N2O control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const N2OCheckedChangeError As String = "Exception while changing the value of N2O control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const N2OInspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory N2O control."

    ''' <summary>
    ''' Each custom gas from 1 to 10 has three log texts in the same order: Expiratory, Checked,
    ''' Inspiratory. None of them carries a numeric id. The Checked text names the plain "Customn
    ''' control" without Inspiratory or Expiratory.
    ''' </summary>
    Public Const Custom1ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom1 control."
    ''' <summary>
    ''' Checked-state text for custom gas 1. It names no side.
    ''' </summary>
    Public Const Custom1CheckedChangeError As String = "Exception while changing the value of Custom1 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 1. It closes the triple.
    ''' </summary>
    Public Const Custom1InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom1 control."

    ''' <summary>
    ''' Same Expiratory, Checked, Inspiratory triple for custom gas 2.
    ''' </summary>
    Public Const Custom2ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom2 control."
    ''' <summary>
    ''' Checked text for custom gas 2.
    ''' </summary>
    Public Const Custom2CheckedChangeError As String = "Exception while changing the value of Custom2 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 2.
    ''' </summary>
    Public Const Custom2InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom2 control."

    ''' <summary>
    ''' Triple for custom gas 3.
    ''' </summary>
    Public Const Custom3ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom3 control."
    ''' <summary>
    ''' Checked text for custom gas 3.
    ''' </summary>
    Public Const Custom3CheckedChangeError As String = "Exception while changing the value of Custom3 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 3.
    ''' </summary>
    Public Const Custom3InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom3 control."

    ''' <summary>
    ''' Triple for custom gas 4.
    ''' </summary>
    Public Const Custom4ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom4 control."
    ''' <summary>
    ''' Checked text for custom gas 4.
    ''' </summary>
    Public Const Custom4CheckedChangeError As String = "Exception while changing the value of Custom4 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 4.
    ''' </summary>
    Public Const Custom4InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom4 control."

    ''' <summary>
    ''' Triple for custom gas 5.
    ''' </summary>
    Public Const Custom5ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom5 control."
    ''' <summary>
    ''' Checked text for custom gas 5.
    ''' </summary>
    Public Const Custom5CheckedChangeError As String = "Exception while changing the value of Custom5 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 5.
    ''' </summary>
    Public Const Custom5InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom5 control."

    ''' <summary>
    ''' Triple for custom gas 6.
    ''' </summary>
    Public Const Custom6ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom6 control."
    ''' <summary>
    ''' Checked text for custom gas 6.
    ''' </summary>
    Public Const Custom6CheckedChangeError As String = "Exception while changing the value of Custom6 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 6.
    ''' </summary>
    Public Const Custom6InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom6 control."

    ''' <summary>
    ''' Triple for custom gas 7.
    ''' </summary>
    Public Const Custom7ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom7 control."
    ''' <summary>
    ''' Checked text for custom gas 7.
    ''' </summary>
    Public Const Custom7CheckedChangeError As String = "Exception while changing the value of Custom7 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 7.
    ''' </summary>
    Public Const Custom7InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom7 control."

    ''' <summary>
    ''' Triple for custom gas 8.
    ''' </summary>
    Public Const Custom8ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom8 control."
    ''' <summary>
    ''' Checked text for custom gas 8.
    ''' </summary>
    Public Const Custom8CheckedChangeError As String = "Exception while changing the value of Custom8 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 8.
    ''' </summary>
    Public Const Custom8InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom8 control."

    ''' <summary>
    ''' Triple for custom gas 9.
    ''' </summary>
    Public Const Custom9ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom9 control."
    ''' <summary>
    ''' Checked text for custom gas 9.
    ''' </summary>
    Public Const Custom9CheckedChangeError As String = "Exception while changing the value of Custom9 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 9.
    ''' </summary>
    Public Const Custom9InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom9 control."

    ''' <summary>
    ''' Triple for custom gas 10, the last. The two-digit number sits in the middle of the name, as
    ''' in Custom10CheckedChangeError.
    ''' </summary>
    Public Const Custom10ExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Custom10 control."
    ''' <summary>
    ''' Checked text for custom gas 10.
    ''' </summary>
    Public Const Custom10CheckedChangeError As String = "Exception while changing the value of Custom10 control."
    ''' <summary>
    ''' Inspiratory text for custom gas 10.
    ''' </summary>
    Public Const Custom10InspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Custom10 control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TemperatureExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Temperature control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TemperatureInspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Temperature control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HumidityExpiratoryValueChangeError As String = "Exception while changing the value of Expiratory Humidity control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HumidityInspiratoryValueChangeError As String = "Exception while changing the value of Inspiratory Humidity control."


    ''' <summary>
    ''' Log text for the Expiratory Viscosity control. InspiratoryViscosityTextChangeError names a
    ''' control called InspiratoryViscosity, while the texts here name Expiratory Viscosity and
    ''' Inspiratory Viscosity, so the two groups are not interchangeable.
    ''' </summary>
    Public Const ViscosityExpiratoryTextChangeError As String = "Exception while changing the value of Expiratory Viscosity control."

    ''' <summary>
    ''' Inspiratory counterpart of ViscosityExpiratoryTextChangeError.
    ''' </summary>
    Public Const ViscosityInspiratoryTextChangeError As String = "Exception while changing the value of Inspiratory Viscosity control."

    ''' <summary>
    ''' Log text for the Expiratory MolecularWeight control. It is kept apart from
    ''' ExpiratoryMolecularWeightTextChangeError, which names a differently worded control.
    ''' </summary>
    Public Const MolecularWeightExpiratoryTextChangeError As String = "Exception while changing the value of Expiratory MolecularWeight control."

    ''' <summary>
    ''' Inspiratory counterpart of MolecularWeightExpiratoryTextChangeError.
    ''' </summary>
    Public Const MolecularWeightInspiratoryTextChangeError As String = "Exception while changing the value of Inspiratory MolecularWeight control."

    ''' <summary>
    ''' Each of the ten SelectGas groups has four texts: SelectGasn index change, then
    ''' MolecularWeightn, ViscosityCoefficientn and ViscosityInterceptn value change. The digit in
    ''' each name matches the digit in the control name inside the text.
    ''' </summary>
    Public Const SelectGas1IndexChangedError As String = "Exception while changing the index of SelectGas1 control."
    ''' <summary>
    ''' MolecularWeight1 text for group 1.
    ''' </summary>
    Public Const MolecularWeight1ValueChangedError As String = "Exception while changing the value of MolecularWeight1 control."
    ''' <summary>
    ''' ViscosityCoefficient1 text for group 1.
    ''' </summary>
    Public Const ViscosityCoefficient1ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient1 control."

    ''' <summary>
    ''' ViscosityIntercept1 text. It completes group 1.
    ''' </summary>
    Public Const ViscosityIntercept1ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept1 control."

    ''' <summary>
    ''' Start of group 2.
    ''' </summary>
    Public Const SelectGas2IndexChangedError As String = "Exception while changing the index of SelectGas2 control."
    ''' <summary>
    ''' MolecularWeight2 text.
    ''' </summary>
    Public Const MolecularWeight2ValueChangedError As String = "Exception while changing the value of MolecularWeight2 control."
    ''' <summary>
    ''' ViscosityCoefficient2 text.
    ''' </summary>
    Public Const ViscosityCoefficient2ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient2 control."

    ''' <summary>
    ''' ViscosityIntercept2 text. It completes group 2.
    ''' </summary>
    Public Const ViscosityIntercept2ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept2 control."

    ''' <summary>
    ''' Start of group 3.
    ''' </summary>
    Public Const SelectGas3IndexChangedError As String = "Exception while changing the index of SelectGas3 control."
    ''' <summary>
    ''' MolecularWeight3 text.
    ''' </summary>
    Public Const MolecularWeight3ValueChangedError As String = "Exception while changing the value of MolecularWeight3 control."
    ''' <summary>
    ''' ViscosityCoefficient3 text.
    ''' </summary>
    Public Const ViscosityCoefficient3ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient3 control."
    ''' <summary>
    ''' ViscosityIntercept3 text.
    ''' </summary>
    Public Const ViscosityIntercept3ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept3 control."

    ''' <summary>
    ''' Start of group 4.
    ''' </summary>
    Public Const SelectGas4IndexChangedError As String = "Exception while changing the index of SelectGas4 control."
    ''' <summary>
    ''' MolecularWeight4 text.
    ''' </summary>
    Public Const MolecularWeight4ValueChangedError As String = "Exception while changing the value of MolecularWeight4 control."
    ''' <summary>
    ''' ViscosityCoefficient4 text.
    ''' </summary>
    Public Const ViscosityCoefficient4ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient4 control."
    ''' <summary>
    ''' ViscosityIntercept4 text.
    ''' </summary>
    Public Const ViscosityIntercept4ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept4 control."

    ''' <summary>
    ''' Start of group 5.
    ''' </summary>
    Public Const SelectGas5IndexChangedError As String = "Exception while changing the index of SelectGas5 control."
    ''' <summary>
    ''' MolecularWeight5 text.
    ''' </summary>
    Public Const MolecularWeight5ValueChangedError As String = "Exception while changing the value of MolecularWeight5 control."
    ''' <summary>
    ''' ViscosityCoefficient5 text.
    ''' </summary>
    Public Const ViscosityCoefficient5ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient5 control."
    ''' <summary>
    ''' ViscosityIntercept5 text.
    ''' </summary>
    Public Const ViscosityIntercept5ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept5 control."

    ''' <summary>
    ''' Start of group 6.
    ''' </summary>
    Public Const SelectGas6IndexChangedError As String = "Exception while changing the index of SelectGas6 control."
    ''' <summary>
    ''' MolecularWeight6 text.
    ''' </summary>
    Public Const MolecularWeight6ValueChangedError As String = "Exception while changing the value of MolecularWeight6 control."
    ''' <summary>
    ''' ViscosityCoefficient6 text.
    ''' </summary>
    Public Const ViscosityCoefficient6ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient6 control."

    ''' <summary>
    ''' ViscosityIntercept6 text.
    ''' </summary>
    Public Const ViscosityIntercept6ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept6 control."

    ''' <summary>
    ''' Start of group 7.
    ''' </summary>
    Public Const SelectGas7IndexChangedError As String = "Exception while changing the index of SelectGas7 control."

    ''' <summary>
    ''' MolecularWeight7 text.
    ''' </summary>
    Public Const MolecularWeight7ValueChangedError As String = "Exception while changing the value of MolecularWeight7 control."
    ''' <summary>
    ''' ViscosityCoefficient7 text.
    ''' </summary>
    Public Const ViscosityCoefficient7ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient7 control."
    ''' <summary>
    ''' ViscosityIntercept7 text.
    ''' </summary>
    Public Const ViscosityIntercept7ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept7 control."

    ''' <summary>
    ''' Start of group 8.
    ''' </summary>
    Public Const SelectGas8IndexChangedError As String = "Exception while changing the index of SelectGas8 control."

    ''' <summary>
    ''' MolecularWeight8 text.
    ''' </summary>
    Public Const MolecularWeight8ValueChangedError As String = "Exception while changing the value of MolecularWeight8 control."
    ''' <summary>
    ''' ViscosityCoefficient8 text.
    ''' </summary>
    Public Const ViscosityCoefficient8ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient8 control."
    ''' <summary>
    ''' ViscosityIntercept8 text.
    ''' </summary>
    Public Const ViscosityIntercept8ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept8 control."

    ''' <summary>
    ''' Start of group 9.
    ''' </summary>
    Public Const SelectGas9IndexChangedError As String = "Exception while changing the index of SelectGas9 control."

    ''' <summary>
    ''' MolecularWeight9 text.
    ''' </summary>
    Public Const MolecularWeight9ValueChangedError As String = "Exception while changing the value of MolecularWeight9 control."
    ''' <summary>
    ''' ViscosityCoefficient9 text.
    ''' </summary>
    Public Const ViscosityCoefficient9ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient9 control."
    ''' <summary>
    ''' ViscosityIntercept9 text.
    ''' </summary>
    Public Const ViscosityIntercept9ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept9 control."

    ''' <summary>
    ''' Start of group 10, the last. The number here has two digits.
    ''' </summary>
    Public Const SelectGas10IndexChangedError As String = "Exception while changing the index of SelectGas10 control."

    ''' <summary>
    ''' MolecularWeight10 text.
    ''' </summary>
    Public Const MolecularWeight10ValueChangedError As String = "Exception while changing the value of MolecularWeight10 control."
    ''' <summary>
    ''' ViscosityCoefficient10 text.
    ''' </summary>
    Public Const ViscosityCoefficient10ValueChangedError As String = "Exception while changing the value of  ViscosityCoefficient10 control."
    ''' <summary>
    ''' ViscosityIntercept10 text.
    ''' </summary>
    Public Const ViscosityIntercept10ValueChangedError As String = "Exception while changing the value of  ViscosityIntercept10 control."

    ''' <summary>
    ''' Log text with no id. It is distinct from SendControlsToDataServiceError, which has different
    ''' wording.
    ''' </summary>
    Public Const SendControlsError As String = "Exception while sending the control's value to DataService Class."

    ''' <summary>
    ''' The constant name says UserGasn, but the text names control SelectGasn with the same digit.
    ''' For example, UserGas1TextUpdateError reports on SelectGas1.
    ''' </summary>
    Public Const UserGas1TextUpdateError As String = "Exception while updating the text of SelectGas1 control."
    ''' <summary>
    ''' Reports on SelectGas2.
    ''' </summary>
    Public Const UserGas2TextUpdateError As String = "Exception while updating the text of SelectGas2 control."
    ''' <summary>
    ''' Reports on SelectGas3.
    ''' </summary>
    Public Const UserGas3TextUpdateError As String = "Exception while updating the text of SelectGas3 control."
    ''' <summary>
    ''' Reports on SelectGas4.
    ''' </summary>
    Public Const UserGas4TextUpdateError As String = "Exception while updating the text of SelectGas4 control."
    ''' <summary>
    ''' Reports on SelectGas5.
    ''' </summary>
    Public Const UserGas5TextUpdateError As String = "Exception while updating the text of SelectGas5 control."
    ''' <summary>
    ''' Reports on SelectGas6.
    ''' </summary>
    Public Const UserGas6TextUpdateError As String = "Exception while updating the text of SelectGas6 control."
    ''' <summary>
    ''' Reports on SelectGas7.
    ''' </summary>
    Public Const UserGas7TextUpdateError As String = "Exception while updating the text of SelectGas7 control."
    ''' <summary>
    ''' Reports on SelectGas8.
    ''' </summary>
    Public Const UserGas8TextUpdateError As String = "Exception while updating the text of SelectGas8 control."
    ''' <summary>
    ''' Reports on SelectGas9.
    ''' </summary>
    Public Const UserGas9TextUpdateError As String = "Exception while updating the text of SelectGas9 control."
    ''' <summary>
    ''' Reports on SelectGas10.
    ''' </summary>
    Public Const UserGas10TextUpdateError As String = "Exception while updating the text of SelectGas10 control."

    ''' <summary>
    ''' Edit/save texts follow the same UserGasn to SelectGasn naming as the text-update texts
    ''' above.
    ''' </summary>
    Public Const UserGas1EditSaveError As String = "Exception while editing/ saving the text in SelectGas1 control."
    ''' <summary>
    ''' Edit/save text for SelectGas2.
    ''' </summary>
    Public Const UserGas2EditSaveError As String = "Exception while editing/ saving the text in SelectGas2 control."
    ''' <summary>
    ''' Edit/save text for SelectGas3.
    ''' </summary>
    Public Const UserGas3EditSaveError As String = "Exception while editing/ saving the text in SelectGas3 control."
    ''' <summary>
    ''' Edit/save text for SelectGas4.
    ''' </summary>
    Public Const UserGas4EditSaveError As String = "Exception while editing/ saving the text in SelectGas4 control."
    ''' <summary>
    ''' Edit/save text for SelectGas5.
    ''' </summary>
    Public Const UserGas5EditSaveError As String = "Exception while editing/ saving the text in SelectGas5 control."
    ''' <summary>
    ''' Edit/save text for SelectGas6.
    ''' </summary>
    Public Const UserGas6EditSaveError As String = "Exception while editing/ saving the text in SelectGas6 control."
    ''' <summary>
    ''' Edit/save text for SelectGas7.
    ''' </summary>
    Public Const UserGas7EditSaveError As String = "Exception while editing/ saving the text in SelectGas7 control."
    ''' <summary>
    ''' Edit/save text for SelectGas8.
    ''' </summary>
    Public Const UserGas8EditSaveError As String = "Exception while editing/ saving the text in SelectGas8 control."
    ''' <summary>
    ''' Edit/save text for SelectGas9.
    ''' </summary>
    Public Const UserGas9EditSaveError As String = "Exception while editing/ saving the text in SelectGas9 control."
    ''' <summary>
    ''' Edit/save text for SelectGas10. It is the last of the ten.
    ''' </summary>
    Public Const UserGas10EditSaveError As String = "Exception while editing/ saving the text in SelectGas10 control."

#End Region

#Region "GasSettings Exception"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InitialiseComponentError As String = "Exception while initializing the components."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadControlError As String = "Exception while loading the values in to the controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SetToDefaultError As String = "Exception while loading the default values in to the controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SendControlsToDataServiceError As String = "Exception while sending the values back to the DataService Layer."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadBlendError As String = "Exception while loading the values in to the BlendGas controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadUserGasError As String = "Exception while loading the values in to the UserGas controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadCalculatorError As String = "Exception while loading the values in to Calculator controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CalculateError As String = "Exception while calculatiing the values of Viscosity and MolecularWeight."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas1ControlError As String = "Exception while loading the UserGas1 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas2ControlError As String = "Exception while loading the UserGas2 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas3ControlError As String = "Exception while loading the UserGas3 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas4ControlError As String = "Exception while loading the UserGas4 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas5ControlError As String = "Exception while loading the UserGas5 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas6ControlError As String = "Exception while loading the UserGas6 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas7ControlError As String = "Exception while loading the UserGas7 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas8ControlError As String = "Exception while loading the UserGas8 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas9ControlError As String = "Exception while loading the UserGas9 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGas10ControlError As String = "Exception while loading the UserGas10 controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserGasIndexChangeError As String = "Exception while changing the index of the controls of UserGas."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LoadControlFromXmlError As String = "Exception while Loading the values from the MasterXML."

#End Region

#Region "Configuration Exception"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ConfigurationError As String = "Exception while configuring control."

#End Region

#Region "CommonCode Exception"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ValueChangedError As String = "Exception while changing the value of the control."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasPercentageError As String = "ERROR: Gas Percentages cannot exceed 100%."

#End Region

#Region "Preference Exception"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PreferenceControlClickError As String = "Exception during the click action for the PreferenceControl."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NoneCheckedChangedError As String = "Exception during the check change action performed."

#End Region

#Region "CalculateGasValues Exception"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CalculateInspiratoryBalanceGasError As String = "Exception while calculating Inspiratory Balance Gas."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CalculateExpiratoryBalanceGasError As String = "Exception while calculating Expiratory Balance Gas."

#End Region

#Region "Buttons"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FactoryDefault As String = "20250::Factory Default"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const OK As String = "20258::OK"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Cancel As String = "20259::Cancel"


#End Region

#Region "Snapshot"
    'snapshot

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MaximumSnapShotError As String = "20303 :: Maximum Snapshot Created"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HelpText1 As String = "20321::Enter preferences for the VTGasFlowAnalyzer Plug-In. Some of these settings can be"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HelpText2 As String = "20322::overridden in each test element's custom setup. If you change global unit settings you"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HelpText3 As String = "20323::must restart ansur before the changes take place."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RecordOptionExists As String = "RecordOption is already created for this span of time."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SnapShotExists As String = "Snapshot is already created for this span of time."
#End Region

#Region "Preference Constants"
    'Preference registry flag
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RegLoadError As String = "Exception while loading the values from Registry/ VTPlusMaster.xml."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RegSaveError As String = "Exception while saving the values in Registry/ VTPlusMaster.xml."
#End Region

#Region "Init Form Constants"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FormDialogWrapperError As String = "Exception while loading Form Dialog Wrapper."
#End Region

#Region "GraphTrendControl"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphTrendControlError As String = "Exception while initializing Trend user control components & functionalities."
#End Region

#Region "XmlConstant"

    ''' <summary>
    ''' Constant for Breath Link.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ExtraParameters As String = "12;13;21;22"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DurationTag As String = "Duration"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ParameterListTag As String = "ParameterList"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StandardParameterListTag As String = "StandardParameterList"


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UnitIdTag As String = "UnitID"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DisplayUnitTag As String = "DisplayUnit"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SettingTag As String = "Settings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideTag As String = "TestGuideSetting"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideNodeName As String = "/DeviceCommunication/Devices/Device/TestGuideDisplay"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutoAdvanceTag As String = "AutoAdvance"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DeviceSettingTag As String = "DeviceSetting"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FlowPortTag As String = "FlowPortSelected"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PressurePortTag As String = "PressurePortSelected"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PlusBreathDetectionTag As String = "VTPlusBreathDetectionMode"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PlusZeroingModeTag As String = "VTPlusZeroingMode"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MobileZeroingModeTag As String = "VTMobileZeroingMode"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PlusTidalVolumeTag As String = "VTPlusTidalVolume"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MobileTidalVolumeTag As String = "VTMobileTidalVolume"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BreathDetectThresholdTag As String = "BreathDetectThreshold"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PredefinedSettingTag As String = "PredefinedSetting"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ParameterViewTag As String = "ParameterView"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LimitsApplyTag As String = "LimitsApplyTo"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ComplianceTag As String = "SystemCompliance"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SetValueTag As String = "SetValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SelectedTag As String = "Selected"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StackBreathTag As String = "BreathToStack"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ValueTag As String = "Value"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StackOptionsTag As String = "BreathToStackCalculatedFor"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutomaticSnapshotTag As String = "AutomaticSnapShot"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SnapshotApplyTag As String = "SnapshotApply"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EnableTrendTag As String = "EnableTrendGraph"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SamplingPeriodTag As String = "SamplingPeriod"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const BreathTag As String = "NoofBreath"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphSettingTag As String = "GraphSettings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasSettingTag As String = "GasSettings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ParameterSettingTag As String = "ParameterSettings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IndefiniteTag As String = "Indefinite"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasTypeTag As String = "GasType"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VT305GasTypeTag As String = "VT305GasType"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CorrectionModeTag As String = "CorrectionMode"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InhalationGasTag As String = "InspiratoryGasSetting"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ExpiratoryGasTag As String = "ExpiratoryGasSetting"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TemperatureTag As String = "Temperature"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ViscosityTag As String = "Viscosity"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MolecularTag As String = "MolecularWeight"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HumidityTag As String = "RelativeHumidity"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CurrentValueTag As String = "CurrentValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MaximumValueTag As String = "MaxValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MinimumValueTag As String = "MinValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AverageValueTag As String = "AverageValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SettingValueTag As String = "SettingValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LastValueTag As String = "LastValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LowLimitValueTag As String = "LowLimtValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HighLimitValueTag As String = "HighLimitValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FlagValueTag As String = "FlagValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SnapShotTag As String = "Snapshots"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RecordTag As String = "Recordings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendTag As String = "Trends"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IndividualSnapShotTag As String = "Snapshot"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IndividualRecordTag As String = "Record"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IndividualLoopTag As String = "Loop"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IndividualTrendTag As String = "Trend"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TitleTag As String = "Title"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CreationTimeTag As String = "CreationTime"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MeasurementTag As String = "MeasurementTable"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PrintOnReportTag As String = "PrintOnReportTable"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DataTag As String = "Data"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DataXTag As String = "DataX"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DataTimeTag As String = "DataTime"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendCountTag As String = "TrendCount"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StartTimeTag As String = "StartTime"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IntervalTag As String = "Interval"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendParameterTag As String = "TrendParameter"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendValueTag As String = "TrendValues"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendSubstringTag As String = "TrendSubString"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HoursTag As String = "Hours"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MinutesTag As String = "Minutes"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SecondsTag As String = "Seconds"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendPeriodTag As String = "TrendPriod"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ProcedureStartTimeTag As String = "ProcedureStartTime"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ProcedureEndTimeTag As String = "ProcedureEndTime"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StackedValueTag As String = "StackedValue"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LeakRateValueTag As String = "LeakRate"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VolumeLostValueTag As String = "VolumeLost"

#End Region
#Region "XmlVectorKeyConstant"

#End Region

#Region "Key Constants"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KeyWaveformFlow As String = "FLOW"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KeyWaveformVolume As String = "VOL"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KeyWaveformAirwayPressure As String = "AIRPRESS"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KeyWaveformLowPressure As String = "LOWPRESS"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KeyWaveformHighPressure As String = "HIGHPRESS"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const KeyWaveformOxygen As String = "OXY"
#End Region

#Region "Previewtest Constants"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DetectLevel As Integer = 9000

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Duration As Integer = 60

    'Procedure for GasSettings
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FlowThreshold As String = "500"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PressureThreshold As String = "2"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ScaleFlowMin As Single = -166.67

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ScaleFlowSpan As Single = 333.34

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ScalePressureMin As Single = -10

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ScalePressureSpan As Single = 20

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ScaleVolumeMin As Single = -1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ScaleVolumeSpan As Single = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ScaleBoundMinElse As Single = -1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ScaleBoundSpanElse As Single = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformFrameRate As Integer = 20

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FlowSelectedConversion As Integer = 102

    ''' <summary>
    '''  Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PressureselectedConversion As Integer = 0


#End Region

#Region "LIDG Head Name"

    ''' <summary>
    ''' Public Constant for "NA" Text for LIDG in Ansur
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgNa As String = "00000::NA"

    ''' <summary>
    '''  Constant used for translated PluginId name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgPluginId As String = "20001::VTPlus"

    ''' <summary>
    ''' Public Constant Min for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenugridMin As String = "20507::Min"

    ''' <summary>
    ''' Public Constant Max for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenugridMax As String = "20629::Max"

    ''' <summary>
    ''' Public Constant Flow for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgFlow As String = "20260::Flow"

    ''' <summary>
    ''' Public Constant Volume for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgVolume As String = "20261::Volume"

    ''' <summary>
    ''' Public Constant AirwayPressure for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgAirwayPressure As String = "20262::AirwayPressure"

    ''' <summary>
    ''' Public Constant LowPressure for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgLowPressure As String = "20263::LowPressure"

    ''' <summary>
    ''' Public Constant HighPressure for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgHighPressure As String = "20264::HighPressure"

    ''' <summary>
    ''' Public Constant Oxygen for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgOxygen As String = "20265::Oxygen"

    ''' <summary>
    ''' Public Constant "OK" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgOk As String = "20800::&OK"

    ''' <summary>
    ''' Public Constant "CANCEL" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgCancel As String = "20801::&Cancel"

    ''' <summary>
    ''' Public Constant "YES" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgYes As String = "20802::&Yes"

    ''' <summary>
    ''' Public Constant "No" Text for LIDG in Ansur
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgNo As String = "20803::&No"

    ''' <summary>
    ''' Public constant "Close" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Lidgclose As String = "20804::Close"

    ''' <summary>
    ''' Public Constant Title for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuTitle As String = "20805::Title:"

    ''' <summary>
    ''' Public Constant Comment for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuComment As String = "20806::Comment:"

    ''' <summary>
    ''' Public Constant StartTime for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuStartTime As String = "20807::Start Time:"

    ''' <summary>
    ''' Public Constant LastSampling for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuLastSampling As String = "20808::Last Sampling:"

    ''' <summary>
    ''' Public Constant "Sampling Interval" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuSampleInterval As String = "20809::Sampling Interval"

    ''' <summary>
    ''' Public Constant "Interval" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuInterval As String = "20810::Interval:"

    ''' <summary>
    ''' Public Constant Samples for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuSamples As String = "20811::Samples:"

    ''' <summary>
    ''' Public Constant Second for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuSecond As String = "20812::Second"

    ''' <summary>
    ''' Public Constant Seconds for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenuSeconds As String = "20813::Seconds"

    ''' <summary>
    ''' Public Constant "Waveforms" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgFullscreenWaveforms As String = "20814::Waveforms"

    '''' <summary>
    '''' Public Constant "Record" Text for LIDG in Ansur.
    '''' </summary>
    '''' <remarks></remarks>
    Public Const LidgRecording As String = "20821::Recording"

    ''' <summary>
    ''' Public Constant "Start" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgRecordStart As String = "20822::Start"

    ''' <summary>
    ''' Public Constant "Stop" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgRecordStop As String = "20823::Stop"

    ''' <summary>
    ''' Public Constant "Play" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgRecordPlay As String = "20824::Play"

    ''' <summary>
    ''' Public Constant "Snapshot" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgSnapshotSnapshot As String = "20825::Snapshot"

    ''' <summary>
    ''' Public Constant "Record" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgRecordOption As String = "20701::Record"
    ''' <summary>
    ''' Public Constant RECORD Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RecordTitle As String = "20330::Record"
    ''' <summary>
    ''' Public Constant Snapshots for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgFullscreenSnapshots As String = "20826::Snapshots"

    ''' <summary>
    ''' Public Constant "Create" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgSnapshotCreate As String = "20827::Create"

    ''' <summary>
    ''' Public Constant "Truncate" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgSnapshotTruncate As String = "20828::Truncate"

    ''' <summary>
    ''' Public Constant "Delete" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgSnapshotDelete As String = "20829::Delete"

    ''' <summary>
    ''' Public Constant "Trend" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrend As String = "20830::Trend"

    ''' <summary>
    ''' Public Constant Trends for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgFullscreenTrends As String = "20831::Trends"

    ''' <summary>
    ''' Public Constant "Start a new trend" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrendsViewStart As String = "20832::Start a new trend"

    ''' <summary>
    ''' Public Constant "Trend Description" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrendsViewDesc As String = "20833::Trend Description:"

    ''' <summary>
    ''' Public Constant "New" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrendsViewNew As String = "20834::New"

    ''' <summary>
    ''' Public Constant "No Items Selected" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewNoItems As String = "20835::(No Items Selected)"

    ''' <summary>
    ''' Public Constant "Current" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewCurrent As String = "20836::Current:"

    ''' <summary>
    ''' Public Constant "Min" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewMin As String = "20837::Min:"

    ''' <summary>
    ''' Public Constant "Max" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewMax As String = "20838::Max:"

    ''' <summary>
    ''' Public Constant "Avg" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewAvg As String = "20839::Avg:"

    ''' <summary>
    ''' Public Constant "StackedPrimary" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewStacked As String = "20840::Stacked:"

    ''' <summary>
    ''' Public Constant "LeakRate" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewLeakRate As String = "20889::Leak Rate:"

    ''' <summary>
    ''' Public Constant "VolumeLost" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewVolumeLost As String = "20890::Stacked:"

    ''' <summary>
    ''' Public Constant "Limits" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewLimits As String = "20841::Limits"

    ''' <summary>
    ''' Public Constant "Average" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewAverage As String = "20630::Average"

    ''' <summary>
    ''' Public Constant "Detect level" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgGraphViewDetectLevel As String = "20842::Detect level"

    ''' <summary>
    ''' Public Constant Details for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgDetails As String = "20843::Details"

    ''' <summary>
    ''' Public Constant "Parameter" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMenugridParameter As String = "20844::Parameter"

    ''' <summary>
    ''' Public Constant "Predefined trend" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrendPredefined As String = "20845::Predefined trend"

    ''' <summary>
    ''' Public Constant "Please Confirm" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMiscPleaseConfirm As String = "20846::Confirm?"

    ''' <summary>
    ''' Public Constant "Do you want to proceed" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgMiscProceed As String = "20847::Proceed?"

    ''' <summary>
    ''' Public Constant "Stop current trend" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrendStopCurrentTrend As String = "20848::Stop current trend?"

    ''' <summary>
    ''' Public Constant "Provide the Descriptive text and Sampling interval for the trend" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrendStartTrendText1 As String = "20849::Provide Descriptive Text and Sampling Interval for the trend."

    ''' <summary>
    ''' Public Constant "If no Description is entered, the Elapsed Test Time will be used" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrendStartTrendText2 As String = "20850::If no Description is entered, the Elapsed Test Time will be used."

    ''' <summary>
    ''' Public Constant "Do you want to delete the trend" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgTrendConfirmDelete As String = "20851::Are you sure you wish to delete the trend?"

    ''' <summary>
    ''' Public Constant "Proceed with truncate snapshot ?" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgSnapshotConfirmTruncate As String = "20852::Warning! Truncating a snapshot cannot be undone."

    ''' <summary>
    ''' Public Constant "Are you sure you wish to delete the snapshot " Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgSnapshotConfirmDelete As String = "20853::Are you sure you wish to delete the snapshot?"


    ''' <summary>
    ''' Public Constant "Are you sure you wish to delete the record?"  for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgRecordConfirmDelete As String = "20855::Are you sure you wish to delete the record?"


    ''' <summary>
    ''' Public Constant "Already viewing" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgAlreadyViewing As String = "20854::You are already viewing this data in a waveform."

    ''' <summary>
    ''' Public Constant "High" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgHigh As String = "20877::High"

    ''' <summary>
    ''' Public Constant "Low" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgLow As String = "20856::Low"

    ''' <summary>
    ''' Public Constant "Loop" Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LidgLoopGraph As String = "20857::Loop"
    ''' <summary>
    ''' Carries id 20799, unlike GasText_Edit, which is the plain word "Edit". The two are separate
    ''' constants.
    ''' </summary>
    Public Const EditName As String = "20799::Edit"


#End Region


#Region "LIdg Constants"


    ''' <summary>
    ''' Public Constant "VT Plus Validation StopMessage Text for LIDG in Ansur.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ValidationStopMessage As String = "20887:: is still active. Are you sure you wish to stop the test?"

    ''' <summary>
    ''' Paired with HideCursorText. Their ids, 20266 and 20267, are adjacent.
    ''' </summary>
    Public Const ShowCursorText As String = "20266::Show Cursor"

    ''' <summary>
    ''' Counterpart of ShowCursorText.
    ''' </summary>
    Public Const HideCursorText As String = "20267::Hide Cursor"

#End Region

#Region "WaveFormControl Constants"
    '' Constant Used for Trend 

    Public Const TrendIntervalDefault As Integer = 15

    ''Constant For Measurement per secnd
    Public Const MeasurementsPersecond As Long = 50

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MEASUREMENTARRAY_POSITION_CURRENT As Integer = 0

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MEASUREMENTARRAY_POSITION_MIN As Integer = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MEASUREMENTARRAY_POSITION_MAX As Integer = 2

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MEASUREMENTARRAY_POSITION_AVERAGE As Integer = 3
#End Region

#Region "Invalid Value"
    ''' <summary>
    ''' Placeholder of five asterisks. It is a different string from LCInvalid and from
    ''' InvalidGraphValueDisplay, so code that recognises a placeholder must compare against the
    ''' exact one it wrote.
    ''' </summary>
    Public Const Invalid As String = "*****"
    ''' <summary>
    ''' Four hyphens. InvalidGraphValueDisplay uses eight, so the two do not compare equal.
    ''' </summary>
    Public Const LCInvalid As String = "----"
#End Region


#Region "VT Mobile Firmware Versions"
    ''' <summary>
    ''' Plain marker text with no id.
    ''' </summary>
    Public Const SerialEnd As String = "SerialEnd"
    ''' <summary>
    ''' Shown with id 20305. It has no link to the version strings below other than their place in
    ''' this region.
    ''' </summary>
    Public Const Version_Error As String = "20305::This Firmware Version is not supported."
    ''' <summary>
    ''' Held as a string, not a Version. Comparing such strings as text orders them correctly only
    ''' while every part has the same number of digits. For example, "1.05.14" sorts before
    ''' "1.06.00", but "1.5.14" would sort after "1.10.0".
    ''' </summary>
    Public Const VersionNum1 As String = "1.05.14"
    ''' <summary>
    ''' Second supported version string. It uses the same two-digit middle part as VersionNum1.
    ''' </summary>
    Public Const VersionNum2 As String = "1.06.00"

#End Region


#Region "Modbus Start Reply"
    ' Constant Used for reply of the Modbus Start commands 
    Public Const IHT As String = "IHT"
    Public Const EHT As String = "EHT"
    Public Const BR As String = "BR"
    Public Const IT As String = "IT"
    Public Const ET As String = "ET"


#End Region


#Region "TestGuide Translated TestResult"
    ''' <summary>
    ''' Id 20973. Its neighbour TestFailed uses 20974, which UserdefinedStandard also uses with the
    ''' text "User defined".
    ''' </summary>
    Public Const TestPassed As String = "20973::Test Passed"
    ''' <summary>
    ''' Shares id 20974 with UserdefinedStandard, although the texts differ.
    ''' </summary>
    Public Const TestFailed As String = "20974::Test Failed"
#End Region

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideSerialNumber As String = "20334::Serial Number"

#Region "TestGuide Constant"


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LowPressure As String = "20987::Low"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HighPressure As String = "20988::High"


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AirwayPressure As String = "20989::Airway"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UpdateDeviceSettings As String = "20990::Updating device configuration."

#End Region


#Region "TestGuide Error "

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideTranslationError As String = "Exception while translating the controls of the Test Guide."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ApplyTestGuideButtonStatus As String = "Exception while applying the button status to the Test Guide."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideGraphInitialize As String = "Exception while initializing the Graph component."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideTestDesc As String = "Exception while loading the Test Description component."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideWaveFormLoad As String = "Exception while loading the WaveForm component."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideComment As String = "Exception while loading the Comment component."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideDUT As String = "Exception while loading the DUT component."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideHelp As String = "Exception while loading the HELP component."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideEnableTbar As String = "Exception while enabling the buttons of Test Guide."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideStartTest As String = "Exception while starting the Test."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TESTGUIDE_BINDDATA As String = "Exception while the data to the Test Guide datagrid."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TESTGUIDE_LOAD As String = "Exception while loading the Test Guide."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TESTGUIDE_ABORT As String = "Exception while aborting the Test."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TESTGUIDE_NA As String = "Exception while saying the test as NA."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TESTGUIDE_NEXT As String = "Exception while executing the NEXT test."


#End Region

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroingModeManual As String = "Manual"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutomaticReminderString As String = "Automatic Reminder"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutomaticString As String = "Automatic"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroAllMessage1 = "20944::Disconnect all connectors from High and Low Pressure ports and make sure that the"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroAllMessage2 = "20945::Flow port (Low or High) which is not in use has nothing attached on."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroAllMessage3 As String = "20976::Click OK to Zero."

    ''' <summary>
    ''' Constant for VTPlus Zero Flow message1.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroFLowMessage1 = "20980::Make sure that the Flow port (Low or High) which is not in use, has nothing attached on."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroFLowMessage2 As String = "20976::Click OK to Zero."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HighPressureMessage1 As String = "20947::Disconnect Pressure from the High Pressure Port."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HighPressureMessage2 As String = "20976::Click OK to Zero."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LowPressureMessage1 As String = "20948::Disconnect Pressure from the Low Pressure Port."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LowPressureMessage2 As String = "20976::Click OK to Zero."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const O2SensorMessage1 As String = "20949::Warning! You need both Air and 100% oxygen flow to properly calibrate the O2 sensor."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const O2SensorMessage2 As String = "20977::Click Cancel now if you don’t have both."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MsgWarningO2Sensor1 As String = "20950::Connect the High-Flow Sensor and then apply dry air (20.9 % oxygen) at 10 lpm to"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MsgWarningO2Sensor2 As String = "20978::either side of the sensor and click OK."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AirAndO2Message As String = "20951::Apply 100 % oxygen at 10 lpm and click OK."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IntimateMessage1A As String = "20952::View the Oxygen measurment on the device when the calibration is complete and"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IntimateMessage1B As String = "20953::verify that the O2 reading is 100 ±0.1 %"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IntimateMessage2 As String = "20954::If Calibration is not accurate then click on Start button on Test Guide and"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IntimateMessage3 As String = "20979::repeat the steps."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideReadError As String = "Error while loading the Test Guide controls."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserdefinedStandard As String = "20974::User defined"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SelectedStandard As String = "20400::Selected Standard:"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideTitle As String = "20972::SELMETRA BIOMEDICAL TEST GUIDE"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestSettings As String = "Test Settings:"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideParameter As String = "20914::Parameter"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideCurrent As String = "20916::Current"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideMin As String = "20917::Min"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideAverage As String = "20919::Average"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideMax As String = "20918::Max"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideHigh As String = "20922::High"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideLow As String = "20921::Low"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestGuideStatus As String = "20934::Status"

    ''' <summary>
    ''' Declared without As. A Visual Basic constant then takes the type of its initializer, which
    ''' is String here.
    ''' </summary>
    Public Const AutomaticReminderTitle = "20983::VT Mobile Zeroing"


    ''' <summary>
    ''' First of three parts read in order 1, 2, 3. The trailing space after "Flow" keeps words
    ''' apart when the parts are joined directly.
    ''' </summary>
    Public Const VTMobileAutoReminderMessage1 = "20955::Zero Reminder: Disconnect the connectors BOTH from the Low Pressure / Flow "


    ''' <summary>
    ''' Ends with a space after "button" so that the third part follows as a separate word.
    ''' </summary>
    Public Const VTMobileAutoReminderMessage2 = "20956::port and the High Pressure port on the VT Mobile side. Click Pause button "


    ''' <summary>
    ''' Final part. It has no trailing space.
    ''' </summary>
    Public Const VTMobileAutoReminderMessage3 = "20957::on the Test Guide to zero. Click Resume button once you have re-connected."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ManualZeroAll As Char = "2"c

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroAll As String = "20142::Zero All"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ManualZeroFlow As Char = "F"c

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroFlow As String = "20143::Zero Flow"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ManualZeroHighPressure As Char = "H"c

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroHighPressure As String = "20144::Zero High Pressure"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ManualZeroLowPressure As Char = "L"c

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZeroLowPressure As String = "20145::Zero Low Pressure"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ManualZeroOxygenSignal As Char = "O"c

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ManualCalibrationOxygenSignal As Char = "C"c

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ManualZeroO2Sensor As String = "20147::Zero/Calibration O2% Sensor"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VTMobile As String = "VTMobile"

    ''' <summary>
    ''' Plain English with no id, unlike PauseLabelName, which is "20908::Pause". The two are
    ''' separate constants.
    ''' </summary>
    Public Const PauseBtnText As String = "Pause"

    ''' <summary>
    ''' Plain English with no id. It is the counterpart of PauseBtnText.
    ''' </summary>
    Public Const ResumeBtnText As String = "Resume"

    ''' <summary>
    ''' Id 20984.
    ''' </summary>
    Public Const VtmDataDownloadMsg As String = "20984::Sorry, you cannot run this file as it is downloaded from VT Mobile."

    ''' <summary>
    ''' Same text as PlugInId, but a separate constant, so changing one leaves the other as it is.
    ''' </summary>
    Public Const VTPlus As String = "VTPlus"


    ''' <summary>
    ''' Spaces on both sides so that joining numbers around it reads "3 of 10".
    ''' </summary>
    Public Const WaitScreenCounter As String = " of "




    ''' <summary>
    ''' First of three parts. Unlike the second part, it has no trailing space.
    ''' </summary>
    Public Const VtMobileZeroingModeMessage1 As String = "20981::Disconnect the connectors BOTH from the Low Pressure / Flow port"

    ''' <summary>
    ''' Ends with a space after "side.".
    ''' </summary>
    Public Const VtMobileZeroingModeMessage2 As String = "20982::AND the High Pressure port on the VT Mobile side. "

    ''' <summary>
    ''' Reuses id 20976, as ZeroAllMessage3, ZeroFLowMessage2, HighPressureMessage2 and
    ''' LowPressureMessage2 do.
    ''' </summary>
    Public Const VtMobileZeroingModeMessage3 As String = "20976::Click OK to zero."


#Region "VT Gas Flow Analyzer Help Text"
    Public Const DecimalFactor As Integer = 100
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestResultHelpText As String = "20865::The above Tree View displays all Trends, Snapshots and Recording that are stored in the current Test Template. Double clicking a parameter will display the appropriate graph. Check the parameters that should be included on the printed Test Report."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestResultNoElementsHelpText As String = "20888::There are no graphs to display."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphGroupText As String = "20886::Stored Trends, SnapShots and Recording"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CommentGroupText As String = "20910::Comments"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestPausedString As String = "20300:: Test is paused."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestProgressString As String = "20301 ::Test is in Progress."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GraphsPresentString As String = "20331::Your result structure contains snapshots and/or trend and/or record data."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ConfirmString As String = "20332:: Are you sure you want to continue?"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ProceedString As String = "20333::If you proceed, this data will be lost."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Xpercent As String = "20130::X % of E"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Ypercent As String = "20131::Y % of ttl cycle"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VTPlusName As String = "20133::VT Plus"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VTMobileName As String = "20134::VT Mobile"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DeviceDataHeaderName As String = "20335::MTI Data"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SerialString As String = "20334::Serial Number"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MaximumLanguageId As String = "20866::Max"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MinimumLanguageId As String = "20867::Min"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AverageLanguageId As String = "20868::Average"
#End Region

#Region "Trend Waveforms"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StackedLanguageId As String = "20893::Stacked"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LeakRateLanguageId As String = "20891::Leak Rate"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VolumeLostLanguageId As String = "20892::Volume Lost"


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendWaveformString As String = "20870::Trend waveforms"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TitalIndentation As String = "      "

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LengthString As String = "20869::Length"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TicksLength As Short = 60

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CurveOffsetX1 As Short = 840

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CurveOffsetY1 As Short = 560

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CurveOffsetX2 As Short = -560

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CurveOffsetY2 As Short = -700

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CurveOffsetYAxisTitle As Short = -900

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CurveOffsetYAxisLabel As Short = -750

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TimeString As String = "20871::Time"

    ''' <summary>
    ''' Reuses id 20813, which LidgMenuSeconds also uses with the same text.
    ''' </summary>
    Public Const SecodnsString As String = "20813::Seconds"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PointsInSeconds As Short = 1

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ElapsedTimeString As String = "20872::Elapsed Time: "

#End Region

#Region "TestResult"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ParameterName As String = "20873::Parameters"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VentilatorName As String = "20879::Ventilator"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MeasurementName As String = "20880::Measurements"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LimitsName As String = "20881::Limits"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SettingsString As String = "20915::Settings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DisplayedName As String = "20874::Settings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LastValue As String = "20875::Current"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LowString As String = "20876::Low"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HighString As String = "20877::High"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StatusString As String = "20878::P/F"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ParameterWidth As Integer = 2000

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LimitsWidth As Integer = 550
#End Region

#Region "PrintVectorConstants"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DurationName As String = "20505::Test Duration"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ProcedureEndTimeName As String = "20882::Procedure End Time:"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ProcedureStartTimeName As String = "20883::Procedure Start Time:"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DurationValueName As String = "20884::Duration: "

#End Region

#Region "Stacked Volume Test"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MinuteVolumeKey As String = "MV"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TidalInspiratoryVolumeKey As String = "TVi"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TidalExpiratoryVolumeKey As String = "TVe"

#End Region

#Region "LIDG leftPanel vaildation message"


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestDurationAndSamplingPeriod As String = "20595::Test Duration should be greater than the sampling period."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestDurationAndTrendTime As String = "20596::Test Duration should be greater than the trend time."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SamplingPeriodAndTestDuration As String = "20597::Sampling Period should be less than Test Duration."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SamplingPeriodAndTrendTime As String = "20598::Sampling Period should be less than Trend Time."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendTimeAndTestDuration As String = "20600::Trend Time should be less than Test Duration."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TrendTimeAndSamplingPeriod As String = "20599::Trend Time should be greater than Sampling Period."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ParameterSelectionMessage As String = "20593::At least one parameter should be selected."


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveformSelectionMessage As String = "20608::At least one Waveform should be selected."

#End Region

#Region "Communication Message box Constant"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SelectSomportString As String = "Select a com port and then press OK to continue."

#End Region

#Region "TestGuide"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AbortLabelName As String = "20900::Abort"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NALabelName As String = "20905::NA"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NextLabelName As String = "20902::Next"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PauseLabelName As String = "20908::Pause"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PreviousLabelName As String = "20901::Previous"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SkipLabelName As String = "20906::Skip"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StartLabelName As String = "20904::Start"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StopLabelName As String = "20903::Stop"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ToolsLabelName As String = "20907::Tools"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestStatusLabelName As String = "20960::Test in progress, press stop."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DeviceUnderTestName As String = "20911::Device Under Test"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestDescriptionName As String = "20909::Test Description"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CommentName As String = "20910::Comments"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WaveFormName As String = "20912::WaveForm"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HelpName As String = "20913::Help"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserDrawingName As String = "20991::User drawings"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HowToAttachaVentilatorToText As String = "20992::How to attach a ventilator to:"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TheVTPLUSandVTPLUSHFText As String = "20993::The VT PLUS and VTPLUS HF"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const OnYpieceText As String = "20995::On Y Piece"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const OnInspiratorylimbText As String = "20996::On Inspiratory limb"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const OnExpiratorylimbText As String = "20997::On Expiratory limb"


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TheVTMobileText As String = "20994::The VT Mobile"

    ''' <summary>
    ''' Uses id 00000, the same id as LidgNa, whose text is "NA".
    ''' </summary>
    Public Const TheVT305Text As String = "00000::The VT 305"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HowToAttachaWallmountPressureToTheHighPressurePortOfText As String = "20998::How to attach a wallmount pressure to the high pressure port of:"


#End Region

#Region "TestGuide Tooltips"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AbortLabelToolTip As String = "20313::Abort test and return to Ansur (Esc)"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PreviousToolTip As String = "20314::Go to previous test (Ctrl+B)"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NextToolTip As String = "20315::Go to next test (Ctrl+N)"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StopToolTip As String = "20316::Stop automatic test (Ctrl+E)"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const StartToolTip As String = "20317::Start automatic test (F9)"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NAToolTip As String = "20318::Flag test as not applciable (Ctrl+A)"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SkipToolTip As String = "20319::Skip this test and goto next (Ctrl+K)"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ToolsToolTip As String = "20320::Additional features for this test"

    ''' <summary>
    ''' Id 20999, right after the high pressure text's 20998. It is declared in the tooltip region,
    ''' but it is not a tooltip.
    ''' </summary>
    Public Const HowToMeasureaLowPressureToTheLowPressurePortofText As String = "20999::How to measure a low pressure to the low pressure port of:"

#End Region

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ManualZeroContextMenuName As String = "20304::Manual Zero"

#Region "Stop Button tag"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FlowPortName As String = "20306::Flow Port/Sensor"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UCFlowPortName As String = "20155::Flow Port/Sensor"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PressurePortName As String = "20512::Pressure Port"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IndefiniteName As String = "20509::Indefinite"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CorrectionModeName As String = "20307::Correction Mode"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutoZeroName As String = "20308::Auto Zero"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MinimumValueName As String = "20309::Minimum Value"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MaximumValueName As String = "20310::Maximum Value"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ElapsedTimeName As String = "20311::Elapsed Time"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RemainingTimeName As String = "20312::Remaining Time"


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MeasurementTagTestGuide As String = "20325::Measurements"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VentilatorTag As String = "20324::Ventilator"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LimitsTag As String = "20326::Limits"


#End Region

#Region "Context menu"
    ''' <summary>
    ''' Plain name with no id. It is distinct from LidgLoopGraph.
    ''' </summary>
    Public Const FVGraphType As String = "Flow Volume"
    ''' <summary>
    ''' Plain name with no id. It is the counterpart of FVGraphType.
    ''' </summary>
    Public Const VPGraphType As String = "Volume Pressure"
#End Region

    ''' <summary>
    ''' This constant is used to increment the counter dynamically
    ''' </summary>
    ''' <remarks>
    ''' None.
    ''' </remarks>
    Public Const CounterXAxisTime As Double = 2.6

    'Ansurvt
    Public Const tmrgetdevicedatatmrvalue = 1
    ''' <summary>
    ''' Declared without As, so its type is Integer from the literal 50. It matches the starting
    ''' value of the Shared Devicefrequency field, but the field can change while this constant
    ''' cannot.
    ''' </summary>
    Public Const VTPlusMobDevicefrequency = 50
    ''' <summary>
    ''' Integer by the same rule, from the literal 10.
    ''' </summary>
    Public Const VT305DeviceFrequencyFactor = 10
    ''' <summary>
    ''' Integer by the same rule, from the literal 30.
    ''' </summary>
    Public Const Devicemaxvaluerange = 30

    ''' <summary>
    ''' The Shared fields from here on have one copy for the whole application domain. A value one
    ''' test leaves behind is still there for the next unless something resets it.
    ''' </summary>
    Public Shared delay As Integer
    ''' <summary>
    ''' Shared, and starts at 0.
    ''' </summary>
    Public Shared flag As Integer
    ''' <summary>
    ''' Shared, and starts at 0.
    ''' </summary>
    Public Shared resetflag As Integer
    ''' <summary>
    ''' Shared, and starts as False.
    ''' </summary>
    Public Shared mfStartReceivingData As Boolean
    ''' <summary>
    ''' Shared, and starts at 0.
    ''' </summary>
    Public Shared nbytes As Integer
    ''' <summary>
    ''' Shared, and starts as False.
    ''' </summary>
    Public Shared SetGasSettingsFlag As Boolean
    ''' <summary>
    ''' Shared, and starts at 0.
    ''' </summary>
    Public Shared FirstCounter As Integer
    ''' <summary>
    ''' Starts at 50, the same value as VTPlusMobDevicefrequency. Shared field initializers run
    ''' once, before the class is first used, and are not run again when new instances are made.
    ''' </summary>
    Public Shared Devicefrequency As Integer = 50
    ''' <summary>
    ''' The explicit False is the same as the default. It is set once, not per instance.
    ''' </summary>
    Public Shared mfResetcount As Boolean = False
    ''' <summary>
    ''' Explicitly False at class start.
    ''' </summary>
    Public Shared testsummaryFlag As Boolean = False
    ''' <summary>
    ''' Explicitly False at class start. It is a Boolean, unlike the LimitsApplyTag text.
    ''' </summary>
    Public Shared mLimitsApplyto As Boolean = False
    ''' <summary>
    ''' Explicitly 0 at class start.
    ''' </summary>
    Public Shared counterFlag As Integer = 0
    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Public Shared bnewTrend As Boolean
    ''' <summary>
    ''' Nothing until assigned, so string operations on it before then must allow for Nothing.
    ''' </summary>
    Public Shared TestDurationStart As String = Nothing
    ''' <summary>
    ''' Nothing until assigned, like TestDurationStart.
    ''' </summary>
    Public Shared TestDurationEnd As String = Nothing
    ''' <summary>
    ''' The only Shared flag here that starts as True. It stays True until some caller clears it.
    ''' </summary>
    Public Shared IsInitNeeded As Boolean = True


    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidGraphValue As Double = 10000000

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NullHighLowValue As Double = 1.7976931348623157E+308

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidGraphValueDisplay = "--------"

    'start pressure/End Pressure Supression
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Nastatus As String = "NOT APPLICABLE"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const strAvg As String = "Average Value"
    'start pressure/End Pressure Supression Over

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared frmHeight As Integer

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared frmWidth As Integer

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared frmState As String
    ''' <summary>
    ''' Shared, and starts at 0.
    ''' </summary>
    Public Shared scount As Integer

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared SerialNumber As String

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared MaxRetry As Integer
    ''' <summary>
    ''' Shared, and starts as False.
    ''' </summary>
    Public Shared StartUpdating As Boolean

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared previewtest As Boolean
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ElementCount As Integer = 10000

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ResetElementCount As Integer = 5000

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared ConstCounter As Double

#Region "VT Plus Constants"
    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const OneMinute As Integer = 60
#End Region

#Region "InvalidTestLimits"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidInfo1 As String = "20336::The following parameters "

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidInfo2 As String = "20337::are missing/invalid but there are limits attached to these measurements."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidInfo3 As String = "20338::What do you want to do with the limits?"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidInfo4 As String = "20339::1.Click Fixed to Fix the problem and start the test again."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const InvalidInfo5 As String = "20340::2.Click Continue and Mark the test as failed for this parameter."

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GasFlowAnalyserTitle As String = "20341::VT Gas Flow Analyzer"

#End Region

    '''<summary>
    ''' Constant for StartPressureGuideLabel.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const startPressureguidelabel As String = "20327::Start Pressure"


    '''<summary>
    ''' Constant for EndPressureGuideLabel.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const endPressureguidelabel As String = "20329::End Pressure"

    ''' <summary>
    ''' Shared, and Nothing until assigned. Its name differs from the LimitsAppliedValue constant
    ''' only by the missing s, and Visual Basic ignores case in names, so the two are easy to
    ''' confuse.
    ''' </summary>
    Public Shared limitAppliedValue As String

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LimitsAppliedValue As String = "20565::Average Value"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PassStatus As String = "20342::Pass"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FailStatus As String = "20343::Fail"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const AutoSnap As String = "20344::Auto"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SelectGraph As String = "20345::Select Graph"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TestResults As String = "20346::Test Results"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Maximisation As String = "20347::Maximise"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Minimisation As String = "20348::Minimise"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DEMO As String = "20349::Demo"

    ''' <summary>
    ''' Constant for translated log message.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FullScreenText As String = "20350::FullScreen"

    ''' <summary>
    ''' Plain device name with no id. It differs from VT305ColumnName and VT305GroupBoxName, which
    ''' carry an id and a space.
    ''' </summary>
    Public Const VT305 As String = "VT305"
    ''' <summary>
    ''' Id 21042.
    ''' </summary>
    Public Const LidgDifferencePressure As String = "21042::DifferencePressure"
    ''' <summary>
    ''' The value keeps the word Tag, unlike PlusZeroingModeTag, whose value is "VTPlusZeroingMode".
    ''' So this name is not built by the same rule as the VT Plus and VT Mobile tags.
    ''' </summary>
    Public Const VT305ZeroingModeTag As String = "VT305ZeroingModeTag"
    ''' <summary>
    ''' Like VT305ZeroingModeTag, the value equals the constant name, including Tag.
    ''' </summary>
    Public Const VT305TidalVolumeTag As String = "VT305TidalVolumeTag"
    ''' <summary>
    ''' The value equals the constant name, including Tag.
    ''' </summary>
    Public Const VT305PressurePortTag As String = "VT305PressurePortTag"
    ''' <summary>
    ''' The value equals the constant name, including Tag.
    ''' </summary>
    Public Const VT305FlowPortTag As String = "VT305FlowPortTag"
    ''' <summary>
    ''' Plain English with no id.
    ''' </summary>
    Public Const O2SensorMessageVT305 As String = "To Zero/Calibrate the VT305 oxygen sensor, use the Air and Oxygen Calibration selection of the VT305 settings menu."

    ''' <summary>
    ''' First of three plain parts. The trailing space after "or" joins it to the next part.
    ''' </summary>
    Public Const VT305GasCorrectionText1 As String = "Correction mode/Standard can be seen or "
    ''' <summary>
    ''' Middle part, with a trailing space after "settings".
    ''' </summary>
    Public Const VT305GasCorrectionText2 As String = "selected on VT305 from its settings "
    ''' <summary>
    ''' Last part. It ends with a full stop.
    ''' </summary>
    Public Const VT305GasCorrectionText3 As String = "menu or config tool."

    ''' <summary>
    ''' The four correction modes use ids 21004 to 21007 in the order ATP, BTPS, STPD, STP.
    ''' </summary>
    Public Const VT305CorrectionMode1 As String = "21004::ATP"
    ''' <summary>
    ''' Id 21005.
    ''' </summary>
    Public Const VT305CorrectionMode2 As String = "21005::BTPS"
    ''' <summary>
    ''' Id 21006.
    ''' </summary>
    Public Const VT305CorrectionMode3 As String = "21006::STPD"
    ''' <summary>
    ''' Id 21007. It is the last of the four.
    ''' </summary>
    Public Const VT305CorrectionMode4 As String = "21007::STP"
    ''' <summary>
    ''' The whole sentence under one id. VT305CorrModeLabel1 and VT305CorrModeLabel11 hold the same
    ''' wording split into two ids.
    ''' </summary>
    Public Const VT305CorrModeLabel As String = "21011::Correction mode/Standard can be seen or selected on VT305 device from its settings menu or config tool"
    ''' <summary>
    ''' First half of the split sentence. It ends with a space before the second half.
    ''' </summary>
    Public Const VT305CorrModeLabel1 As String = "21012::Correction mode/Standard can be seen or selected on VT305 device "
    ''' <summary>
    ''' Second half, id 21013. VT305CorrModeLabel4 has the same text under id 21015.
    ''' </summary>
    Public Const VT305CorrModeLabel11 As String = "21013::from its settings menu or config tool"
    ''' <summary>
    ''' First half of the "is selected" wording. It ends with a space.
    ''' </summary>
    Public Const VT305CorrModeLabel2 As String = "21014::Correction mode/Standard is selected on VT305 device "
    ''' <summary>
    ''' Same text as VT305CorrModeLabel11, but under its own id, 21015.
    ''' </summary>
    Public Const VT305CorrModeLabel4 As String = "21015::from its settings menu or config tool"
    ''' <summary>
    ''' Id 21003.
    ''' </summary>
    Public Const ParameterNAforVT305 As String = "21003::Parameter is NA for VT305"

    ''' <summary>
    ''' Shared, and starts as False.
    ''' </summary>
    Public Shared IsAutomaticSnapshot As Boolean

    ''' <summary>
    ''' Shares id 21018 with VT305GroupBoxName.
    ''' </summary>
    Public Const VT305ColumnName As String = "21018::VT 305"
    ''' <summary>
    ''' Id 21017.
    ''' </summary>
    Public Const VTMobileColumnName As String = "21017::VT Mobile"
    ''' <summary>
    ''' Id 21016.
    ''' </summary>
    Public Const VTPlusColumnName As String = "21016::VT Plus"
    ''' <summary>
    ''' Id 21019.
    ''' </summary>
    Public Const VTPlusMobileGroupBoxName As String = "21019::VT Plus/Mobile"
    ''' <summary>
    ''' Same id and text as VT305ColumnName.
    ''' </summary>
    Public Const VT305GroupBoxName As String = "21018::VT 305"
    ''' <summary>
    ''' Id 21020.
    ''' </summary>
    Public Const ChangeFilterinfOption As String = "21020::Please disconnect the VT305 instrument from the computer and connect again, Press Yes on the instrument. Then click on OK."

    ''' <summary>
    ''' Shared, and starts as False.
    ''' </summary>
    Public Shared IsLastSnapShot As Boolean

    ''' <summary>
    ''' A bare file name with no folder, so it resolves against whatever directory the caller
    ''' combines it with.
    ''' </summary>
    Public Const DefaultConfigurationFile As String = "Default.CFG"
    ''' <summary>
    ''' Carries id 20141. ZeroingModeManual is the plain word "Manual", so the two do not compare
    ''' equal.
    ''' </summary>
    Public Const ManualZero As String = "20141::Manual"
    ''' <summary>
    ''' Shared, and Nothing until assigned.
    ''' </summary>
    Public Shared SelectedZeroMode As String

    ''' <summary>
    ''' First of three message lines. The header is AskFilteringModeMessageBoxHeader.
    ''' </summary>
    Public Const AskFilteringModeMessage1 As String = "21021::For the best graph result on Ansur VT Plug-In make sure that the filter rate setting is 'None'"
    ''' <summary>
    ''' Second line.
    ''' </summary>
    Public Const AskFilteringModeMessage2 As String = "21022::To change the filter rate click 'OK'"
    ''' <summary>
    ''' Third line.
    ''' </summary>
    Public Const AskFilteringModeMessage3 As String = "21023::To continue with the test click 'Cancel'"
    ''' <summary>
    ''' Id 21024.
    ''' </summary>
    Public Const AskFilteringModeMessageBoxHeader As String = "21024::Ansur VT305 Plug-In"

    ''' <summary>
    ''' Ends with a space, so text placed after it reads as a separate word.
    ''' </summary>
    Public Const SuccessFullexecutionMeassage1 As String = "21025::Filter rate is set to "
    ''' <summary>
    ''' Id 21026.
    ''' </summary>
    Public Const SuccessFullexecutionMeassage2 As String = "21026::Restart the VT305 device and on the device press 'No' when it displays 'Use as USB mass storage' or leave it without pressing"

    ''' <summary>
    ''' Id 21027.
    ''' </summary>
    Public Const FailChangingFilteringModeMessage As String = "21027::Unable to set filter settings. Please check whether USB cable is connected to VT305 from this PC properly and USB mass storage option is selected on VT305."
    ''' <summary>
    ''' The paragraph reads Line1, Line2, Line3 by name. IntroParaGraphLine2 is declared further
    ''' down with id 21044, outside the 21028 to 21029 run.
    ''' </summary>
    Public Const IntroParagraghLine1 As String = "21028::The graph display for Ansur VT Plug-In for VT305 depends on the 'Numeric screen updated rate filter'"
    ''' <summary>
    ''' Third line of the paragraph, id 21029.
    ''' </summary>
    Public Const IntroParagraghLine3 As String = "21029::For the best graph results on Ansur VT Plug-In make sure that the filter rate is 'None'"
    ''' <summary>
    ''' Heading for Step1 to Step5.
    ''' </summary>
    Public Const StepsHeading As String = "21030::To change the filter rate settings  via Configuration Utility Web Page"
    ''' <summary>
    ''' Step 1. The number is written inside the text.
    ''' </summary>
    Public Const Step1 As String = "21031::1. Connect to the VT305 Configuration Utility Web Page via Ethernet as outlined in the VT305 User Manual."
    ''' <summary>
    ''' Step 2.
    ''' </summary>
    Public Const Step2 As String = "21032::2. Navigate to the 'Configure Miscellaneous' settings group."
    ''' <summary>
    ''' Text that follows an image after Step2.
    ''' </summary>
    Public Const Step2AfterImage As String = "21033::‘Yes’ when it displays 'Use as USB mass storage' as shown"
    ''' <summary>
    ''' Step 3.
    ''' </summary>
    Public Const Step3 As String = "21034::3. Change the 'Numeric value filter' setting to 'None'."
    ''' <summary>
    ''' Step 4.
    ''' </summary>
    Public Const Step4 As String = "21035::4. Press the 'Close' button below to begin executing test."
    ''' <summary>
    ''' The note shown after the steps. The name says Step5, but the text is not numbered.
    ''' </summary>
    Public Const Step5 As String = "21036::Note: Filter is currently set to a non-optimum value for use with VT Plug-In."
    ''' <summary>
    ''' Heading for HelpTextBody1 and HelpTextBody2.
    ''' </summary>
    Public Const HelpTextHeader As String = "21037::To Reset the filter rate setting"
    ''' <summary>
    ''' Ends mid-sentence at "completion". HelpTextBody2, id 21045, completes it.
    ''' </summary>
    Public Const HelpTextBody1 As String = "21038::For the best graph result on VT305 it is recommended to reset rate filter back to 'High' after completion"
    ''' <summary>
    ''' Continues HelpTextBody1.
    ''' </summary>
    Public Const HelpTextBody2 As String = "21045::of the test from Ansur Plug-In.  Follow the same steps above and select 'High' to reset."
    ''' <summary>
    ''' Ends mid-sentence at "every". DonotAskAgain2, id 21047, continues it.
    ''' </summary>
    Public Const DonotAskAgain As String = "21039::Do not show this window automatically for every"
    ''' <summary>
    ''' Id 21040.
    ''' </summary>
    Public Const SetButtonText As String = "21040::Set"
    ''' <summary>
    ''' Id 21041.
    ''' </summary>
    Public Const CloseButtonText As String = "21041::Close"
    ''' <summary>
    ''' Id 21043.
    ''' </summary>
    Public Const FilterModeOtherThenNone As String = "21043::Restart the VT305 device to run standalone."

    Public Const IntroParaGraphLine2 As String = "21044::setting on the VT305 device. Refer 'Graphical values' of VT305 user manual for more information"
    ''' <summary>
    ''' Id 21046.
    ''' </summary>
    Public Const TestStopFilter As String = "21046::Test Stopped"

    ''' <summary>
    ''' Continuation of DonotAskAgain.
    ''' </summary>
    Public Const DonotAskAgain2 As String = "21047::testguide, if you have set the filter rate to 'None'."
    ''' <summary>
    ''' The space after :: is part of the text, so the word reads apart from anything placed before
    ''' it.
    ''' </summary>
    Public Const Pressure As String = "21049:: Pressure"
    ''' <summary>
    ''' Differs from LidgLowPressure in id and text.
    ''' </summary>
    Public Const LidgLowPressure1 As String = "21048::Low Pressure"
    ''' <summary>
    ''' The four filter mode names use ids 21050 to 21053. Their declaration order is High, Low,
    ''' Medium, None.
    ''' </summary>
    Public Const HighFilteringMode As String = "21050::High"
    ''' <summary>
    ''' Id 21051.
    ''' </summary>
    Public Const LowFilteringMode As String = "21051::Low"
    ''' <summary>
    ''' Id 21052.
    ''' </summary>
    Public Const MediumFilteringMode As String = "21052::Medium"
    ''' <summary>
    ''' The value the filter texts above recommend.
    ''' </summary>
    Public Const NoneFilteringMode As String = "21053::None"

    ''' <summary>
    ''' Shared, and Nothing until assigned.
    ''' </summary>
    Public Shared ErrorCOMPort As String

    ''' <summary>
    ''' The help text is split into numbered parts read in ascending order. The parts end without
    ''' trailing spaces, so line breaks or separators come from whoever joins them.
    ''' </summary>
    Public Const HelpLinkToolMsg1 As String = "21057::If you are trying to connect VT Plus/Mobile and don’t find"
    ''' <summary>
    ''' Continues part 1.
    ''' </summary>
    Public Const HelpLinkToolMsg2 As String = "21058::'COM# - Communications Port' in the list, please check"
    ''' <summary>
    ''' Continues the sentence.
    ''' </summary>
    Public Const HelpLinkToolMsg3 As String = "21059::for the proper connection between PC and VT Plus/Mobile"
    ''' <summary>
    ''' Ends the first paragraph.
    ''' </summary>
    Public Const HelpLinkToolMsg4 As String = "21060::device and that the device is powered ON, and try again."
    ''' <summary>
    ''' Starts the second paragraph.
    ''' </summary>
    Public Const HelpLinkToolMsg5 As String = "21061::If you are trying to connect to VT305 and don’t find"
    ''' <summary>
    ''' Continues it.
    ''' </summary>
    Public Const HelpLinkToolMsg6 As String = "21062::'COM# - Mobile Gas Flow Analyzer CDC Device' in the"
    ''' <summary>
    ''' Ends it.
    ''' </summary>
    Public Const HelpLinkToolMsg7 As String = "21063::list, you may be missing VT305 drivers."
    ''' <summary>
    ''' Step 1. The step numbers are written inside the text.
    ''' </summary>
    Public Const HelpLinkToolMsg8 As String = "21064::1. Connect VT305 device to PC through USB cable."
    ''' <summary>
    ''' Step 2.
    ''' </summary>
    Public Const HelpLinkToolMsg9 As String = "21065::2. Restart VT305 device and make sure that you press"
    ''' <summary>
    ''' Continues step 2.
    ''' </summary>
    Public Const HelpLinkToolMsg10 As String = "21066::YES and it shows 'Device locked for USB'."
    ''' <summary>
    ''' Step 3. It ends at "open", and the link texts come after it.
    ''' </summary>
    Public Const HelpLinkToolMsg11 As String = "21067::3. On your PC open"
    ''' <summary>
    ''' Step 4.
    ''' </summary>
    Public Const HelpLinkToolMsg12 As String = "21068::4. Look for 'Mobile Gas Flow Analyzer CDC Device'. It"
    ''' <summary>
    ''' The four leading spaces after :: are part of the text and indent this continuation line
    ''' under its step.
    ''' </summary>
    Public Const HelpLinkToolMsg13 As String = "21069::    may be available under 'Other devices' with"
    ''' <summary>
    ''' Indented continuation of step 4.
    ''' </summary>
    Public Const HelpLinkToolMsg14 As String = "21070::    indicating the driver is not installed."
    ''' <summary>
    ''' Step 5.
    ''' </summary>
    Public Const HelpLinkToolMsg15 As String = "21071::5. Right click on 'Mobile Gas Flow Analyzer CDC Device'"
    ''' <summary>
    ''' Indented continuation of step 5.
    ''' </summary>
    Public Const HelpLinkToolMsg16 As String = "21072::    and select 'Update Driver Software…' from the context"
    ''' <summary>
    ''' Indented end of step 5.
    ''' </summary>
    Public Const HelpLinkToolMsg17 As String = "21073::    menu."
    ''' <summary>
    ''' Step 6.
    ''' </summary>
    Public Const HelpLinkToolMsg18 As String = "21074::6. Select 'Browse my computer for driver software'."
    ''' <summary>
    ''' Step 7.
    ''' </summary>
    Public Const HelpLinkToolMsg19 As String = "21075::7. Browse and select 'USB-Driver' folder from the new"
    ''' <summary>
    ''' Indented continuation of step 7.
    ''' </summary>
    Public Const HelpLinkToolMsg20 As String = "21076::    'Removable Disk' created in your PC and click OK."
    ''' <summary>
    ''' Step 8.
    ''' </summary>
    Public Const HelpLinkToolMsg21 As String = "21077::8. Click Next. VT305 driver is successfully installed."
    ''' <summary>
    ''' Step 9.
    ''' </summary>
    Public Const HelpLinkToolMsg22 As String = "21078::9. Click CLOSE."
    ''' <summary>
    ''' Closing lines start here.
    ''' </summary>
    Public Const HelpLinkToolMsg23 As String = "21079::Your VT305 device is ready for use with Ansur. Click"
    ''' <summary>
    ''' Continues the closing.
    ''' </summary>
    Public Const HelpLinkToolMsg24 As String = "21080::Cancel from the 'Select Port' window. Restart VT305"
    ''' <summary>
    ''' Ends the closing.
    ''' </summary>
    Public Const HelpLinkToolMsg25 As String = "21081::device and try again."
    ''' <summary>
    ''' Id 21083.
    ''' </summary>
    Public Const HelpLinkToolMsg27 As String = "21083::To install drivers,"
    ''' <summary>
    ''' Id 21087. The id comes after HelpLinkToolTipTitle's 21084, although this constant is
    ''' declared before it.
    ''' </summary>
    Public Const HelpLinkToolMsg28 As String = "21087::mark,"
    ''' <summary>
    ''' Id 21084.
    ''' </summary>
    Public Const HelpLinkToolTipTitle As String = "21084::Help"

    ''' <summary>
    ''' Id 21085.
    ''' </summary>
    Public Const HelpMessageHeader As String = "21085::Help Window"
    ''' <summary>
    ''' Id 21086.
    ''' </summary>
    Public Const ControlManagerToolTip As String = "21086::Click to Open Device Manager Window"
    ''' <summary>
    ''' Four parts read in order. The first three end with a space, except the third, which ends at
    ''' "Click" with no space.
    ''' </summary>
    Public Const ExceptionCOMMsg1 As String = "21088::Please restart VT305 "
    ''' <summary>
    ''' Second part, with a trailing space.
    ''' </summary>
    Public Const ExceptionCOMMsg2 As String = "21089::device to show its "
    ''' <summary>
    ''' Third part, without a trailing space.
    ''' </summary>
    Public Const ExceptionCOMMsg3 As String = "21090::COM# in the list. Click"
    ''' <summary>
    ''' Last part.
    ''' </summary>
    Public Const ExceptionCOMMsg4 As String = "21091::Cancel and try again"

    ''' <summary>
    ''' Two-part text. The first part has no trailing space.
    ''' </summary>
    Public Const HelpMsg1 As String = "21092::Having communication"
    ''' <summary>
    ''' Ends at "click", so a link text follows.
    ''' </summary>
    Public Const HelpMsg2 As String = "21093::problem, click"

    ''' <summary>
    ''' Three parts. The first ends with a space.
    ''' </summary>
    Public Const SelectPortMsg1 As String = "21094::Please select a port from "
    ''' <summary>
    ''' Second part, without a trailing space.
    ''' </summary>
    Public Const SelectPortMsg2 As String = "21095::the list and then"
    ''' <summary>
    ''' Last part.
    ''' </summary>
    Public Const SelectPortMsg3 As String = "21096::press 'OK' to Continue"
    ''' <summary>
    ''' Spaces on both sides after :: keep the link text apart from the words around it.
    ''' </summary>
    Public Const ControlPanelLink As String = "21097:: Control Panel "
    ''' <summary>
    ''' The leading space separates it from the preceding text. It ends with a full stop.
    ''' </summary>
    Public Const DeviceManagerLink As String = "21098:: Device Manager."

    ''' <summary>
    ''' Shared, and starts at 0.
    ''' </summary>
    Public Shared ExceptionCOMPortCount As Integer
    ''' <summary>
    ''' Shared, and starts as False.
    ''' </summary>
    Public Shared IsErrorCOMPort As Boolean
    ''' <summary>
    ''' Shared, and starts as False. It is kept separately from IsErrorCOMPort.
    ''' </summary>
    Public Shared IsErrorCOM1Port As Boolean
    ''' <summary>
    ''' Shared, and starts as False.
    ''' </summary>
    Public Shared IsVT305Exception As Boolean

    ''' <summary>
    ''' Returns the language set built in the constructor unless a caller replaced it. The setter
    ''' stores the value as given, including Nothing.
    ''' </summary>
    Public Property LanguageSet() As AnsurLng.CLanguageSet
        Get
            Return _objAnsurLng
        End Get
        Set(ByVal value As AnsurLng.CLanguageSet)
            _objAnsurLng = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes _fileName. This class never sets it, so it holds whatever string a caller
    ''' last assigned, or Nothing.
    ''' </summary>
    Public Property VTApplicationPath() As String
        Get
            Return _fileName
        End Get
        Set(ByVal value As String)
            _fileName = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the GUI value under LanguagePath and initialises the language set with it. A
    ''' GasFlowAnalyzerException is only logged, so the instance is still created. COMException and
    ''' any other exception are logged and then rethrown, so the caller gets no instance.
    ''' </summary>
    Public Sub New()
        ' Assigned only from the registry read.
        Dim languageName As String
        ' Opened on LanguagePath, which is ApplicationRoot followed by \Executive\Language.
        Dim registryKey As DVUtils.CRegistryKey
        Try
            ' Created per instance.
            registryKey = New DVUtils.CRegistryKey
            ' Assigned before the registry is touched. If a later step fails with a
            ' GasFlowAnalyzerException, LanguageSet still returns this object, but Initialize has
            ' not run on it.
            _objAnsurLng = New AnsurLng.CLanguageSet
            ' HKEY_LOCAL_MACHINE
            registryKey.OpenKey(&H80000002, LanguagePath)
            ' CStr raises InvalidCastException when the stored value cannot convert to a string.
            ' That exception reaches the general handler below, which logs it and rethrows it.
            languageName = CStr(registryKey.Item(LanguageKey))
            ' The inner Try catches any exception from Initialize, whatever its type, and logs it
            ' without rethrowing. None of the outer handlers see it, and the constructor finishes
            ' normally.
            Try
                ' Runs with whatever text the registry returned.
                _objAnsurLng.Initialize(languageName)
            Catch languageException As Exception
                LogClass.LogMessages(Me, LoadingLanguageError & DateTime.Now.ToString(CultureInfo.CurrentCulture) & NewLineCharacter & languageException.StackTrace, EnumMessageType.ErrorType)
            End Try
        Catch ex As GasFlowAnalyzerException
            ' Must stay above the Catch for Exception. Visual Basic takes the first Catch whose
            ' type matches, so a broader Catch placed first would handle this exception instead.
            ' This handler does not rethrow. The log text puts the culture-formatted time straight
            ' after the message's full stop, then NewLineCharacter, which is the literal
            ' backslash, n and a space, because Visual Basic strings have no escape sequences. The
            ' stack trace comes last.
            LogClass.LogMessages(Me, CreatingInstanceError & DateTime.Now.ToString(CultureInfo.CurrentCulture) & NewLineCharacter & ex.StackTrace, EnumMessageType.ErrorType)
        Catch ex As COMException
            ' Must also stay above the Catch for Exception, for the same ordering reason. It
            ' writes the same log text as the other handlers.
            LogClass.LogMessages(Me, CreatingInstanceError & DateTime.Now.ToString(CultureInfo.CurrentCulture) & NewLineCharacter & ex.StackTrace, EnumMessageType.ErrorType)
            ' A bare Throw rethrows the caught exception with its original stack trace, so the
            ' caller sees where the COM failure happened.
            Throw
        Catch ex As Exception
            ' Catches everything not handled above, including the InvalidCastException from CStr.
            LogClass.LogMessages(Me, CreatingInstanceError & DateTime.Now.ToString(CultureInfo.CurrentCulture) & NewLineCharacter & ex.StackTrace, EnumMessageType.ErrorType)
            ' A bare Throw keeps the original stack trace. After logging, the exception reaches
            ' the caller and no instance is returned.
            Throw
        End Try
    End Sub

End Class
