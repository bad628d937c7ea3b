''' <summary>
''' Bundles a Value object of thirteen Double readings with attribute text naming the parameter, its
''' data type, its integer and decimal digit counts, and its lower and upper bounds. Under
''' XmlSerializer, Value is a nested element and the others are attributes of this element. Clone
''' makes a copy whose Value comes from that object's own Clone, giving the copy separate readings.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom3Inspiratory

    Private ValueField As PreferenceGasCalculatorCalculatorCustom3InspiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String


    ''' <summary>
    ''' There is no XmlAttribute marker here, so Value serializes as a child element. It remains
    ''' Nothing until set or deserialized.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom3InspiratoryValue
        Get
            Return Me.ValueField
        End Get

        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom3InspiratoryValue)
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
    ''' Digit counts are Byte and can hold only 0 to 255. An attribute value outside that range
    ''' makes deserialization fail.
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
    ''' Bounds stay as raw strings; this class does not parse them or check Value against them.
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
    ''' Requires Value to be set: with Value Nothing, Me.Value.Clone throws a
    ''' NullReferenceException. String properties share their references, which is enough because
    ''' .NET strings are immutable.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom3Inspiratory
        Dim u As New PreferenceGasCalculatorCalculatorCustom3Inspiratory
        u.Datatype = Me.Datatype
        u.MaxValue = Me.MaxValue
        u.MinValue = Me.MinValue
        u.NoofDecimals = Me.NoofDecimals
        u.NoOfIntegers = Me.NoOfIntegers
        u.ParamID = Me.ParamID
        u.Value = Me.Value.Clone
        Return u
    End Function
End Class
