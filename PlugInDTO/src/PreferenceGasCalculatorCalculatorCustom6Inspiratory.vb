' Describes one parameter for XML. The six scalar properties are written as attributes, and Value,
' a PreferenceGasCalculatorCalculatorCustom6InspiratoryValue holding thirteen Doubles, is written
' as a child element. Clone copies the scalars and duplicates Value through that class's Clone, so
' the copy's numbers can be edited independently.
Option Explicit On
Option Strict On

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom6Inspiratory

    Private ValueField As PreferenceGasCalculatorCalculatorCustom6InspiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String

    ''' <summary>
    ''' Carrying no XmlAttributeAttribute, this is serialized as a nested Value element. It remains
    ''' Nothing until it is assigned or read from XML that includes it.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom6InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom6InspiratoryValue)
            Me.ValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' The Byte type bounds this count to the range 0 to 255, and deserialization fails for
    ''' attribute text outside that range or not an integer.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property

    ''' <summary>
    ''' The limits stay as strings. Nothing here converts or checks them, so an empty or non-numeric
    ''' value is kept as given.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Sharing the immutable strings is enough for the scalar copies, but Value is a mutable object
    ''' and is therefore cloned. Value must not be Nothing, or Me.Value.Clone throws
    ''' NullReferenceException.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom6Inspiratory

        Dim copy As New PreferenceGasCalculatorCalculatorCustom6Inspiratory()

        copy.Datatype = Me.Datatype
        copy.MaxValue = Me.MaxValue
        copy.MinValue = Me.MinValue
        copy.NoofDecimals = Me.NoofDecimals
        copy.NoOfIntegers = Me.NoOfIntegers
        copy.ParamID = Me.ParamID
        copy.Value = Me.Value.Clone
        Return copy

    End Function

End Class
