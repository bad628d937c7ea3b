' Models one serial-mode command element whose attributes XmlSerializer copies into private fields
' through same-named properties. Five mode values are typed Byte and two are typed String, so the
' two groups behave differently on input: bytes must parse within 0 to 255, while strings are kept
' as written. No property reads another, and the object keeps no state beyond these fields.
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetSerailModeCmd

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' SerialModeNone, Wave, Param, Both and PWave are Byte attributes. An absent one reads as 0,
    ''' so two omitted modes cannot be told apart from each other or from an explicit 0.
    ''' </summary>
    Private serialModeNoneField As Byte

    Private serialModeWaveField As Byte

    Private serialModeParamField As Byte

    Private serialModeBothField As Byte

    ''' <summary>
    ''' SerialModeEnd and SerialModeReset are Strings rather than Bytes, so they accept any text and
    ''' stay Nothing when the attribute is missing.
    ''' </summary>
    Private serialModeEndField As String

    Private serialModeResetField As String

    ''' <summary>
    ''' SerialModePWave is declared after the two String fields, so in serialized output its
    ''' attribute follows SerialModeReset rather than sitting with the other Byte modes.
    ''' </summary>
    Private serialModePWaveField As Byte

    ''' <summary>
    ''' SerialModeRec is held as text and is not checked against any of the mode values.
    ''' </summary>
    Private serialModeRecField As String

    Private commanddelayField As Byte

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

    ''' <summary>
    ''' Length is whatever the XML states; for example, Length="2" gives 2, and the class never
    ''' counts the mode attributes to produce it.
    ''' </summary>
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
    ''' This property and the other mode accessors pass values straight through; a caller can assign
    ''' the same Byte to several modes, and nothing here prevents it.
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
    ''' Commanddelay, like the other delays, is limited to 0 to 255 by its Byte type.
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
