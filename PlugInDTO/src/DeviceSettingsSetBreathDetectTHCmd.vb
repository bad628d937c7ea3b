' Carries the attributes of one breath-detect threshold command element for XmlSerializer, with
' each public property reading and writing a single private field under an attribute of the same
' name. Nothing is computed or checked, so the text in Value and Value1 is stored exactly as it
' was parsed.
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetBreathDetectTHCmd

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' Value1 and Value are independent attributes; a document that supplies only one of them
    ''' leaves the other at Nothing.
    ''' </summary>
    Private value1Field As String

    Private valueField As String

    Private paramIDField As String

    ''' <summary>
    ''' NACKDelay, ResponseDelay and Commanddelay are unsigned bytes in the XML, so any value
    ''' outside 0 to 255 makes deserialization fail.
    ''' </summary>
    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private breathDetectTHRecField As String

    Private commanddelayField As Byte

    ''' <summary>
    ''' The order of declaration here sets the order in which XmlSerializer writes the attributes;
    ''' reading accepts them in any order.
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
    Public Property Value1() As String
        Get
            Return Me.value1Field
        End Get
        Set(ByVal value As String)
            Me.value1Field = value
        End Set
    End Property

    ''' <summary>
    ''' VB names ignore case, so inside this setter the parameter value hides the property Value.
    ''' The assignment therefore stores the incoming argument, not the property's current value.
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
    Public Property Commanddelay() As Byte
        Get
            Return Me.commanddelayField
        End Get
        Set(ByVal value As Byte)
            Me.commanddelayField = value
        End Set
    End Property
End Class
