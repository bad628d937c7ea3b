' Describes one numeric inspiratory parameter. It pairs a nested Value object of thirteen Doubles
' with attributes for its ID, datatype, digit counts and bounds. Value carries no XmlAttribute
' mark, so XmlSerializer writes it as a child element, while the other members become attributes.
' Clone copies the attributes and deep-copies Value through its own Clone.
Option Strict On
Option Explicit On

Imports System

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd","2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PreferenceGasCalculatorCalculatorCustom5Inspiratory
    
    Private ValueField As PreferenceGasCalculatorCalculatorCustom5InspiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    ''' <summary>
    ''' Both digit counts are Bytes, so each is limited to 0 through 255, and an XML value outside
    ''' that range cannot be read into them.
    ''' </summary>
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' MaxValue and MinValue are kept as text. This class neither parses them nor checks Value
    ''' against them.
    ''' </summary>
    Private MaxValueField As String
    
    Private MinValueField As String
    
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom5InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
	
	''' <summary>
	''' Scalar members are copied first, and Value is cloned last. If Value is Nothing, the
	''' Value.Clone call throws a NullReferenceException and no copy is returned.
	''' </summary>
	Public Function Clone() As PreferenceGasCalculatorCalculatorCustom5Inspiratory
        Dim Objectvar As New PreferenceGasCalculatorCalculatorCustom5Inspiratory
        Objectvar.Datatype = Datatype
        Objectvar.MaxValue = MaxValue
        Objectvar.MinValue = MinValue
        Objectvar.NoofDecimals = NoofDecimals
        Objectvar.NoOfIntegers = NoOfIntegers
        Objectvar.ParamID = ParamID
        Objectvar.Value = Value.Clone()
        Return Objectvar
    End Function
End Class
