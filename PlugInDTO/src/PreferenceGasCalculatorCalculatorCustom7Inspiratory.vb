' Describes one parameter for XML. The six scalar properties become attributes, and Value, a
' PreferenceGasCalculatorCalculatorCustom7InspiratoryValue, becomes a child element. Clone copies
' the scalars and gets an independent Value by calling that object's own Clone.
Option Explicit On
Option Strict On
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom7Inspiratory

    Private ValueField As PreferenceGasCalculatorCalculatorCustom7InspiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String

    ''' <summary>
    ''' With no XmlAttributeAttribute, this is written as a nested Value element. It holds Nothing
    ''' until it is set in code or read from XML that has it.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom7InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom7InspiratoryValue)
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
    ''' Declared as Byte, the count lies between 0 and 255, and XML whose attribute is not such an
    ''' integer cannot be deserialized.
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
    ''' The bounds are plain strings that are never parsed here, so whatever text is assigned, even
    ''' empty, is kept unchanged.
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
    ''' Immutable strings can be shared with the copy, but Value is duplicated through its Clone so
    ''' later edits stay separate. Clone requires Value to be set, since calling Clone on Nothing
    ''' throws NullReferenceException.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom7Inspiratory

        Dim copy As New PreferenceGasCalculatorCalculatorCustom7Inspiratory()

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
