' Describes one expiratory parameter as XML-bound data: attributes for its ID, data type, digit
' counts and limits, plus a nested Value element holding thirteen Double readings, one per BG
' slot. Nothing here validates or formats a value; the limits and digit counts are only carried
' along. Clone copies the scalars and asks the Value object for its own copy.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom1Expiratory

    Private ValueField As PreferenceGasCalculatorCalculatorCustom1ExpiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    ''' <summary>
    ''' Byte maps to xs:unsignedByte, so these digit counts range from 0 to 255, and an out-of-range
    ''' attribute makes deserialization fail.
    ''' </summary>
    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    ''' <summary>
    ''' The limits are held as strings, so this class makes no numeric comparison against Value.
    ''' </summary>
    Private MaxValueField As String

    Private MinValueField As String
#Region " Properites "

    ''' <summary>
    ''' Has no XmlAttribute mark, so the serializer writes it as a child element, not as an
    ''' attribute.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom1ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom1ExpiratoryValue)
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

#End Region
#Region " Methods "

    ''' <summary>
    ''' Value must be set first: Me.Value.Clone throws NullReferenceException when it is Nothing.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom1Expiratory
        Dim newClone As New PreferenceGasCalculatorCalculatorCustom1Expiratory

        ' Objects 
        newClone.Datatype = Me.Datatype
        newClone.MaxValue = Me.MaxValue
        newClone.MinValue = Me.MinValue
        newClone.NoofDecimals = Me.NoofDecimals
        newClone.NoOfIntegers = Me.NoOfIntegers
        newClone.ParamID = Me.ParamID
        ' Cloning Value, not copying its reference, keeps the copy's thirteen readings apart from
        ' the source's.
        newClone.Value = Me.Value.Clone

        Return newClone

    End Function

#End Region
End Class
