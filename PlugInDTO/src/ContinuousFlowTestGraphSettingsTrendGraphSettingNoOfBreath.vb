' Describes a breath-count option: a label, a Checked flag stored as text, and a current value
' with its minimum and maximum, all as XML attributes. Nothing here keeps Value between
' MinimumValue and MaximumValue, so callers that need that bound must check it themselves.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestGraphSettingsTrendGraphSettingNoOfBreath
    Private displayNameField As String

    ''' <summary>
    ''' Stored as a string, so whatever text the XML attribute holds is kept as it is, and no
    ''' parsing to a boolean happens here.
    ''' </summary>
    Private checkedField As String

    Private valueField As Byte

    Private minimumValueField As Byte

    ''' <summary>
    ''' Wider than Value. A MaximumValue of 1000 can be stored, while Value itself can only range
    ''' from 0 to 255.
    ''' </summary>
    Private maximumValueField As UInteger

    <XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As String)
            Me.checkedField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property MaximumValue() As UInteger
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As UInteger)
            Me.maximumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' String.Clone returns the same instance, so the strings are shared, and Checked and
    ''' DisplayName must both be non-Nothing before this is called. The three numbers are copied as
    ''' values.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsTrendGraphSettingNoOfBreath
        Dim CloneObj As New ContinuousFlowTestGraphSettingsTrendGraphSettingNoOfBreath
        CloneObj.Checked = Checked.Clone
        CloneObj.DisplayName = DisplayName.Clone
        CloneObj.MaximumValue = MaximumValue
        CloneObj.MinimumValue = MinimumValue
        CloneObj.Value = Value
        Return CloneObj
    End Function
End Class
