''' <summary>
''' Describes one viscosity-intercept setting of a user gas for XML serialization. The numbers live
''' in a nested Value object written as a child element, while the identifier, unit, label, data
''' type, digit counts and limits are attributes. Unlike the coefficient record above, it has no
''' default, set or select attributes, so code copying between the two must not expect them. Every
''' property simply stores or returns its field, with no validation.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas6ViscosityIntercept
    Inherits Object

    ''' <summary>
    ''' Serialized as a child element named Value. It stays Nothing unless assigned, so callers
    ''' reading its CG values must check it first.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas6ViscosityInterceptValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte digit counts limit the XML text to whole numbers from 0 to 255. Any other text fails
    ''' deserialization rather than being clamped.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    ''' <summary>
    ''' The limits stay as strings and are neither parsed nor enforced against the numbers in Value.
    ''' </summary>
    Private maxValueField As String

    Private minValueField As String

    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas6ViscosityInterceptValue
        Get
            Return Me.valueField
        End Get
        Set(value As PreferenceGasCalculatorCustomGasesUserGas6ViscosityInterceptValue)
            Me.valueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(value As String)
            Me.paramIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(value As String)
            Me.unitIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(value As String)
            Me.datatypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(value As String)
            Me.maxValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(value As String)
            Me.minValueField = value
        End Set
    End Property
End Class
