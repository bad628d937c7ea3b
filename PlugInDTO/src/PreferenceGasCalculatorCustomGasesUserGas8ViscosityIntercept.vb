' Holds the viscosity-intercept setting of UserGas8 for XmlSerializer. It has a Value child
' element with the six numeric terms, plus attributes that describe how the setting is shown and
' bounded. It has the same shape as the coefficient setting except that it lacks DefaultValue,
' SetValue and Select. XmlSerializer ignores those attributes if they appear on this element
' rather than storing them.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlType(AnonymousType:=true)>  _
Public Partial Class PreferenceGasCalculatorCustomGasesUserGas8ViscosityIntercept
    
    ''' <summary>
    ''' Stays Nothing until it is set or until the XML supplies a Value child, so readers must check
    ''' it before reaching into its terms.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas8ViscosityInterceptValue
    
    Private paramIDField As String
    
    ''' <summary>
    ''' Kept as an opaque string; nothing here resolves it against any list of units.
    ''' </summary>
    Private unitIDField As String
    
    Private displayNameField As String
    
    Private datatypeField As String
    
    ''' <summary>
    ''' Byte restricts both digit counts to 0–255. Attribute text that is out of range or not
    ''' numeric makes deserialization throw.
    ''' </summary>
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    ''' <summary>
    ''' The bounds are held as raw text and never parsed here, so nothing guarantees they are
    ''' numbers.
    ''' </summary>
    Private maxValueField As String
    
    Private minValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas8ViscosityInterceptValue
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set
            Me.unitIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property
End Class
