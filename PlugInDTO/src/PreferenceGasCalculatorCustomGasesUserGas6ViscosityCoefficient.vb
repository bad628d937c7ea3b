''' <summary>
''' Holds one viscosity-coefficient setting of a user gas as an XML-serializable record. The six
''' numbers sit in a nested Value object. The identifier, unit, label, default and set values,
''' select flag, data type, digit counts and limits are XML attributes of the same element. Every
''' property only stores or returns its backing field, so nothing here validates, converts or limits
''' what is kept; any range or format check has to happen in the code that reads MaxValue, MinValue
''' and the digit counts.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficient
    Inherits Object

    ''' <summary>
    ''' Written as a child element named Value rather than an attribute, because its property
    ''' carries no XmlAttribute marking. It stays Nothing until a caller or the deserializer assigns
    ''' it.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficientValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Decimal rather than Double, so an attribute such as 0.1 round-trips exactly. Attribute text
    ''' that is not a number makes deserialization fail instead of yielding zero.
    ''' </summary>
    Private defaultValueField As Decimal

    ''' <summary>
    ''' Kept apart from defaultValueField so the value in effect can differ from the default.
    ''' Neither is compared here with the other or with the limits.
    ''' </summary>
    Private setValueField As Decimal

    Private selectField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte, so the XML text must be a whole number from 0 to 255. Anything negative or larger
    ''' makes deserialization fail rather than being clamped.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    ''' <summary>
    ''' The limits are unparsed strings, unlike the Decimal values they describe, so a caller
    ''' comparing against them must convert first. A missing attribute leaves them Nothing.
    ''' </summary>
    Private maxValueField As String

    Private minValueField As String

    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficientValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficientValue)
            Me.valueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Decimal
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Decimal)
            Me.setValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property
End Class
