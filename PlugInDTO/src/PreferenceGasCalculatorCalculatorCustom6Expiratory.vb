' Describes one parameter for XML. Its six scalar properties are written as attributes, and Value,
' a PreferenceGasCalculatorCalculatorCustom6ExpiratoryValue holding thirteen Doubles, is written
' as a child element. Clone copies the scalars directly and duplicates Value through that class's
' Clone, so the result owns its own numbers.
Option Explicit On
Option Strict On
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom6Expiratory

    Private ValueField As PreferenceGasCalculatorCalculatorCustom6ExpiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String

    ''' <summary>
    ''' Without XmlAttributeAttribute this becomes a nested Value element. It stays Nothing until it
    ''' is assigned or read from XML that contains it.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom6ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom6ExpiratoryValue)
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
    ''' As a Byte the count ranges from 0 to 255, and XmlSerializer fails to read an attribute that
    ''' is not an integer in that range.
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
    ''' Both bounds are kept as text. This class never parses them, so empty or non-numeric strings
    ''' pass through unchanged.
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
    ''' Strings are immutable, so the copy can share them, while Value is cloned because it is a
    ''' mutable object. Value must be set beforehand, since Me.Value.Clone on Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom6Expiratory

        Dim copy As New PreferenceGasCalculatorCalculatorCustom6Expiratory()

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
