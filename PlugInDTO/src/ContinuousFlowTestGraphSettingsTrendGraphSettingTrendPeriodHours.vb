' Holds the hours part of the trend period: a label and a byte value with a byte minimum and
' maximum, all as XML attributes. Clone produces the independent copy that TrendPeriod.Clone uses.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodHours
    Private displayNameField As String

    ''' <summary>
    ''' Byte, so 0 to 255. The setter stores any byte without checking it against MinimumValue or
    ''' MaximumValue.
    ''' </summary>
    Private valueField As Byte

    Private minimumValueField As Byte

    Private maximumValueField As Byte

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
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As Byte)
            Me.maximumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' All four members are strings or bytes, so assignment alone produces a copy that shares no
    ''' mutable state with the original.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodHours
        Dim CloneObj As New ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodHours
        CloneObj.DisplayName = DisplayName
        CloneObj.MaximumValue = MaximumValue
        CloneObj.MinimumValue = MinimumValue
        CloneObj.Value = Value
        Return CloneObj
    End Function
End Class
