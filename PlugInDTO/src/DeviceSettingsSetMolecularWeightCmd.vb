' Represents one molecular-weight command element as a set of attribute-backed properties for
' XmlSerializer. MWInsp and MWExp hold their values as text, and the delay and length settings are
' unsigned bytes. No logic runs beyond storing and returning each field, so checking ranges and
' formats is left to whatever code consumes the object.
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetMolecularWeightCmd

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' No numeric parsing happens for these strings, so text such as "1.50" comes back as those
    ''' exact characters rather than as 1.5.
    ''' </summary>
    Private mWInspField As String

    Private mWExpField As String

    ''' <summary>
    ''' Value1 and Value2 are separate attributes with separate fields; filling one has no effect on
    ''' the other.
    ''' </summary>
    Private value1Field As String

    Private value2Field As String

    ''' <summary>
    ''' MoleWeightRec is stored verbatim, and nothing here relates it to MWInsp or MWExp.
    ''' </summary>
    Private moleWeightRecField As String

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
    ''' Length="3" deserializes to 3, while a value such as "3.0" is not a valid unsigned byte and
    ''' makes XmlSerializer throw.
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
    Public Property MWInsp() As String
        Get
            Return Me.mWInspField
        End Get
        Set(ByVal value As String)
            Me.mWInspField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MWExp() As String
        Get
            Return Me.mWExpField
        End Get
        Set(ByVal value As String)
            Me.mWExpField = value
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

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value2() As String
        Get
            Return Me.value2Field
        End Get
        Set(ByVal value As String)
            Me.value2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MoleWeightRec() As String
        Get
            Return Me.moleWeightRecField
        End Get
        Set(ByVal value As String)
            Me.moleWeightRecField = value
        End Set
    End Property

    ''' <summary>
    ''' The trailing delay attribute behaves like NACKDelay and ResponseDelay: unsigned byte text
    ''' in, a Byte value out, and 0 when absent.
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
