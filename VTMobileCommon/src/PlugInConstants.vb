Imports AnsurLng
''' <summary>
''' Class containing constants required for the PlugIn.
''' </summary>
Public Class PlugInConstants

    ''' <summary>
    '''   it defines the application root path.
    ''' </summary>
    Public Const ApplicationRoot As String = "Software\Fluke\ansur"
    ''' <summary>
    '''   it defines the language path.
    ''' </summary>
    Public Const LanguagePath As String = "Software\Fluke\ansur\Executive\Language"
    ''' <summary>
    '''   Holds the language key.
    ''' </summary>
    Public Const LanguageKey As String = "GUI"
    ''' <summary>
    '''   Holds a new line character.
    ''' </summary>
    Public Const NewLineCharacter As String = "\n "
    ''' <summary>
    '''   Holds the plugIn unique number.
    ''' </summary>
    Public Const PlugInId As String = "GasFlowAnalyzer"

    ''' <summary>
    '''   Holds exception string for select com port.
    ''' </summary>
    Public Const SelectComportError As String = "Exception while selecting the comport"
    ''' <summary>
    '''   Holds exception string for select com port cancel.
    ''' </summary>
    Public Const SelectComportCancelError As String = "Exception while canceling the comport"
    ''' <summary>
    '''   Holds exception string for set control.
    ''' </summary>
    Public Const SetControlError As String = "Exception while setting the values to the controls/XML"
    ''' <summary>
    '''   Holds exception string for execute event.
    ''' </summary>
    Public Const ExecutingEventError As String = "Exception when executing event."
    ''' <summary>
    '''   Holds exception string for cancel event.
    ''' </summary>
    Public Const CancelEventError As String = "Exception when canceling the event."
    ''' <summary>
    '''   Holds exception string for initialize component.
    ''' </summary>
    Public Const InitializeComponentError As String = "Exception while initialising the Components"
    ''' <summary>
    '''   Holds exception string for load component.
    ''' </summary>
    Public Const LoadComponentError As String = "Exception while loading the Components"
    ''' <summary>
    '''   Holds exception string for delete component.
    ''' </summary>
    Public Const DeleteComponentError As String = "Exception while deleting the files"
    ''' <summary>
    '''   Holds exception string for download component.
    ''' </summary>
    Public Const DownloadComponentError As String = "Exception while downloading the files"
    ''' <summary>
    '''   Holds exception string for list files.
    ''' </summary>
    Public Const ListFilesError As String = "Exception while listing the files"
    ''' <summary>
    '''   Holds exception string for creating Mtr File.
    ''' </summary>
    Public Const CreatMtrfileError As String = "Exception while creating the mtr file"
    ''' <summary>
    '''   Holds exception string for close form.
    ''' </summary>
    Public Const CloseFormError As String = "Exception while closing the form"
    ''' <summary>
    '''   Holds exception string for dispose object.
    ''' </summary>
    Public Const DisposeObjectError As String = "Exception while dosposing objects"
    ''' <summary>
    '''   Holds exception string for parsing.
    ''' </summary>
    Public Const ParseError As String = "Exception while parsing"
    ''' <summary>
    '''   Holds exception string for open port.
    ''' </summary>
    Public Const OpenProtError As String = "Exception while opening the port"
    ''' <summary>
    '''   Holds flow analyzer log file Name.
    ''' </summary>
    Public Const LogFileName As String = "/GasFlowAnalyzer.log"
    ''' <summary>
    '''   Holds delete command failed response.
    ''' </summary>
    Public Const DeleteFail As String = "NACK"
    ''' <summary>
    '''   Holds delete command successful response.
    ''' </summary>
    Public Const DeleteSuccess As String = "ACK"
    ''' <summary>
    '''   Holds the code for deleting all the files.
    ''' </summary>
    Public Const DeleteAll As Integer = 255
    ''' <summary>
    '''   Holds carriage return byte of command. 
    ''' </summary>
    Public Const CarriageReturn As Integer = 13
    ''' <summary>
    '''   Holds Start character of command. 
    ''' </summary>
    Public Const Startchar As Integer = 58
    ''' <summary>
    '''   Holds delete command type.
    ''' </summary>
    Public Const DeleteCodeType As String = "58"
    ''' <summary>
    '''   Holds download command type
    ''' </summary>
    Public Const DownloadCodeType As String = "44"
    ''' <summary>
    '''   Holds the delete command.
    ''' </summary>
    Public Const DeleteCommand As String = "Delete"
    ''' <summary>
    '''   Holds the list command.
    ''' </summary>
    Public Const ListCommand As String = "List"
    ''' <summary>
    '''   Holds the Download command.
    ''' </summary>
    Public Const DownloadCommand As String = "Download"
    ''' <summary>
    '''   Holds the Master Xml File Name
    ''' </summary>
    Public Const MasterXmlFileName As String = "VTPlusMaster.xml"
    ''' <summary>
    ''' Holds the Master Xsd File Name
    ''' </summary>
    Public Const MasterXsdFileName As String = "VTPlusMaster.xsd"
    ''' <summary>
    '''   Holds the Assembly Name
    ''' </summary>
    Public Const AssemblyName As String = "VTMobileCommon"
    ''' <summary>
    '''   Holds the Xml declaration tag.
    ''' </summary>
    Public Const XmlTag As String = "<?xml version='1.0' encoding='utf-8' ?> "
    ''' <summary>
    '''   Holds Failure message when Reading the Xml File
    ''' </summary>
    Public Const ReadingXmlError As String = "Exception when Reading the MPC File"
    ''' <summary>
    '''   Holds the Schema Validation Exception.
    ''' </summary>
    Public Const SchemaValidationError As String = "Schema validation failed due to: "
    ''' <summary>
    '''   Holds the Log Exception generated in Plugin.
    ''' </summary>
    Public Const LogException As String = "Exception when writing to log file."
    ''' <summary>
    '''   Holds the status error code and message.
    ''' </summary>
    Public Const DeviceCommunicationFailed As String = 
        "20940::Device communication failed, Please try again "
    ''' <summary>
    '''   Holds the status error code and message.
    ''' </summary>
    Public Const SelectFileForDownloadMsg As String = "20611::Please select files for downloading"
    ''' <summary>
    '''   Holds the status code and message.
    ''' </summary>
    Public Const DeleteSuccessMsg As String = "20612::Files are deleted successfully "
    ''' <summary>
    '''   Holds the status code and message.
    ''' </summary>
    Public Const DeleteFailMsg As String = "20613::Files are not deleted, please try again"
    ''' <summary>
    '''   Holds the status code and message.
    ''' </summary>
    Public Const DeleteFailsSomeMsg As String = 
        "20614::Some of the files are not deleted ,Please Try Again"
    ''' <summary>
    '''   Holds the status code and message.
    ''' </summary>
    Public Const SelectFileForDeleteMsg As String = "20615::Please select files for deleting"
    ''' <summary>
    '''   Holds the status code and message.
    ''' </summary>
    Public Const ConfirmDeleteMsg As String = 
        "20616::Are you sure you want to delete the selected files?"
    ''' <summary>
    '''   Holds the not connected status code and message.
    ''' </summary>
    Public Const DeviceCheckMsg As String = 
        "20939::Device is not connected, Please connect to VTMobile and Try Again"
    ''' <summary>
    '''   Holds the download fails message.
    ''' </summary>
    Public Const Downloadfails As String = "20941::Files are"
    ''' <summary>
    '''   Holds the download fails message.
    ''' </summary>
    Public Const Downloadfails1 As String = "20942::not downloaded ,please try Again"
    ''' <summary>
    '''   Holds Ping command string.
    ''' </summary>
    Public Const PingCommandString As String = "3A4705860D"
    ''' <summary>
    '''   Holds failure to receive ACK Message.
    ''' </summary>
    Public Const ACKResponse As String = 
        "The Response from the device not contain ""ACK"" Message "
    ''' <summary>
    '''   Holds failure to execute Ping command.
    ''' </summary>
    Public Const PingCommandResponse As String = 
        "Ping command is Not responding properly"
    ''' <summary>
    '''   Holds the error code and message.
    ''' </summary>
    Public Const SelectComportString As String = 
        "20985::Please select a comport and then press on ok to continue"
    ''' <summary>
    '''   Holds the Title text.
    ''' </summary>
    Public Const VTMobileText As String = "20634::VT Mobile Data Download"
    ''' <summary>
    '''   Holds serial port denied message.
    ''' </summary>
    Public Const SerialportDenied As String = "is denied"
    'Variables added for Mtr related task.
    ''' <summary>
    ''' Holds Mtr Template name 
    ''' </summary>
    Public Const MtrTemplate As String = "Template.mtr"
    ''' <summary>
    ''' Holds Save Dialog window Title
    ''' </summary>
    Public Const SaveDialogTitle As String = "Save File Dialog"
    ''' <summary>
    '''  Holds Save Dialog Filter Format
    ''' </summary>
    Public Const SaveDialogFilter As String = "Mtr Files(*.mtr)|*.mtr"
    ''' <summary>
    ''' Holds Save Dialog Default Extention
    ''' </summary>
    Public Const SaveDialogDefaultExt As String = ".Mtr"
    ''' <summary>
    ''' Holds the Text of Base Form
    ''' </summary>
    Public Const Text As String = "GasFlowAnalyser"
    ''' <summary>
    ''' Holds Invalid Date Format. 
    ''' </summary>
    Public Const InvalidDateFormat As String = "Invalid Date Format"
    ''' <summary>
    ''' Holds Date in Xml.
    ''' </summary>
    Public Const DateTag As String = "Date"
    ''' <summary>
    ''' Holds Year Attribute in xml.
    ''' </summary>
    Public Const YearAttribute As String = "Year"
    ''' <summary>
    ''' Holds Month Attribute in xml.
    ''' </summary>
    Public Const MonthAttribute As String = "Month"
    ''' <summary>
    ''' Holds day Attribute in xml.
    ''' </summary>
    Public Const DayAttribute As String = "Day"
    ''' <summary>
    ''' Holds Hours Attribute in xml.
    ''' </summary>
    Public Const HourAttribute As String = "Hour"
    ''' <summary>
    ''' Holds Minutes Attribute in xml.
    ''' </summary>
    Public Const MinuteAttribute As String = "Minute"
    ''' <summary>
    ''' Holds Seconds Attribute in xml.
    ''' </summary>
    Public Const SecondsAttribute As String = "Seconds"
    ''' <summary>
    ''' Holds File Size.
    ''' </summary>
    Public Const FileSize As Integer = 1000
    ''' <summary>
    ''' Holds backup Size.
    ''' </summary>
    Public Const BackUpSize As Integer = 20
    ''' <summary>
    '''   Holds the Failure while writing to xml.
    ''' </summary>
    Public Const WriteXmlError As String = "Failed to write to XML file: "
    ''' <summary>
    '''   Holds the Xml Additional tag.
    ''' </summary>
    Public Const XmlAdditionalTag As String =
        "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"""
    ''' <summary>
    '''   Holds the Measurement Tag.
    ''' </summary>
    Public Const MeasurementTag As String = "Measurement"
    ''' <summary>
    '''   Holds the Key Tag.
    ''' </summary>
    Public Const KeyAtrribute As String = "Key"
    ''' <summary>
    '''   Holds the Description Tag.
    ''' </summary>
    Public Const DescriptionTag As String = "Description"
    ''' <summary>
    '''   Holds the Value Tag.
    ''' </summary>
    Public Const ValueTag As String = "Value"
    ''' <summary>
    '''   Holds the status Tag.
    ''' </summary>
    Public Const StatusTag As String = "Status"
    ''' <summary>
    '''   Holds the Unit Tag.
    ''' </summary>
    Public Const UnitTag As String = "Unit"
    ''' <summary>
    ''' Holds Delay time for Write commands. 
    ''' </summary>
    Public Const WriteCommandDelay As Integer = 2000
    ''' <summary>
    ''' Holds Xml Type Attribute 
    ''' </summary>
    Public Const TypeAtrribute As String = "Type"
    ''' <summary>
    ''' Holds Numeric as a value for Type Attribute
    ''' </summary>
    Public Const TypeAtrributevalue As String = "Numeric"
    ''' <summary>
    ''' holds variable for wait screen control
    ''' </summary>
    Public Const WaitScreenImage2 As String = ".png"
    ''' <summary>
    ''' Starts with a space so it can follow a number, as in "5 of 120".
    ''' </summary>
    Public Const WaitScreenCounter As String = " of 120"
    ''' <summary>
    ''' Two hex digits written as text, the same form as PingCommandString.
    ''' </summary>
    Public Const ListDataStartString As String = "2A"
    ''' <summary>
    ''' Same two-hex-digit text form as ListDataStartString.
    ''' </summary>
    Public Const DownloadDataStartString As String = "24"
    ''' <summary>
    ''' holds minimum length for parsing
    ''' </summary>
    Public Const MsgMinLength As Integer = 11
    ''' <summary>
    ''' Holds maximum length for parsing
    ''' </summary>
    Public Const DeleteMsgMaxLength As Integer = 5
    Public Const RowIndex As Integer = 1
    ''' <summary>
    ''' Holds Downloaded Files Count
    ''' </summary>
    Public Const CountFilesDownloaded As String = "30143::Files are downloaded"
    ''' <summary>
    ''' Holds Application Path.
    ''' </summary>
    Public Const ApplicationPath As String = "PlugIns\GasFlowAnalyzer\"
    ''' <summary>
    ''' Holds Xml Node used for Extraction of Data.
    ''' </summary>
    Public Const DeviceSetting As String = "/DeviceCommunication/Devices/Device/DeviceSettings"
    ''' <summary>
    ''' holds serial port node
    ''' </summary>
    Public Const SerialPortSettingsNodeName As String =
        "/DeviceCommunication/Devices/Device/DeviceSettings/SerialPortSettings"
    ''' <summary>
    ''' Holds the path of the Xml node.
    ''' </summary>
    Public Const LogConfigurationNodeName As String = "/DeviceCommunication/logInfo"
    ''' <summary>
    '''   Holds the Template Mtr File name.
    ''' </summary>
    Public Const TemplateMtr As String = ".Template.mtr"
    ''' <summary>
    '''   Holds the Additional Characters to be padded left for an byte to hex conversion.
    ''' </summary>
    Public Const BytesToHexPadLeft As Char = "0"c
    ''' <summary>
    '''   Holds the Additional Characters to be padded right for an byte to hex conversion.
    ''' </summary>
    Public Const BytesToHexPadRight As Char = " "c
    ''' <summary>
    '''   Holds the Date and Time format.
    ''' </summary>
    Public Const DateTimeFormat As String = "dd/MMM/yyyy hh:mm tt"
    ''' <summary>
    '''   Holds the Start Character.
    ''' </summary>
    Public Const StartString As String = "01"
    ''' <summary>
    '''   Holds the zeros to be added.
    ''' </summary>
    Public Const AddZeroString As String = "0"
    ''' <summary>
    '''   Holds the a string to be open a square bracket.
    ''' </summary>
    Public Const OpenSquare As String = "["
    ''' <summary>
    '''   Holds the a string to be close a square bracket.
    ''' </summary>
    Public Const CloseSquare As String = "] "

    ''' <summary>
    ''' Measurement labels in the same form as the status messages above: a numeric code, "::", then
    ''' the text. The codes are not in order and do not follow the member order, so none can be
    ''' derived from another or from its position.
    ''' </summary>
    Public Const Flow As String = "20523::Flow"
    Public Const Volume As String = "20525::Volume"
    Public Const AirwayPressure As String = "20631::Airway Pressure"
    Public Const LowPressure As String = "20632::Low Pressure"
    Public Const HighPressure As String = "20633::High Pressure"
    Public Const BreathRate As String = "20529::Breath Rate"
    Public Const MinuteVolume As String = "20530::Minute Volume"
    Public Const TidalVolumeInsp As String = "20531::Tidal Volume(Insp)"
    Public Const TidalVolumeExp As String = "20532::Tidal Volume(Exp)"
    ''' <summary>
    ''' The text itself holds a colon. Splitting at the first "::" gives "20533" and "I:E Ratio",
    ''' while splitting at each single colon would also cut the text.
    ''' </summary>
    Public Const IERatio As String = "20533::I:E Ratio"
    Public Const InspiratoryTime As String = "20534::Inspiratory Time"
    Public Const InspiratoryHoldTime As String = "20535::Inspiratory Hold Time"
    Public Const ExpiratoryTime As String = "20536::Expiratory Time"
    Public Const ExpiratoryHoldTime As String = "20537::Expiratory Hold Time"
    Public Const PeekInspiratoryPressure As String = "20538::Peek Inspiratory Pressure"
    Public Const InspiratoryPausePressure As String = "20539::Inspiratory Pause Pressure"
    Public Const MeanAirwayPressure As String = "20540::Mean Airway Pressure"
    Public Const PositiveEndExpiratoryPressure As String = "20543::Positive End-Expiratory Pressure"
    Public Const AssistPressure As String = "20544::Assist Pressure"
    Public Const MinimumPressure As String = "20545::Minimum Pressure"
    Public Const PeekInspiratoryFlow As String = "20546::Peek Inspiratory Flow"
    Public Const PeekExpiratoryFlow As String = "20547::Peek Expiratory FLow"
    Public Const BaseFlow As String = "20548::Base Flow"
    Public Const LungCompliance As String = "20549::Lung Compliance"
    Public Const OxygenLevel As String = "20550::Oxygen Level"
    Public Const BarometricPressure As String = "20551::Barometric Pressure"
    ''' <summary>
    ''' Uses code 20184, outside the 205xx and 206xx codes around it.
    ''' </summary>
    Public Const AmbientTemperature As String = "20184::Ambient Temperature"
    Public Const GasTemperatureIE As String = "20617::Gas Temperature I and E"
    Public Const RelativeHumidityIE As String = "20618 ::Relative Humidity I and E"
    Public Const GasViscosityIE As String = "20619::Gas Viscosity I and E"
    Public Const GasMolecularWeightIE As String = "20620::Gas Molecular Weight I and E"
    Public Const GasType As String = "20621::Gas Type"
    Public Const CorrectionMode As String = "20623::Correction Mode"
    Public Const BreathDetectionMode As String = "20624::Breath Detection Mode"
    Public Const BreathDetectThreshold As String = "20625::Breath Detect Threshold"
    Public Const ZeroMode As String = "20625::Zero Mode"
    Public Const ActualPressure As String = "20626::Actual Pressure"
    Public Const LeakRate As String = "20627::Leak Rate"
    ''' <summary>
    ''' These four label a statistic of a measurement rather than a measurement. Their texts have no
    ''' space, as in "CurrentValue".
    ''' </summary>
    Public Const Current As String = "20628::CurrentValue"
    ''' <summary>
    ''' Code 20507 sits apart from the 2062x codes of its neighbours.
    ''' </summary>
    Public Const Min As String = "20507::MinValue"
    Public Const Max As String = "20629::MaxValue"
    Public Const Average As String = "20630::AverageValue"


    ''' <summary>
    '''   Holds the comport string.
    ''' </summary>
    Public Const Port As String = "COM"

    ''' <summary>
    '''   Holds the PlugIn information.
    ''' </summary>
    Public Const Information As String = "Information: "
    ''' <summary>
    '''   Holds the information of sender details.
    ''' </summary>
    Public Const SenderString As String = " Sender: "
    ''' <summary>
    '''   Holds the PlugIn warning string.
    ''' </summary>
    Public Const WarningString As String = "Warning: "
    ''' <summary>
    '''   Holds the PlugIn time string.
    ''' </summary>
    Public Const TimeString As String = " Time: "
    ''' <summary>
    '''   Holds the PlugIn error string.
    ''' </summary>
    Public Const ExceptionString As String = "Exception: "
    ''' <summary>
    '''   Holds the PlugIn Path String
    ''' </summary>
    Public Const PlugInPath As String = "Software\Fluke\ansur\VTPlus"
    ''' <summary>
    '''   Holds the PlugIn BackSlash Delimiter
    ''' </summary>
    Public Const BackSlashDelimiter As String = "\"


    ''' <summary>
    ''' Holds Xml File Name
    ''' </summary>
    ''' <remarks></remarks>
     Private Shared xmlFileName As String

    ''' <summary>
    ''' Private LanguageSet Object 
    ''' </summary>
    ''' <remarks></remarks>
    Private ansurLngObj As CLanguageSet

    ''' <summary>
    '''   Gets or sets an XML file.
    ''' </summary>
     ''' <value></value>
     ''' <returns>Returns a xml file.</returns>
     ''' <remarks></remarks>
    Public Shared Property XmlFile() As String
        Get
            ' Shared, so one value serves every instance in the process. It is Nothing until first
            ' set.
            Return xmlFileName
        End Get
        Set(ByVal value As String)
            xmlFileName = value
        End Set
    End Property

    ''' <summary>
    ''' clsAnsurLangSet object variable
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LanguageSet() As CLanguageSet
        Get
            ' Held per instance, unlike XmlFile, and Nothing until assigned.
            Return ansurLngObj
        End Get
        Set(ByVal value As CLanguageSet)
            ansurLngObj = value
        End Set
    End Property

End Class
