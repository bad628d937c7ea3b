' Binds the attributes of one relative-humidity command element to properties so that
' XmlSerializer can read and write them. RHInsp, RHExp, Value1, Value and RHRec are free text, and
' the delays and Length are unsigned bytes. Each property wraps exactly one private field, so
' there is no shared state and no order of calls to observe.
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetRelativeHumidityCmd

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' These RH strings are not parsed, so any characters the XML holds, numeric or not, are
    ''' accepted and returned unchanged.
    ''' </summary>
    Private rHInspField As String

    Private rHExpField As String

    ''' <summary>
    ''' Value1 and Value are distinct attributes that the class treats as unrelated.
    ''' </summary>
    Private value1Field As String

    Private valueField As String

    Private rHRecField As String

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
    ''' A Length outside 0 to 255 cannot be represented by a Byte, so such a document fails to
    ''' deserialize rather than wrapping around.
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
    ''' Because VB ignores case, the setter's parameter value shadows the property Value;
    ''' Me.valueField receives the argument being assigned.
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
            Me.rHRecField = value
        End Set
    End Property

    ''' <summary>
    ''' When the XML omits Commanddelay, this property reads 0, because the field starts at 0 and
    ''' the setter is never called.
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
