' Holds the settings of one breath-detect-mode command element as plain properties. XmlSerializer
' fills these properties from XML attributes and writes them back out, and the Serializable
' attribute lets the same object pass through binary serialization by way of its private fields.
' Each property is a bare get/set over one field and maps to an attribute with exactly the
' property's name, so a value moves straight from the XML text into a field and back. No property
' validates its value, derives another one, or needs calls in a set order.
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetBreathDetectModeCmd

    ''' <summary>
    ''' Binary serialization stores these fields under their own names, so renaming a field breaks
    ''' data saved earlier; the XML form follows the property names instead.
    ''' </summary>
    Private cmdField As String

    ''' <summary>
    ''' XmlSerializer reads Length as an unsigned byte: Length="12" yields 12, but "256", "-1" or
    ''' "0x0C" make Deserialize throw an InvalidOperationException that wraps the parse failure.
    ''' </summary>
    Private lengthField As Byte

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    ''' <summary>
    ''' Off, BiDir, Insp and Exp each have a String field here and a Byte Id field further down; the
    ''' class keeps no link between the two halves of a pair, so setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Private breathDetectOffField As String

    Private breathDetectBiDirField As String

    Private breathDetectInspField As String

    Private breathDetectExpField As String

    Private breathDetectModeRecField As String

    ''' <summary>
    ''' No field has an initializer, and XmlSerializer calls a setter only for attributes present in
    ''' the XML. An absent String therefore stays Nothing, and an absent Byte stays 0, which looks
    ''' the same as an explicit 0.
    ''' </summary>
    Private deviceTypeIDField As Byte

    Private breathDetectOffIdField As Byte

    Private breathDetectBiDirIdField As Byte

    Private breathDetectInspIdField As Byte

    Private breathDetectExpIdField As Byte

    Private commanddelayField As Byte

    ''' <summary>
    ''' XmlAttributeAttribute is given no name here, so the attribute is named Cmd exactly. XML
    ''' names are case-sensitive, so an attribute spelled cmd in a document is skipped as unknown
    ''' rather than read.
    ''' </summary>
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
    Public Property BreathDetectOff() As String
        Get
            Return Me.breathDetectOffField
        End Get
        Set(ByVal value As String)
            Me.breathDetectOffField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BreathDetectBiDir() As String
        Get
            Return Me.breathDetectBiDirField
        End Get
        Set(ByVal value As String)
            Me.breathDetectBiDirField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BreathDetectInsp() As String
        Get
            Return Me.breathDetectInspField
        End Get
        Set(ByVal value As String)
            Me.breathDetectInspField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BreathDetectExp() As String
        Get
            Return Me.breathDetectExpField
        End Get
        Set(ByVal value As String)
            Me.breathDetectExpField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BreathDetectModeRec() As String
        Get
            Return Me.breathDetectModeRecField
        End Get
        Set(ByVal value As String)
            Me.breathDetectModeRecField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DeviceTypeID() As Byte
        Get
            Return Me.deviceTypeIDField
        End Get
        Set(ByVal value As Byte)
            Me.deviceTypeIDField = value
        End Set
    End Property

    ''' <summary>
    ''' The four Id properties cover 0 to 255 like the other Byte attributes; a larger number in the
    ''' XML fails the whole Deserialize call instead of being clipped.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BreathDetectOffId() As Byte
        Get
            Return Me.breathDetectOffIdField
        End Get
        Set(ByVal value As Byte)
            Me.breathDetectOffIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BreathDetectBiDirId() As Byte
        Get
            Return Me.breathDetectBiDirIdField
        End Get
        Set(ByVal value As Byte)
            Me.breathDetectBiDirIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BreathDetectInspId() As Byte
        Get
            Return Me.breathDetectInspIdField
        End Get
        Set(ByVal value As Byte)
            Me.breathDetectInspIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BreathDetectExpId() As Byte
        Get
            Return Me.breathDetectExpIdField
        End Get
        Set(ByVal value As Byte)
            Me.breathDetectExpIdField = value
        End Set
    End Property

    ''' <summary>
    ''' The lowercase d in Commanddelay is part of the XML attribute name, so a document must use
    ''' the same spelling to set this value.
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
