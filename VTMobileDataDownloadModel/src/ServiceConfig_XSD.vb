
''' <summary>
''' Maps an XML settings document onto an object tree for System.Xml.Serialization.XmlSerializer.
''' DeviceSettings is the root element, each of its object-typed properties becomes a child element
''' named after that property, and each leaf class keeps its values as attributes on its element.
''' Deserializing creates a nested object only for child elements that are present, so an absent
''' section leaves its property Nothing and callers must check before reading through it. Six root
''' properties implement IDeviceSettings; the parameter commands and Text are reachable only through
''' the concrete class. There is no logic beyond field storage, so the serializer's type conversion
''' is the only validation: Byte attributes take whole numbers from 0 to 255, and unparsable text
''' makes Deserialize throw InvalidOperationException.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class DeviceSettings
    Implements IDeviceSettings
    
    ''' <summary>
    ''' Backs the SerialPortSettings child element. The XmlRoot on DeviceSettingsSerialPortSettings
    ''' does not apply here, so the nested element is named after this property.
    ''' </summary>
    Private serialPortSettingsField As DeviceSettingsSerialPortSettings
    
    Private startCommandField As DeviceSettingsStartCommand
    
    ''' <summary>
    ''' Unlike the start command's text cmd, the end command's cmd is a Byte. cmd="13" loads, but
    ''' any non-numeric or multi-character value fails the whole Deserialize, not just this section.
    ''' </summary>
    Private endCommandField As DeviceSettingsEndCommand
    
    ''' <summary>
    ''' Its own cmd, Length and WriteTimeOut are separate from the PingCmd, PingRec, PingDelay and
    ''' PingRetry attributes on PortSettings, and nothing in these classes copies values between the
    ''' two.
    ''' </summary>
    Private pingCommandField As DeviceSettingsPingCommand
    
    ''' <summary>
    ''' Holds three sibling sections, for list, download and delete, that share one attribute
    ''' layout.
    ''' </summary>
    Private vTMobileFileCommandsField As DeviceSettingsVTMobileFileCommands
    
    ''' <summary>
    ''' SetStatusString has the same three attributes as PingCommand but is a distinct type, so
    ''' changing one class's attributes leaves the other element's format unchanged.
    ''' </summary>
    Private setStatusStringField As DeviceSettingsSetStatusString
    
    ''' <summary>
    ''' This field and the parameter-command fields after it back properties with no Implements
    ''' clause, so code that holds only an IDeviceSettings reference cannot reach them.
    ''' </summary>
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
    ''' Backing array for Text. Each run of character data written directly inside DeviceSettings,
    ''' outside its child elements, is stored here.
    ''' </summary>
    Private textField() As String
    
    ''' <summary>
    ''' An XML file without a SetFlowRangeCmd element leaves this Nothing. Reading FlowRangeLow
    ''' through it then raises NullReferenceException, so check it first.
    ''' </summary>
    Public Property SetFlowRangeCmd() As DeviceSettingsSetFlowRangeCmd
        Get
            Return Me.setFlowRangeCmdField
        End Get
        Set
            Me.setFlowRangeCmdField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning replaces the whole object, so attribute values changed on the previous instance do
    ''' not carry over to the new one.
    ''' </summary>
    Public Property SetGasTemperatureCmd() As DeviceSettingsSetGasTemperatureCmd
        Get
            Return Me.setGasTemperatureCmdField
        End Get
        Set
            Me.setGasTemperatureCmdField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Before Serialize, assigning Nothing here omits the SetViscosityCmd element from the output
    ''' entirely, rather than writing an empty element.
    ''' </summary>
    Public Property SetViscosityCmd() As DeviceSettingsSetViscosityCmd
        Get
            Return Me.setViscosityCmdField
        End Get
        Set
            Me.setViscosityCmdField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' The getter returns the stored instance itself, not a copy, so edits made through the
    ''' returned object are seen by every later reader of this DeviceSettings.
    ''' </summary>
    Public Property SetMolecularWeightCmd() As DeviceSettingsSetMolecularWeightCmd
        Get
            Return Me.setMolecularWeightCmdField
        End Get
        Set
            Me.setMolecularWeightCmdField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' The property name starts with a lowercase s, so the element must be spelled
    ''' setRelativeHumidityCmd. An element written SetRelativeHumidityCmd does not bind; the
    ''' serializer skips it as unknown, and this property stays Nothing.
    ''' </summary>
    Public Property setRelativeHumidityCmd() As DeviceSettingsSetRelativeHumidityCmd
        Get
            Return Me.setRelativeHumidityCmdField
        End Get
        Set
            Me.setRelativeHumidityCmdField = Value
        End Set
    End Property
    
    Public Property SetCorrectionModeCmd() As DeviceSettingsSetCorrectionModeCmd
        Get
            Return Me.setCorrectionModeCmdField
        End Get
        Set
            Me.setCorrectionModeCmdField = Value
        End Set
    End Property
    
    Public Property SetBreathDetectModeCmd() As DeviceSettingsSetBreathDetectModeCmd
        Get
            Return Me.setBreathDetectModeCmdField
        End Get
        Set
            Me.setBreathDetectModeCmdField = Value
        End Set
    End Property
    
    Public Property SetBreathDetectTHCmd() As DeviceSettingsSetBreathDetectTHCmd
        Get
            Return Me.setBreathDetectTHCmdField
        End Get
        Set
            Me.setBreathDetectTHCmdField = Value
        End Set
    End Property
    
    Public Property SetGasTypeCmd() As DeviceSettingsSetGasTypeCmd
        Get
            Return Me.setGasTypeCmdField
        End Get
        Set
            Me.setGasTypeCmdField = Value
        End Set
    End Property
    
    Public Property SetZeroModeCmd() As DeviceSettingsSetZeroModeCmd
        Get
            Return Me.setZeroModeCmdField
        End Get
        Set
            Me.setZeroModeCmdField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Binds only to an element spelled exactly SetSerailModeCmd, because XML element names must
    ''' match the property name in both spelling and case.
    ''' </summary>
    Public Property SetSerailModeCmd() As DeviceSettingsSetSerailModeCmd
        Get
            Return Me.setSerailModeCmdField
        End Get
        Set
            Me.setSerailModeCmdField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlText gathers mixed character data from the DeviceSettings element into this array, one
    ''' entry per text run. Serialize writes the entries back as text between the child elements.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Text() As String()
        Get
            Return Me.textField
        End Get
        Set
            Me.textField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' The interface member and this property share one backing field, so a value set through
    ''' IDeviceSettings is the same one the serializer writes.
    ''' </summary>
    Public Property EndCommand() As DeviceSettingsEndCommand Implements IDeviceSettings.EndCommand
        Get
            Return Me.endCommandField
        End Get
        Set
            Me.endCommandField = Value
        End Set
    End Property
    
    Public Property PingCommand() As DeviceSettingsPingCommand Implements IDeviceSettings.PingCommand
        Get
            Return Me.pingCommandField
        End Get
        Set
            Me.pingCommandField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Timing and protocol values sit one level deeper, at DeviceSettings, then SerialPortSettings,
    ''' then PortSettings. Either level may be Nothing when its element is missing.
    ''' </summary>
    Public Property SerialPortSettings() As DeviceSettingsSerialPortSettings Implements IDeviceSettings.SerialPortSettings
        Get
            Return Me.serialPortSettingsField
        End Get
        Set
            Me.serialPortSettingsField = Value
        End Set
    End Property
    
    Public Property StartCommand() As DeviceSettingsStartCommand Implements IDeviceSettings.StartCommand
        Get
            Return Me.startCommandField
        End Get
        Set
            Me.startCommandField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' A file command's retry count is three steps away: VTMobileFileCommands, then FileListCommand
    ''' or a sibling, then NumberofRetry. Each object step may be Nothing.
    ''' </summary>
    Public Property VTMobileFileCommands() As DeviceSettingsVTMobileFileCommands Implements IDeviceSettings.VTMobileFileCommands
        Get
            Return Me.vTMobileFileCommandsField
        End Get
        Set
            Me.vTMobileFileCommandsField = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Exposed through IDeviceSettings like the start, end and ping commands, which makes it the
    ''' only status-related section visible to interface-only callers.
    ''' </summary>
    Public Property SetStatusString() As DeviceSettingsSetStatusString Implements IDeviceSettings.SetStatusString
        Get
            Return Me.setStatusStringField
        End Get
        Set
            Me.setStatusStringField = Value
        End Set
    End Property
End Class

''' <summary>
''' Holds the line settings of the serial link as attributes, plus a PortSettings child element. Its
''' XmlRoot name applies only when this class is serialized on its own as a document root.
''' DebuggerStepThrough on these classes makes the debugger step over their accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRoot("DeviceSettingsSerialPortSettings")>  _
Public Class DeviceSettingsSerialPortSettings
    
    ''' <summary>
    ''' Nothing when the XML has no PortSettings child. The line settings on this class still load
    ''' in that case.
    ''' </summary>
    Private portSettingsField As DeviceSettingsSerialPortSettingsPortSettings
    
    Private baudRateField As UInteger
    
    ''' <summary>
    ''' Kept as plain numbers, not the System.IO.Ports enums, and nothing here converts them.
    ''' DataBits="8" loads as 8, while "8.0" fails to parse.
    ''' </summary>
    Private dataBitsField As Byte
    
    ''' <summary>
    ''' Any whole number from 0 to 255 is accepted. Whether the number fits a real stop-bits setting
    ''' is left to whoever reads it.
    ''' </summary>
    Private stopBitsField As Byte
    
    ''' <summary>
    ''' A missing Parity attribute leaves 0, the Byte default, so an omitted attribute cannot be
    ''' told apart from an explicit "0".
    ''' </summary>
    Private parityField As Byte
    
    ''' <summary>
    ''' Kept as text and never parsed here, so a misspelled value loads without any error.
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
    ''' BaudRate is a UInteger, so rates above 65535 such as 115200 load. A negative value or
    ''' non-numeric text makes Deserialize throw InvalidOperationException. A missing attribute
    ''' leaves 0.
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
    ''' DataBits="7" in the XML yields 7. A value over 255, such as "300", makes Deserialize throw.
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

''' <summary>
''' Holds the link's timing, retry and framing values as attributes of the PortSettings element.
''' Sixteen of them are Byte and must be whole decimal numbers from 0 to 255. NumberofRetry,
''' PingCmd, PingRec, PingDelay and DefaultPort are kept as unchecked text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSerialPortSettingsPortSettings
    
    ''' <summary>
    ''' Stored as a single decimal byte. "200" loads as 200, but a hex form such as "C8" fails to
    ''' parse.
    ''' </summary>
    Private carriageReturnField As Byte
    
    ''' <summary>
    ''' A String here, while the file commands' NumberofRetry is a Byte. A reader must parse this
    ''' one itself, and no range check applies.
    ''' </summary>
    Private numberofRetryField As String
    
    ''' <summary>
    ''' ReadTimeout and WriteTimeout each cap at 255 in whatever unit their consumer applies. "256"
    ''' aborts the whole Deserialize instead of clamping.
    ''' </summary>
    Private readTimeoutField As Byte
    
    Private writeTimeoutField As Byte
    
    ''' <summary>
    ''' The write and read command delays are independent Bytes; neither is derived from the other
    ''' or from the timeouts.
    ''' </summary>
    Private writeCommandDelayField As Byte
    
    Private readCommandDelayField As Byte
    
    ''' <summary>
    ''' ACK and NACK each hold one numeric byte. Both default to 0 when their attribute is missing,
    ''' so two omitted values compare equal.
    ''' </summary>
    Private aCKField As Byte
    
    Private nACKField As Byte
    
    ''' <summary>
    ''' NACKDelay and ResponseDelay also appear on each parameter-command class. Those copies are
    ''' separate fields, and nothing here falls back from one to the other.
    ''' </summary>
    Private nACKDelayField As Byte
    
    Private responseDelayField As Byte
    
    ''' <summary>
    ''' RewriteAttempts and ResendAttempts are two separate counts, each limited to 0 through 255.
    ''' </summary>
    Private rewriteAttemptsField As Byte
    
    Private resendAttemptsField As Byte
    
    ''' <summary>
    ''' PingCmd and PingRec are text and load verbatim. An empty attribute gives an empty string,
    ''' while a missing one leaves Nothing.
    ''' </summary>
    Private pingCmdField As String
    
    Private defaultPortField As String
    
    Private pingRecField As String
    
    ''' <summary>
    ''' Unlike the Byte delays on this class, PingDelay is text, so it is not limited to 255, and a
    ''' reader has to parse it itself.
    ''' </summary>
    Private pingDelayField As String
    
    ''' <summary>
    ''' A missing PingRetry attribute yields 0.
    ''' </summary>
    Private pingRetryField As Byte
    
    ''' <summary>
    ''' Despite their names, StartString, ParameterString, StatusString and SignalString are Byte.
    ''' Each holds one number from 0 to 255, so a value such as "AB" fails to parse.
    ''' </summary>
    Private startStringField As Byte
    
    Private parameterStringField As Byte
    
    Private statusStringField As Byte
    
    Private signalStringField As Byte
    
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
    ''' A String with no validation, so any port name loads. It is declared after the other
    ''' properties although its field comes earlier.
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
''' Wraps a single cmd attribute kept as text. Without the attribute, cmd stays Nothing rather than
''' becoming an empty string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsStartCommand
    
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
''' cmd is a Byte: cmd="255" loads and cmd="256" fails. A missing attribute gives 0, which cannot be
''' told apart from an explicit "0".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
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
''' Carries cmd as text with Length and WriteTimeOut as Bytes. Nothing ties Length to the actual
''' length of cmd; a cmd of five characters with Length="3" loads unchanged.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsPingCommand
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    Private writeTimeOutField As Byte
    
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
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set
            Me.writeTimeOutField = value
        End Set
    End Property
End Class

''' <summary>
''' Container only. Each of its three properties is Nothing unless the matching child element,
''' FileListCommand, FileDownloadCommand or FileDeleteCommand, is present.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTMobileFileCommands
    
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
''' IndexCode and CodeType are unchecked text. ListCmd and NumberofRetry must parse as Bytes, so
''' NumberofRetry="3" gives 3 and "-1" makes Deserialize throw.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTMobileFileCommandsFileListCommand
    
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
''' Same four attributes as the list command. The XML attribute here is still named ListCmd, because
''' attribute names come from the property names.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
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
''' Shares the list and download layout attribute for attribute, including the ListCmd name. The
''' three classes are still separate types, so a change to one does not reach the others.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsVTMobileFileCommandsFileDeleteCommand
    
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
''' Same shape as DeviceSettingsPingCommand. Length and WriteTimeOut default to 0 when omitted,
''' while cmd defaults to Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSetStatusString
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    Private writeTimeOutField As Byte
    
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
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set
            Me.writeTimeOutField = value
        End Set
    End Property
End Class

''' <summary>
''' FlowRangeLow and FlowRangeHigh are separate Bytes, and nothing orders them: FlowRangeLow="10"
''' with FlowRangeHigh="5" loads unchanged. Each is also capped at 255.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSetFlowRangeCmd
    
    ''' <summary>
    ''' DeviceTypeID appears only on this parameter command. The other Set classes shown here have
    ''' no such attribute.
    ''' </summary>
    Private deviceTypeIDField As Byte
    
    ''' <summary>
    ''' ParamID is text on every parameter command, so leading zeros such as "07" are kept exactly
    ''' as written.
    ''' </summary>
    Private paramIDField As String
    
    Private nACKDelayField As Byte
    
    Private responseDelayField As Byte
    
    Private cmdField As String
    
    ''' <summary>
    ''' Length is a Byte set independently of Cmd. Any agreement between the two depends on the XML
    ''' content alone.
    ''' </summary>
    Private lengthField As Byte
    
    Private flowRangeLowField As Byte
    
    Private flowRangeHighField As Byte
    
    ''' <summary>
    ''' FlowRangeRec is plain text with no length or format check.
    ''' </summary>
    Private flowRangeRecField As String
    
    ''' <summary>
    ''' Separate from the WriteTimeout on PortSettings; each command carries its own value.
    ''' </summary>
    Private writeTimeOutField As Byte
    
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
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set
            Me.writeTimeOutField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds ParamID, the delays, Cmd and Length like the other parameter commands, plus three
''' temperature attributes and two extra values. All the values are text, so no numeric range is
''' enforced on them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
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
    ''' TempInsp, TempExp and TempAmb are strings. A value like "36.5" loads as written and is never
    ''' converted to a number here.
    ''' </summary>
    Private tempInspField As String
    
    Private tempExpField As String
    
    Private tempAmbField As String
    
    ''' <summary>
    ''' This class names its extra attributes Value1 and Value, while the viscosity and
    ''' molecular-weight classes use Value1 and Value2. XML written for one will not fill the
    ''' other's second value.
    ''' </summary>
    Private value1Field As String
    
    Private valueField As String
    
    Private gasTempRecField As String
    
    Private writeTimeOutField As Byte
    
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
    ''' Inside this Set accessor, value names the setter's implicit parameter, not the Value
    ''' property itself, so the line stores the incoming text instead of recursing.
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
    ''' GasTempRec is text; an absent attribute leaves Nothing.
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
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set
            Me.writeTimeOutField = value
        End Set
    End Property
End Class

''' <summary>
''' Same layout as the molecular-weight command, with ViscInsp and ViscExp as text values and
''' ViscosityRec as the final text attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSetViscosityCmd
    
    Private paramIDField As String
    
    Private nACKDelayField As Byte
    
    Private responseDelayField As Byte
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    ''' <summary>
    ''' Strings, so a value like "1.8E-5" loads unchanged.
    ''' </summary>
    Private viscInspField As String
    
    Private viscExpField As String
    
    Private value1Field As String
    
    ''' <summary>
    ''' Attribute name Value2. This is the pair that the gas temperature class lacks.
    ''' </summary>
    Private value2Field As String
    
    Private viscosityRecField As String
    
    Private writeTimeOutField As Byte
    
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
    Public Property ViscInsp() As String
        Get
            Return Me.viscInspField
        End Get
        Set
            Me.viscInspField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscExp() As String
        Get
            Return Me.viscExpField
        End Get
        Set
            Me.viscExpField = value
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
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Value2() As String
        Get
            Return Me.value2Field
        End Get
        Set
            Me.value2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityRec() As String
        Get
            Return Me.viscosityRecField
        End Get
        Set
            Me.viscosityRecField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set
            Me.writeTimeOutField = value
        End Set
    End Property
End Class

''' <summary>
''' Same layout as the viscosity command. The XML attribute names come from the property names, so
''' they are spelled MWInsp and MWExp with uppercase letters, whatever the field spelling.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class DeviceSettingsSetMolecularWeightCmd
    
    Private paramIDField As String
    
    Private nACKDelayField As Byte
    
    Private responseDelayField As Byte
    
    Private cmdField As String
    
    Private lengthField As Byte
    
    Private mWInspField As String
    
    Private mWExpField As String
    
    Private value1Field As String
    
    Private value2Field As String
    
    ''' <summary>
    ''' MoleWeightRec is unchecked text; the Byte-typed Length and WriteTimeOut remain the only
    ''' parsed values on this class.
    ''' </summary>
    Private moleWeightRecField As String
    
    Private writeTimeOutField As Byte
    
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
    Public Property MWInsp() As String
        Get
            Return Me.mWInspField
        End Get
        Set
            Me.mWInspField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MWExp() As String
        Get
            Return Me.mWExpField
        End Get
        Set
            Me.mWExpField = value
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
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Value2() As String
        Get
            Return Me.value2Field
        End Get
        Set
            Me.value2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MoleWeightRec() As String
        Get
            Return Me.moleWeightRecField
        End Get
        Set
            Me.moleWeightRecField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set
            Me.writeTimeOutField = value
        End Set
    End Property
End Class
