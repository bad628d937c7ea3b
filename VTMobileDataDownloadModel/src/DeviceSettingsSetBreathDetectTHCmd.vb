' Carries the attribute values of one XML command element as mutable data. XmlSerializer fills it
' by matching attribute names to the public properties and reads it back through the same
' properties. Strings arrive verbatim and Byte members are parsed as unsigned bytes, with no
' member checking ranges or relations between values.
Imports System.Xml.Serialization

''' <summary>
''' These are the same serializer attributes as the sibling command classes. The class is an inline,
''' unnamed schema type, and the debugger steps over its accessors.
''' </summary>
<System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432")> _
Public Class DeviceSettingsSetBreathDetectTHCmd

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' Value1 and Value are two independent string attributes with nothing linking them. Attribute
    ''' matching is exact, so the XML must spell each name precisely, including the trailing digit.
    ''' </summary>
    Private value1Field As String

    Private valueField As String

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    ''' <summary>
    ''' Like the other strings here, this stays Nothing when the attribute is missing and is then
    ''' omitted on output.
    ''' </summary>
    Private breathDetectTHRecField As String

    ''' <summary>
    ''' This is always emitted on serialization, as "0" when never set, because a Byte has no null
    ''' state.
    ''' </summary>
    Private writeTimeOutField As Byte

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
    Public Property Value1() As String
        Get
            Return Me.value1Field
        End Get
        Set(ByVal value As String)
            Me.value1Field = value
        End Set
    End Property

    ''' <summary>
    ''' The property is named Value and its setter parameter is named value. Inside the setter,
    ''' value is the parameter and Me.valueField is the field, so the assignment stores the incoming
    ''' text.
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
    Public Property BreathDetectTHRec() As String
        Get
            Return Me.breathDetectTHRecField
        End Get
        Set(ByVal value As String)
            Me.breathDetectTHRecField = value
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
