' Holds the attribute values of one XML command element, with a separate nested class for a
' smaller element made only of cmd, Length and Commanddelay. XmlSerializer binds each XML
' attribute to the same-named public property and stores it in the backing field. The nested class
' shares no fields or state with the outer one; nesting only gives it the full name
' DeviceSettingsSetSerailModeCmd.DeviceSettingsSetStatusString. Neither class validates or relates
' its values.
Imports System.Xml.Serialization

''' <summary>
''' The class is an inline, unnamed schema type, skipped by the debugger when stepping and opened as
''' code in designers.
''' </summary>
<System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432")> _
Public Class DeviceSettingsSetSerailModeCmd

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' SerialModeNone, SerialModeWave, SerialModeParam, SerialModeBoth and SerialModePWave are
    ''' bytes, so text like "A" or a value above 255 makes reading fail. SerialModeEnd,
    ''' SerialModeReset and SerialModeRec are strings taken verbatim.
    ''' </summary>
    Private serialModeNoneField As Byte

    Private serialModeWaveField As Byte

    Private serialModeParamField As Byte

    Private serialModeBothField As Byte

    ''' <summary>
    ''' Being strings, these may hold any text, including an empty string, which differs from
    ''' Nothing when the attribute is absent.
    ''' </summary>
    Private serialModeEndField As String

    Private serialModeResetField As String

    Private serialModePWaveField As Byte

    Private serialModeRecField As String

    Private writeTimeOutField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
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
    Public Property Cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set(ByVal value As String)
            Me.cmdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set(ByVal value As Byte)
            Me.lengthField = value
        End Set
    End Property

    ''' <summary>
    ''' After reading, 0 here can mean either an explicit "0" or a missing attribute, since the Byte
    ''' has no separate presence flag.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SerialModeNone() As Byte
        Get
            Return Me.serialModeNoneField
        End Get
        Set(ByVal value As Byte)
            Me.serialModeNoneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SerialModeWave() As Byte
        Get
            Return Me.serialModeWaveField
        End Get
        Set(ByVal value As Byte)
            Me.serialModeWaveField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SerialModeParam() As Byte
        Get
            Return Me.serialModeParamField
        End Get
        Set(ByVal value As Byte)
            Me.serialModeParamField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SerialModeBoth() As Byte
        Get
            Return Me.serialModeBothField
        End Get
        Set(ByVal value As Byte)
            Me.serialModeBothField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SerialModeEnd() As String
        Get
            Return Me.serialModeEndField
        End Get
        Set(ByVal value As String)
            Me.serialModeEndField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SerialModeReset() As String
        Get
            Return Me.serialModeResetField
        End Get
        Set(ByVal value As String)
            Me.serialModeResetField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SerialModePWave() As Byte
        Get
            Return Me.serialModePWaveField
        End Get
        Set(ByVal value As Byte)
            Me.serialModePWaveField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SerialModeRec() As String
        Get
            Return Me.serialModeRecField
        End Get
        Set(ByVal value As String)
            Me.serialModeRecField = value
        End Set
    End Property

    ''' <summary>
    ''' This is always serialized, as "0" when never set.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set(ByVal value As Byte)
            Me.writeTimeOutField = value
        End Set
    End Property

#Region "DeviceSettingsSetStatus"
    ''' <summary>
    ''' These attributes repeat those on the outer class. The inline type can be serialized on its
    ''' own with XmlSerializer, independently of the outer class.
    ''' </summary>
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")> _
    Public Class DeviceSettingsSetStatusString

        ''' <summary>
        ''' All three members are independent. This string stays Nothing and is omitted on output
        ''' when the attribute is missing.
        ''' </summary>
        Private cmdField As String

        Private lengthField As Byte

        Private commanddelayField As Byte

        ''' <summary>
        ''' The property is spelled lowercase cmd, so its XML attribute is "cmd". An element
        ''' carrying Cmd="..." as the outer classes use would not bind here and would be ignored as
        ''' an unknown attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property cmd() As String
            Get
                Return Me.cmdField
            End Get
            Set(ByVal value As String)
                Me.cmdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Length() As Byte
            Get
                Return Me.lengthField
            End Get
            Set(ByVal value As Byte)
                Me.lengthField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute name is exactly "Commanddelay", and the value must fit a Byte, 0 to 255.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Commanddelay() As Byte
            Get
                Return Me.commanddelayField
            End Get
            Set(ByVal value As Byte)
                Me.commanddelayField = value
            End Set
        End Property
    End Class
#End Region
End Class
