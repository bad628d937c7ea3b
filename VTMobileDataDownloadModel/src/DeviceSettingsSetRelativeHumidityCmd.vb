' Holds the attribute values of one XML command element as data that XmlSerializer reads and
' writes through the public properties, matching attribute names exactly. String members pass text
' through unchanged and Byte members accept only 0 to 255. There is no validation or derived
' state, so each property is independent of the others.
Imports System.Xml.Serialization

''' <summary>
''' The class is marked as an inline, unnamed schema type, and debugger stepping skips its
''' accessors.
''' </summary>
<System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432")> _
Public Class DeviceSettingsSetRelativeHumidityCmd

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' RHInsp and RHExp are strings, so the values get no numeric conversion. "50" and "50.0"
    ''' remain distinct, and any parsing happens wherever the values are used.
    ''' </summary>
    Private rHInspField As String

    Private rHExpField As String

    ''' <summary>
    ''' Value1 and Value are separate string attributes. XML supplying only Value leaves Value1 as
    ''' Nothing.
    ''' </summary>
    Private value1Field As String

    Private valueField As String

    Private rHRecField As String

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

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property RHInsp() As String
        Get
            Return Me.rHInspField
        End Get
        Set(ByVal value As String)
            Me.rHInspField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property RHExp() As String
        Get
            Return Me.rHExpField
        End Get
        Set(ByVal value As String)
            Me.rHExpField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value1() As String
        Get
            Return Me.value1Field
        End Get
        Set(ByVal value As String)
            Me.value1Field = value
        End Set
    End Property

    ''' <summary>
    ''' The setter's parameter value shadows nothing of the property name in a way that matters,
    ''' because the assignment targets Me.valueField explicitly.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property RHRec() As String
        Get
            Return Me.rHRecField
        End Get
        Set(ByVal value As String)
            ' A Nothing value is left out of the serialized element entirely.
            Me.rHRecField = value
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
