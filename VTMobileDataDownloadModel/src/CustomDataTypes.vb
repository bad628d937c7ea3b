' Holds serial link settings as a pair of classes that XmlSerializer maps to and from an XML
' document. SerialPortSettings is the root element, and its scalar properties become XML
' attributes. A nested PortSettings child element carries the protocol and timing values. The
' classes only store values: nothing here opens a port, checks ranges or converts units. Reading a
' file yields a SerialPortSettings whose PortSettings refers to the nested object, or stays
' Nothing when that child element is absent. Because attribute-mapped value types cannot be null,
' an attribute missing from the XML leaves its field at zero.
#Region "Data Structure for Xml Generation"
''' <summary>
''' The root element takes the class name and has no namespace. IsNullable False means a null root
''' is not written as an xsi:nil element. DebuggerStepThrough makes the debugger step over these
''' plain accessors rather than into them.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class SerialPortSettings

    ''' <summary>
    ''' Serialized as a child element, not an attribute, because its property carries no
    ''' XmlAttribute marker. Assigning a new object replaces every nested setting at once.
    ''' </summary>
    Private portSettingsField As SerialPortSettingsPortSettings

    Private baudRateField As UInt32

    ''' <summary>
    ''' Byte fields accept only 0 to 255 from XML. A larger or negative attribute value makes
    ''' deserialization throw instead of truncating.
    ''' </summary>
    Private dataBitsField As Byte

    Private stopBitsField As Byte

    Private parityField As Byte

    ''' <summary>
    ''' Kept as raw text. Mapping it to a handshake mode is left to whoever reads this property.
    ''' </summary>
    Private handShakeField As String

    Public Property PortSettings() As SerialPortSettingsPortSettings
        Get
            Return Me.portSettingsField
        End Get
        Set(ByVal value As SerialPortSettingsPortSettings)
            Me.portSettingsField = value
        End Set
    End Property

    ''' <summary>
    ''' UInt32 holds rates above 65535 such as 115200. A negative or non-numeric XML value makes
    ''' deserialization fail rather than wrap.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BaudRate() As UInt32
        Get
            Return Me.baudRateField
        End Get
        Set(ByVal value As UInt32)
            Me.baudRateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DataBits() As Byte
        Get
            Return Me.dataBitsField
        End Get
        Set(ByVal value As Byte)
            Me.dataBitsField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain number; nothing in this class turns it into a stop-bit setting.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property StopBits() As Byte
        Get
            Return Me.stopBitsField
        End Get
        Set(ByVal value As Byte)
            Me.stopBitsField = value
        End Set
    End Property

    ''' <summary>
    ''' The XML carries the parity as a numeric code, not as a named value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Parity() As Byte
        Get
            Return Me.parityField
        End Get
        Set(ByVal value As Byte)
            Me.parityField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property HandShake() As String
        Get
            Return Me.handShakeField
        End Get
        Set(ByVal value As String)
            Me.handShakeField = value
        End Set
    End Property

End Class

''' <summary>
''' Mapped as an anonymous type, so it appears nested inside SerialPortSettings. It has no XmlRoot,
''' so serializing it on its own uses the class name as the element name.
''' </summary>
<System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class SerialPortSettingsPortSettings

    Private carriageReturnField As Byte

    ''' <summary>
    ''' NumberofRetry and the three ping fields are strings while the other counts are bytes. Their
    ''' contents are therefore neither range-checked nor parsed here, and a caller must convert them
    ''' itself.
    ''' </summary>
    Private numberofRetryField As String

    ''' <summary>
    ''' Timeouts and delays fit in one byte each, so an XML value above 255 fails to load. This
    ''' class does not fix the unit of measure.
    ''' </summary>
    Private readTimeoutField As Byte

    Private writeTimeoutField As Byte

    Private writeCommandDelayField As Byte

    Private readCommandDelayField As Byte

    ''' <summary>
    ''' ACK and NACK hold one byte each, so any code from 0 to 255 can be stored.
    ''' </summary>
    Private aCKField As Byte

    Private nACKField As Byte

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private rewriteAttemptsField As Byte

    Private resendAttemptsField As Byte

    Private pingCmdField As String

    Private pingRecField As String

    Private pingDelayField As String

    ''' <summary>
    ''' Unlike the other ping settings, the retry count is a byte and so is range-checked when read.
    ''' </summary>
    Private pingRetryField As Byte

    ''' <summary>
    ''' Despite their names, StartString, ParameterString, StatusString and SignalString are single
    ''' bytes, not text.
    ''' </summary>
    Private startStringField As Byte

    Private parameterStringField As Byte

    Private statusStringField As Byte

    Private signalStringField As Byte

    ''' <summary>
    ''' Left Nothing when the attribute is absent. A Nothing string property is omitted from the XML
    ''' when the object is written back.
    ''' </summary>
    Private defaultPortField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CarriageReturn() As Byte
        Get
            Return Me.carriageReturnField
        End Get
        Set(ByVal value As Byte)
            Me.carriageReturnField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NumberofRetry() As String
        Get
            Return Me.numberofRetryField
        End Get
        Set(ByVal value As String)
            Me.numberofRetryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ReadTimeout() As Byte
        Get
            Return Me.readTimeoutField
        End Get
        Set(ByVal value As Byte)
            Me.readTimeoutField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property WriteTimeout() As Byte
        Get
            Return Me.writeTimeoutField
        End Get
        Set(ByVal value As Byte)
            Me.writeTimeoutField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property WriteCommandDelay() As Byte
        Get
            Return Me.writeCommandDelayField
        End Get
        Set(ByVal value As Byte)
            Me.writeCommandDelayField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ReadCommandDelay() As Byte
        Get
            Return Me.readCommandDelayField
        End Get
        Set(ByVal value As Byte)
            Me.readCommandDelayField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ACK() As Byte
        Get
            Return Me.aCKField
        End Get
        Set(ByVal value As Byte)
            Me.aCKField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NACK() As Byte
        Get
            Return Me.nACKField
        End Get
        Set(ByVal value As Byte)
            Me.nACKField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NACKDelay() As Byte
        Get
            Return Me.nACKDelayField
        End Get
        Set(ByVal value As Byte)
            Me.nACKDelayField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ResponseDelay() As Byte
        Get
            Return Me.responseDelayField
        End Get
        Set(ByVal value As Byte)
            Me.responseDelayField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property RewriteAttempts() As Byte
        Get
            Return Me.rewriteAttemptsField
        End Get
        Set(ByVal value As Byte)
            Me.rewriteAttemptsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ResendAttempts() As Byte
        Get
            Return Me.resendAttemptsField
        End Get
        Set(ByVal value As Byte)
            Me.resendAttemptsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property PingCmd() As String
        Get
            Return Me.pingCmdField
        End Get
        Set(ByVal value As String)
            Me.pingCmdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property PingRec() As String
        Get
            Return Me.pingRecField
        End Get
        Set(ByVal value As String)
            Me.pingRecField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property PingDelay() As String
        Get
            Return Me.pingDelayField
        End Get
        Set(ByVal value As String)
            Me.pingDelayField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property PingRetry() As Byte
        Get
            Return Me.pingRetryField
        End Get
        Set(ByVal value As Byte)
            Me.pingRetryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property StartString() As Byte
        Get
            Return Me.startStringField
        End Get
        Set(ByVal value As Byte)
            Me.startStringField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParameterString() As Byte
        Get
            Return Me.parameterStringField
        End Get
        Set(ByVal value As Byte)
            Me.parameterStringField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property StatusString() As Byte
        Get
            Return Me.statusStringField
        End Get
        Set(ByVal value As Byte)
            Me.statusStringField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SignalString() As Byte
        Get
            Return Me.signalStringField
        End Get
        Set(ByVal value As Byte)
            Me.signalStringField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultPort() As String
        Get
            Return Me.defaultPortField
        End Get
        Set(ByVal value As String)
            Me.defaultPortField = value
        End Set
    End Property

End Class
#End Region
