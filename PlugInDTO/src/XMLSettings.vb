' Maps a device settings XML document onto objects that System.Xml.Serialization.XmlSerializer can
' read and write, with DeviceSettings as the document root. Each property on DeviceSettings
' becomes a child element, and the class behind that property holds the element's attributes.
' SerialPortSettings and VTMobileFileCommands nest one level further. The classes only store
' values, so each field's type decides what text the file may contain: Byte takes 0 to 255,
' UInteger takes larger non-negative numbers, and String takes any text unchanged. DeviceSettings
' passes all but one of its child objects through IDeviceSettings.
Option Strict Off
Option Explicit On

Imports System

''' <summary>
''' The root element must be named DeviceSettings and carry no namespace, because XmlRoot sets an
''' empty namespace. With IsNullable false, a Nothing root is never written as an xsi:nil element.
''' Serializable lets runtime formatters copy the private fields directly. DebuggerStepThrough makes
''' the debugger step over these plain accessors, here and in every class below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class DeviceSettings
    Inherits Object
    Implements IDeviceSettings
    
    ''' <summary>
    ''' Each of these child references stays Nothing when its element is missing from the file. The
    ''' shown code creates no defaults, so callers must check for Nothing before they read a nested
    ''' value such as StartCommand.cmd.
    ''' </summary>
    Private serialPortSettingsField As DeviceSettingsSerialPortSettings
    
    Private startCommandField As DeviceSettingsStartCommand
    
    Private endCommandField As DeviceSettingsEndCommand
    
    Private pingCommandField As DeviceSettingsPingCommand
    
    Private vTPlusVersionField As DeviceSettingsVTPlusVersion
    
    Private vTMobileField As DeviceSettingsVTMobile
    
    Private vTMobileFileCommandsField As DeviceSettingsVTMobileFileCommands
    
    Private versionStringField As DeviceSettingsVersionString
    
    Private serialNumberStringField As DeviceSettingsSerialNumberString
    
    Private setStatusStringField As DeviceSettingsSetStatusString
    
    Private setFlowRangeCmdField As DeviceSettingsSetFlowRangeCmd
    
    Private setGasTemperatureCmdField As DeviceSettingsSetGasTemperatureCmd
    
    Private setViscosityCmdField As DeviceSettingsSetViscosityCmd
    
    Private setMolecularWeightCmdField As DeviceSettingsSetMolecularWeightCmd
    
    Private setRelativeHumidityCmdField As DeviceSettingsSetRelativeHumidityCmd
    
    Private setCorrectionModeCmdField As DeviceSettingsSetCorrectionModeCmd
    
    Private setBreathDetectModeCmdField As DeviceSettingsSetBreathDetectModeCmd
    
    Private setBreathDetectTHCmdField As DeviceSettingsSetBreathDetectTHCmd
    
    Private setGasTypeCmdField As DeviceSettingsSetGasTypeCmd
    
    Private setZeroModeCmdField As DeviceSettingsSetZeroModeCmd
    
    Private setSerailModeCmdField As DeviceSettingsSetSerailModeCmd
    
    ''' <summary>
    ''' None of these properties has XmlAttribute, so the serializer treats each one as a child
    ''' element named exactly after the property. The class behind the property then reads that
    ''' element's attributes. Renaming a property changes which element it binds to, and old files
    ''' stop loading into it without any error.
    ''' </summary>
    Public Property SerialPortSettings() As DeviceSettingsSerialPortSettings Implements IDeviceSettings.SerialPortSettings
        Get
            Return Me.serialPortSettingsField
        End Get
        Set
            Me.serialPortSettingsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' When this is written back out, a property left as Nothing produces no element at all, not an
    ''' empty one. A load and save round trip therefore drops sections that were never present.
    ''' </summary>
    Public Property StartCommand() As DeviceSettingsStartCommand Implements IDeviceSettings.StartCommand
        Get
            Return Me.startCommandField
        End Get
        Set
            Me.startCommandField = value
        End Set
    End Property
    
    Public Property EndCommand() As DeviceSettingsEndCommand Implements IDeviceSettings.EndCommand
        Get
            Return Me.endCommandField
        End Get
        Set
            Me.endCommandField = value
        End Set
    End Property
    
    Public Property PingCommand() As DeviceSettingsPingCommand Implements IDeviceSettings.PingCommand
        Get
            Return Me.pingCommandField
        End Get
        Set
            Me.pingCommandField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XML names are case-sensitive, so this property matches only an element spelled vTPlusVersion
    ''' with a lowercase v. An element written as VTPlusVersion is skipped without error, and the
    ''' property stays Nothing.
    ''' </summary>
    Public Property vTPlusVersion() As DeviceSettingsVTPlusVersion Implements IDeviceSettings.vTPlusVersion
        Get
            Return Me.vTPlusVersionField
        End Get
        Set
            Me.vTPlusVersionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' vTMobile also begins with a lowercase v, while the next property, VTMobileFileCommands,
    ''' begins with an uppercase V. The file must follow each spelling exactly.
    ''' </summary>
    Public Property vTMobile() As DeviceSettingsVTMobile Implements IDeviceSettings.vTMobile
        Get
            Return Me.vTMobileField
        End Get
        Set
            Me.vTMobileField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is the only property on DeviceSettings that has no Implements clause. Code that holds
    ''' the object as IDeviceSettings therefore cannot reach the file commands and must cast to
    ''' DeviceSettings first.
    ''' </summary>
    Public Property VTMobileFileCommands() As DeviceSettingsVTMobileFileCommands
        Get
            Return Me.vTMobileFileCommandsField
        End Get
        Set
            Me.vTMobileFileCommandsField = value
        End Set
    End Property
    
    Public Property versionString() As DeviceSettingsVersionString Implements IDeviceSettings.versionString
        Get
            Return Me.versionStringField
        End Get
        Set
            Me.versionStringField = value
        End Set
    End Property
    
    Public Property SerialNumberString() As DeviceSettingsSerialNumberString Implements IDeviceSettings.SerialNumberString
        Get
            Return Me.serialNumberStringField
        End Get
        Set
            Me.serialNumberStringField = value
        End Set
    End Property
    
    Public Property SetStatusString() As DeviceSettingsSetStatusString Implements IDeviceSettings.SetStatusString
        Get
            Return Me.setStatusStringField
        End Get
        Set
            Me.setStatusStringField = value
        End Set
    End Property
    
    Public Property SetFlowRangeCmd() As DeviceSettingsSetFlowRangeCmd Implements IDeviceSettings.SetFlowRangeCmd
        Get
            Return Me.setFlowRangeCmdField
        End Get
        Set
            Me.setFlowRangeCmdField = value
        End Set
    End Property
    
    Public Property SetGasTemperatureCmd() As DeviceSettingsSetGasTemperatureCmd Implements IDeviceSettings.SetGasTemperatureCmd
        Get
            Return Me.setGasTemperatureCmdField
        End Get
        Set
            Me.setGasTemperatureCmdField = value
        End Set
    End Property
    
    Public Property SetViscosityCmd() As DeviceSettingsSetViscosityCmd Implements IDeviceSettings.SetViscosityCmd
        Get
            Return Me.setViscosityCmdField
        End Get
        Set
            Me.setViscosityCmdField = value
        End Set
    End Property
    
    Public Property SetMolecularWeightCmd() As DeviceSettingsSetMolecularWeightCmd Implements IDeviceSettings.SetMolecularWeightCmd
        Get
            Return Me.setMolecularWeightCmdField
        End Get
        Set
            Me.setMolecularWeightCmdField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike its Set*Cmd neighbours, this name starts with a lowercase s. The matching element
    ''' must therefore be named setRelativeHumidityCmd.
    ''' </summary>
    Public Property setRelativeHumidityCmd() As DeviceSettingsSetRelativeHumidityCmd Implements IDeviceSettings.setRelativeHumidityCmd
        Get
            Return Me.setRelativeHumidityCmdField
        End Get
        Set
            Me.setRelativeHumidityCmdField = value
        End Set
    End Property
    
    Public Property SetCorrectionModeCmd() As DeviceSettingsSetCorrectionModeCmd Implements IDeviceSettings.SetCorrectionModeCmd
        Get
            Return Me.setCorrectionModeCmdField
        End Get
        Set
            Me.setCorrectionModeCmdField = value
        End Set
    End Property
    
    Public Property SetBreathDetectModeCmd() As DeviceSettingsSetBreathDetectModeCmd Implements IDeviceSettings.SetBreathDetectModeCmd
        Get
            Return Me.setBreathDetectModeCmdField
        End Get
        Set
            Me.setBreathDetectModeCmdField = value
        End Set
    End Property
    
    Public Property SetBreathDetectTHCmd() As DeviceSettingsSetBreathDetectTHCmd Implements IDeviceSettings.SetBreathDetectTHCmd
        Get
            Return Me.setBreathDetectTHCmdField
        End Get
        Set
            Me.setBreathDetectTHCmdField = value
        End Set
    End Property
    
    Public Property SetGasTypeCmd() As DeviceSettingsSetGasTypeCmd Implements IDeviceSettings.SetGasTypeCmd
        Get
            Return Me.setGasTypeCmdField
        End Get
        Set
            Me.setGasTypeCmdField = value
        End Set
    End Property
    
    Public Property SetZeroModeCmd() As DeviceSettingsSetZeroModeCmd Implements IDeviceSettings.SetZeroModeCmd
        Get
            Return Me.setZeroModeCmdField
        End Get
        Set
            Me.setZeroModeCmdField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element is bound under the property name exactly as spelled here, SetSerailModeCmd. Both
    ''' the XML and IDeviceSettings depend on that spelling, so the three must change together.
    ''' </summary>
    Public Property SetSerailModeCmd() As DeviceSettingsSetSerailModeCmd Implements IDeviceSettings.SetSerailModeCmd
        Get
            Return Me.setSerailModeCmdField
        End Get
        Set
            Me.setSerailModeCmdField = value
        End Set
    End Property
End Class

''' <summary>
''' AnonymousType means this class has no named type of its own in the schema. It describes only the
''' contents of the SerialPortSettings element under DeviceSettings.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSerialPortSettings
    
    ''' <summary>
    ''' PortSettings is read as a nested child element of SerialPortSettings rather than as an
    ''' attribute. Its own attributes are listed in DeviceSettingsSerialPortSettingsPortSettings
    ''' below.
    ''' </summary>
    Private portSettingsField As DeviceSettingsSerialPortSettingsPortSettings
    
    ''' <summary>
    ''' UInteger holds rates above 65535 such as 115200. A BaudRate attribute that is negative, or
    ''' not a plain decimal integer, makes deserialization of the whole file throw.
    ''' </summary>
    Private baudRateField As UInteger
    
    ''' <summary>
    ''' DataBits, StopBits and Parity are kept as raw numbers from 0 to 255. No conversion to a
    ''' serial port enumeration happens in this class, so any code that opens a port must map them
    ''' itself.
    ''' </summary>
    Private dataBitsField As Byte
    
    Private stopBitsField As Byte
    
    Private parityField As Byte
    
    ''' <summary>
    ''' HandShake is free text and stays Nothing when the attribute is absent, while the Byte fields
    ''' above fall back to 0 in that case.
    ''' </summary>
    Private handShakeField As String
    
    Public Property PortSettings() As DeviceSettingsSerialPortSettingsPortSettings
        Get
            Return Me.portSettingsField
        End Get
        Set
            Me.portSettingsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The serializer reads this as an attribute on the SerialPortSettings element. For example,
    ''' BaudRate="115200" loads as the UInteger 115200, and a missing attribute leaves 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BaudRate() As UInteger
        Get
            Return Me.baudRateField
        End Get
        Set
            Me.baudRateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each Byte attribute must be a decimal integer from 0 to 255. For example, DataBits="8" gives
    ''' 8, while DataBits="256" overflows Byte and stops the whole document from loading.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DataBits() As Byte
        Get
            Return Me.dataBitsField
        End Get
        Set
            Me.dataBitsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StopBits() As Byte
        Get
            Return Me.stopBitsField
        End Get
        Set
            Me.stopBitsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Parity() As Byte
        Get
            Return Me.parityField
        End Get
        Set
            Me.parityField = value
        End Set
    End Property
    
    ''' <summary>
    ''' On save, a HandShake value of Nothing is left out of the element, while the Byte attributes
    ''' above are always written, even when they are 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property HandShake() As String
        Get
            Return Me.handShakeField
        End Get
        Set
            Me.handShakeField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSerialPortSettingsPortSettings
    
    ''' <summary>
    ''' Every property of this class is an XML attribute on the PortSettings element. Absent Byte
    ''' attributes read as 0 and absent String attributes as Nothing, so the caller cannot tell a
    ''' missing timeout from one set to 0.
    ''' </summary>
    Private carriageReturnField As Byte
    
    ''' <summary>
    ''' NumberofRetry is a String here but a Byte in the three file command classes.
    ''' NumberofRetry="3" stays as the text 3 for the caller to convert, and a non-numeric value
    ''' still loads here without error.
    ''' </summary>
    Private numberofRetryField As String
    
    ''' <summary>
    ''' The timeouts and delays are Bytes, so the file can give none of them a value above 255 in
    ''' whatever unit the consuming code applies.
    ''' </summary>
    Private readTimeoutField As Byte
    
    Private writeTimeoutField As Byte
    
    Private writeCommandDelayField As Byte
    
    Private readCommandDelayField As Byte
    
    ''' <summary>
    ''' ACK and NACK are read as decimal numbers, not as characters or hex. ACK="6" loads as the
    ''' byte 6, while a value such as 0x06 fails to parse and aborts the load.
    ''' </summary>
    Private aCKField As Byte
    
    Private nACKField As Byte
    
    Private nACKDelayField As Byte
    
    Private responseDelayField As Byte
    
    ''' <summary>
    ''' RewriteAttempts, ResendAttempts and PingRetry are separate counts, each limited to 0 to 255.
    ''' Nothing in this class links them to one another or to NumberofRetry.
    ''' </summary>
    Private rewriteAttemptsField As Byte
    
    Private resendAttemptsField As Byte
    
    ''' <summary>
    ''' PingCmd, DefaultPort, PingRec and PingDelay are strings and are passed through without
    ''' trimming or checking. PingDelay is text even though the other delays in this class are
    ''' Bytes.
    ''' </summary>
    Private pingCmdField As String
    
    Private defaultPortField As String
    
    Private pingRecField As String
    
    Private pingDelayField As String
    
    Private pingRetryField As Byte
    
    ''' <summary>
    ''' StartString, ParameterString, StatusString and SignalString are numbers despite their names.
    ''' Each one must be a decimal value from 0 to 255 in the file.
    ''' </summary>
    Private startStringField As Byte
    
    Private parameterStringField As Byte
    
    Private statusStringField As Byte
    
    Private signalStringField As Byte
    
    ''' <summary>
    ''' CarriageReturn is held as a number from 0 to 255 rather than as a character, so the file
    ''' gives its decimal value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CarriageReturn() As Byte
        Get
            Return Me.carriageReturnField
        End Get
        Set
            Me.carriageReturnField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumberofRetry() As String
        Get
            Return Me.numberofRetryField
        End Get
        Set
            Me.numberofRetryField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ReadTimeout() As Byte
        Get
            Return Me.readTimeoutField
        End Get
        Set
            Me.readTimeoutField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property WriteTimeout() As Byte
        Get
            Return Me.writeTimeoutField
        End Get
        Set
            Me.writeTimeoutField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property WriteCommandDelay() As Byte
        Get
            Return Me.writeCommandDelayField
        End Get
        Set
            Me.writeCommandDelayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ReadCommandDelay() As Byte
        Get
            Return Me.readCommandDelayField
        End Get
        Set
            Me.readCommandDelayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ACK() As Byte
        Get
            Return Me.aCKField
        End Get
        Set
            Me.aCKField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NACK() As Byte
        Get
            Return Me.nACKField
        End Get
        Set
            Me.nACKField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NACKDelay() As Byte
        Get
            Return Me.nACKDelayField
        End Get
        Set
            Me.nACKDelayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ResponseDelay() As Byte
        Get
            Return Me.responseDelayField
        End Get
        Set
            Me.responseDelayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RewriteAttempts() As Byte
        Get
            Return Me.rewriteAttemptsField
        End Get
        Set
            Me.rewriteAttemptsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ResendAttempts() As Byte
        Get
            Return Me.resendAttemptsField
        End Get
        Set
            Me.resendAttemptsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Whatever text the file holds for PingCmd is returned unchanged. No escaping or decoding
    ''' happens in this class.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PingCmd() As String
        Get
            Return Me.pingCmdField
        End Get
        Set
            Me.pingCmdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PingRec() As String
        Get
            Return Me.pingRecField
        End Get
        Set
            Me.pingRecField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PingDelay() As String
        Get
            Return Me.pingDelayField
        End Get
        Set
            Me.pingDelayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PingRetry() As Byte
        Get
            Return Me.pingRetryField
        End Get
        Set
            Me.pingRetryField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StartString() As Byte
        Get
            Return Me.startStringField
        End Get
        Set
            Me.startStringField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParameterString() As Byte
        Get
            Return Me.parameterStringField
        End Get
        Set
            Me.parameterStringField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StatusString() As Byte
        Get
            Return Me.statusStringField
        End Get
        Set
            Me.statusStringField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SignalString() As Byte
        Get
            Return Me.signalStringField
        End Get
        Set
            Me.signalStringField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DefaultPort is declared as the last property, while its field sits among the others. XML
    ''' attribute order carries no meaning, so this position does not affect reading.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultPort() As String
        Get
            Return Me.defaultPortField
        End Get
        Set
            Me.defaultPortField = value
        End Set
    End Property
End Class

''' <summary>
''' The StartCommand element carries a single cmd attribute holding text. It stays Nothing when the
''' attribute is absent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsStartCommand
    
    ''' <summary>
    ''' The attribute name is the lowercase cmd, to match the property. SetFlowRangeCmd and
    ''' SetGasTemperatureCmd instead expect an attribute written as Cmd.
    ''' </summary>
    Private cmdField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set
            Me.cmdField = value
        End Set
    End Property
End Class

''' <summary>
''' EndCommand has the same shape as StartCommand, but its cmd is a Byte. So cmd="abc" loads for
''' StartCommand yet makes the whole load fail here, and an absent cmd reads as 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsEndCommand
    
    Private cmdField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property cmd() As Byte
        Get
            Return Me.cmdField
        End Get
        Set
            Me.cmdField = value
        End Set
    End Property
End Class

''' <summary>
''' PingCommand groups a command text, a Length and a Commanddelay. VersionString,
''' SerialNumberString and SetStatusString repeat this shape but are separate types, so a change to
''' one does not carry over to the others.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsPingCommand
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    Private commanddelayField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set
            Me.cmdField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This attribute is the capitalised Length, as in SetStatusString. VersionString and
    ''' SerialNumberString expect a lowercase length, and the serializer does not treat the two
    ''' spellings as the same.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set
            Me.lengthField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The attribute name Commanddelay has a lowercase d, and every class below that has this
    ''' property uses that same spelling.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Commanddelay() As Byte
        Get
            Return Me.commanddelayField
        End Get
        Set
            Me.commanddelayField = value
        End Set
    End Property
End Class

''' <summary>
''' The version is kept as free text, so the file may hold any format without a parse failure.
''' Comparing versions is left to the caller.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTPlusVersion
    
    Private versionField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property version() As String
        Get
            Return Me.versionField
        End Get
        Set
            Me.versionField = value
        End Set
    End Property
End Class

''' <summary>
''' vTMobile has the same shape as vTPlusVersion but is its own type, read from a separate element,
''' and both use a lowercase version attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTMobile
    
    Private versionField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property version() As String
        Get
            Return Me.versionField
        End Get
        Set
            Me.versionField = value
        End Set
    End Property
End Class

''' <summary>
''' VTMobileFileCommands has no attributes of its own. It only holds three child elements, and any
''' of them may be missing and left as Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTMobileFileCommands
    
    ''' <summary>
    ''' All three fields use classes with the same four attributes. Keeping them as separate classes
    ''' lets one command's shape change without touching the others.
    ''' </summary>
    Private fileListCommandField As DeviceSettingsVTMobileFileCommandsFileListCommand
    
    Private fileDownloadCommandField As DeviceSettingsVTMobileFileCommandsFileDownloadCommand
    
    Private fileDeleteCommandField As DeviceSettingsVTMobileFileCommandsFileDeleteCommand
    
    Public Property FileListCommand() As DeviceSettingsVTMobileFileCommandsFileListCommand
        Get
            Return Me.fileListCommandField
        End Get
        Set
            Me.fileListCommandField = value
        End Set
    End Property
    
    Public Property FileDownloadCommand() As DeviceSettingsVTMobileFileCommandsFileDownloadCommand
        Get
            Return Me.fileDownloadCommandField
        End Get
        Set
            Me.fileDownloadCommandField = value
        End Set
    End Property
    
    Public Property FileDeleteCommand() As DeviceSettingsVTMobileFileCommandsFileDeleteCommand
        Get
            Return Me.fileDeleteCommandField
        End Get
        Set
            Me.fileDeleteCommandField = value
        End Set
    End Property
End Class

''' <summary>
''' Each file command is described by IndexCode and CodeType as text, plus ListCmd and NumberofRetry
''' as numbers from 0 to 255.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTMobileFileCommandsFileListCommand
    
    Private indexCodeField As String
    
    ''' <summary>
    ''' ListCmd must be a decimal number in the file, for example ListCmd="5".
    ''' </summary>
    Private listCmdField As Byte
    
    Private codeTypeField As String
    
    ''' <summary>
    ''' In this class NumberofRetry is a Byte, so NumberofRetry="3" is parsed as the number 3. A
    ''' non-numeric value fails the load, unlike the String property of the same name in
    ''' PortSettings.
    ''' </summary>
    Private numberofRetryField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property IndexCode() As String
        Get
            Return Me.indexCodeField
        End Get
        Set
            Me.indexCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListCmd() As Byte
        Get
            Return Me.listCmdField
        End Get
        Set
            Me.listCmdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CodeType() As String
        Get
            Return Me.codeTypeField
        End Get
        Set
            Me.codeTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumberofRetry() As Byte
        Get
            Return Me.numberofRetryField
        End Get
        Set
            Me.numberofRetryField = value
        End Set
    End Property
End Class

''' <summary>
''' The download command keeps the attribute name ListCmd, the same as the list command. Its XML is
''' therefore written with identical attribute names under a different element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTMobileFileCommandsFileDownloadCommand
    
    Private indexCodeField As String
    
    Private listCmdField As Byte
    
    Private codeTypeField As String
    
    Private numberofRetryField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property IndexCode() As String
        Get
            Return Me.indexCodeField
        End Get
        Set
            Me.indexCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListCmd() As Byte
        Get
            Return Me.listCmdField
        End Get
        Set
            Me.listCmdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CodeType() As String
        Get
            Return Me.codeTypeField
        End Get
        Set
            Me.codeTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumberofRetry() As Byte
        Get
            Return Me.numberofRetryField
        End Get
        Set
            Me.numberofRetryField = value
        End Set
    End Property
End Class

''' <summary>
''' The delete command is read the same way as the other two file commands, from its own
''' FileDeleteCommand element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTMobileFileCommandsFileDeleteCommand
    
    Private indexCodeField As String
    
    Private listCmdField As Byte
    
    Private codeTypeField As String
    
    ''' <summary>
    ''' As in the other two file command classes, an absent NumberofRetry reads as 0, which the
    ''' caller must tell apart from an intended value.
    ''' </summary>
    Private numberofRetryField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property IndexCode() As String
        Get
            Return Me.indexCodeField
        End Get
        Set
            Me.indexCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListCmd() As Byte
        Get
            Return Me.listCmdField
        End Get
        Set
            Me.listCmdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CodeType() As String
        Get
            Return Me.codeTypeField
        End Get
        Set
            Me.codeTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumberofRetry() As Byte
        Get
            Return Me.numberofRetryField
        End Get
        Set
            Me.numberofRetryField = value
        End Set
    End Property
End Class

''' <summary>
''' VersionString reads the same three attributes as PingCommand, but its length attribute is all
''' lowercase.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVersionString
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    Private commanddelayField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set
            Me.cmdField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The lowercase length here binds only to an attribute spelled length. A file that writes
    ''' Length leaves this value at 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set
            Me.lengthField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Commanddelay() As Byte
        Get
            Return Me.commanddelayField
        End Get
        Set
            Me.commanddelayField = value
        End Set
    End Property
End Class

''' <summary>
''' SerialNumberString matches VersionString exactly, including the lowercase length attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSerialNumberString
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    Private commanddelayField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set
            Me.cmdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set
            Me.lengthField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Commanddelay() As Byte
        Get
            Return Me.commanddelayField
        End Get
        Set
            Me.commanddelayField = value
        End Set
    End Property
End Class

''' <summary>
''' SetStatusString uses the capitalised Length, like PingCommand, not the lowercase form used by
''' the two classes above.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSetStatusString
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    Private commanddelayField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set
            Me.cmdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set
            Me.lengthField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Commanddelay() As Byte
        Get
            Return Me.commanddelayField
        End Get
        Set
            Me.commanddelayField = value
        End Set
    End Property
End Class

''' <summary>
''' SetFlowRangeCmd holds identifiers, timing, command text and a low and high flow range for one
''' command, all as attributes on a single element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSetFlowRangeCmd
    
    ''' <summary>
    ''' DeviceTypeID is a number from 0 to 255, while ParamID is kept as text. The file may
    ''' therefore write ParamID in any form the consumer expects.
    ''' </summary>
    Private deviceTypeIDField As Byte
    
    Private paramIDField As String
    
    ''' <summary>
    ''' These NACKDelay and ResponseDelay values belong to this command only. They are read
    ''' separately from the same-named attributes in PortSettings, and nothing here reconciles the
    ''' two sets.
    ''' </summary>
    Private nACKDelayField As Byte
    
    Private responseDelayField As Byte
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    ''' <summary>
    ''' FlowRangeLow and FlowRangeHigh are each checked only against the Byte range. For example,
    ''' Low="200" with High="10" still loads, because no check compares the two.
    ''' </summary>
    Private flowRangeLowField As Byte
    
    Private flowRangeHighField As Byte
    
    ''' <summary>
    ''' FlowRangeRec is text and is returned exactly as stored.
    ''' </summary>
    Private flowRangeRecField As String
    
    Private commanddelayField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DeviceTypeID() As Byte
        Get
            Return Me.deviceTypeIDField
        End Get
        Set
            Me.deviceTypeIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NACKDelay() As Byte
        Get
            Return Me.nACKDelayField
        End Get
        Set
            Me.nACKDelayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ResponseDelay() As Byte
        Get
            Return Me.responseDelayField
        End Get
        Set
            Me.responseDelayField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This command text is read from an attribute spelled Cmd, with an uppercase C.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set
            Me.cmdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set
            Me.lengthField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FlowRangeLow() As Byte
        Get
            Return Me.flowRangeLowField
        End Get
        Set
            Me.flowRangeLowField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FlowRangeHigh() As Byte
        Get
            Return Me.flowRangeHighField
        End Get
        Set
            Me.flowRangeHighField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FlowRangeRec() As String
        Get
            Return Me.flowRangeRecField
        End Get
        Set
            Me.flowRangeRecField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Commanddelay() As Byte
        Get
            Return Me.commanddelayField
        End Get
        Set
            Me.commanddelayField = value
        End Set
    End Property
End Class

''' <summary>
''' Apart from NACKDelay, ResponseDelay, Length and Commanddelay, every value in
''' SetGasTemperatureCmd is text. Temperatures in any number format load without a parse failure and
''' must be converted by the caller.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSetGasTemperatureCmd
    
    Private paramIDField As String
    
    Private nACKDelayField As Byte
    
    Private responseDelayField As Byte
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    ''' <summary>
    ''' TempInsp, TempExp and TempAmb are three separate attributes. Each one stays Nothing when its
    ''' attribute is absent.
    ''' </summary>
    Private tempInspField As String
    
    Private tempExpField As String
    
    Private tempAmbField As String
    
    ''' <summary>
    ''' Value1 and Value are two distinct attributes of the element, each with its own field.
    ''' </summary>
    Private value1Field As String
    
    Private valueField As String
    
    Private gasTempRecField As String
    
    Private commanddelayField As Byte
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NACKDelay() As Byte
        Get
            Return Me.nACKDelayField
        End Get
        Set
            Me.nACKDelayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ResponseDelay() As Byte
        Get
            Return Me.responseDelayField
        End Get
        Set
            Me.responseDelayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set
            Me.cmdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set
            Me.lengthField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TempInsp() As String
        Get
            Return Me.tempInspField
        End Get
        Set
            Me.tempInspField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TempExp() As String
        Get
            Return Me.tempExpField
        End Get
        Set
            Me.tempExpField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TempAmb() As String
        Get
            Return Me.tempAmbField
        End Get
        Set
            Me.tempAmbField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Value1() As String
        Get
            Return Me.value1Field
        End Get
        Set
            Me.value1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' A property named Value can still be set correctly. Inside its Set, value refers to the
    ''' incoming parameter rather than to the property, so the assignment stores the new value and
    ''' does not call itself.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' GasTempRec is text and is returned unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property GasTempRec() As String
        Get
            Return Me.gasTempRecField
        End Get
        Set
            Me.gasTempRecField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Commanddelay is a Byte like in the other command classes, so a value above 255 makes the
    ''' whole document fail to load.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Commanddelay() As Byte
        Get
            Return Me.commanddelayField
        End Get
        Set
            Me.commanddelayField = value
        End Set
    End Property
End Class
