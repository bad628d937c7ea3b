' Holds the attribute values of one XML command element as plain mutable data. XmlSerializer fills
' an instance by matching each XML attribute name to the public property of the same name, then
' storing the value in the private backing field, and it reads the same properties back when
' writing XML. String members carry their text unchanged, while Byte members are parsed as
' unsigned bytes. No member validates, derives or cross-checks values, so the properties may be
' set in any order and any consistency rule belongs to the consuming code.
Imports System.Xml.Serialization

''' <summary>
''' AnonymousType:=True gives the class no named schema type of its own, so it describes an element
''' defined inline in its parent. DebuggerStepThrough makes the debugger step over every accessor.
''' DesignerCategory("code") keeps designers from treating the class as a visual component.
''' </summary>
<System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432")> _
Public Class DeviceSettingsSetBreathDetectModeCmd

    ''' <summary>
    ''' This is Nothing until set. XmlSerializer leaves a Nothing string attribute out of its output
    ''' entirely, whereas the Byte fields are always written, as "0" when never assigned.
    ''' </summary>
    Private cmdField As String

    ''' <summary>
    ''' A Byte holds only 0 to 255. An XML value such as Length="256", "-1" or "" makes
    ''' deserialization throw an InvalidOperationException rather than wrapping or clamping.
    ''' </summary>
    Private lengthField As Byte

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    ''' <summary>
    ''' BreathDetectOff, BreathDetectBiDir, BreathDetectInsp and BreathDetectExp are strings, so
    ''' their text is kept verbatim with no numeric parsing. "1" and "01" therefore stay different
    ''' values.
    ''' </summary>
    Private breathDetectOffField As String

    Private breathDetectBiDirField As String

    Private breathDetectInspField As String

    Private breathDetectExpField As String

    Private breathDetectModeRecField As String

    ''' <summary>
    ''' When the attribute is absent from the XML, the field keeps 0, which cannot be told apart
    ''' from an explicit DeviceTypeID="0" because there is no companion Specified flag.
    ''' </summary>
    Private deviceTypeIDField As Byte

    ''' <summary>
    ''' Each of the four ...Id bytes below deserializes on its own. Equal or duplicate Ids are
    ''' accepted, since nothing compares them with each other or with the string members above.
    ''' </summary>
    Private breathDetectOffIdField As Byte

    Private breathDetectBiDirIdField As Byte

    Private breathDetectInspIdField As Byte

    Private breathDetectExpIdField As Byte

    Private writeTimeOutField As Byte

    ''' <summary>
    ''' The XML attribute name comes from the property name. Renaming Cmd would rename the
    ''' attribute, and XML still carrying Cmd="..." would then be silently ignored as an unknown
    ''' attribute rather than raising an error.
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

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set(ByVal value As Byte)
            Me.writeTimeOutField = value
        End Set
    End Property

End Class
