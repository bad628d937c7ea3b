' Holds one numeric setting and lets callers copy it with Clone. The setting is a Double value,
' its Double minimum, maximum and resolution, an Integer NoOfDecimal, a display name and a unit
' name. Every property marked XmlAttribute reads and writes its private field directly and checks
' nothing. As a result, nothing here keeps Value between MinimumValue and MaximumValue, and
' nothing ties Resolution to NoOfDecimal.
Imports System.Xml.Serialization

<Global.System.SerializableAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Diagnostics.DebuggerStepThrough()> _
Public Class Compliance

    Private displayNameField As String

    Private unitNameField As String

    Private valueField As Double

    Private minimumValueField As Double

    Private maximumValueField As Double

    Private noOfDecimalField As Integer

    Private resolutionField As Double

    ''' <summary>
    ''' All seven properties carry XmlAttribute, so a serialized Compliance is a single element
    ''' whose data sits entirely in attributes, with no child elements. The Double and Integer
    ''' attributes are written even when they hold 0.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UnitName() As String
        Get
            Return Me.unitNameField
        End Get
        Set(value As String)
            Me.unitNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Double
        Get
            Return Me.valueField
        End Get
        Set(value As Double)
            Me.valueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Double
        Get
            Return Me.minimumValueField
        End Get
        Set(value As Double)
            Me.minimumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As Double
        Get
            Return Me.maximumValueField
        End Get
        Set(value As Double)
            Me.maximumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfDecimal() As Integer
        Get
            Return Me.noOfDecimalField
        End Get
        Set(value As Integer)
            Me.noOfDecimalField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Resolution() As Double
        Get
            Return Me.resolutionField
        End Get
        Set(value As Double)
            Me.resolutionField = value
        End Set
    End Property
    ''' <summary>
    ''' Builds an independent copy by assigning each of the seven properties. Each one is a Double,
    ''' an Integer or an immutable String, so later changes to either object never show in the
    ''' other. Nothing is dereferenced, so an instance with a Nothing DisplayName or UnitName still
    ''' clones without error.
    ''' </summary>
    Public Function Clone() As Compliance
        Dim Complian As New Compliance
        Complian.DisplayName = DisplayName
        Complian.MaximumValue = MaximumValue
        Complian.MinimumValue = MinimumValue
        Complian.NoOfDecimal = NoOfDecimal
        Complian.Resolution = Resolution
        Complian.UnitName = UnitName
        Complian.Value = Value
        Return Complian
    End Function
End Class
