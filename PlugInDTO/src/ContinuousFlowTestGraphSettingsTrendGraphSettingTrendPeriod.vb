' Describes the trend-period option. It has Hours, Minutes and Seconds parts written as child
' elements, and attributes for a label, a byte Checked flag, byte bounds and an Integer SetValue.
' Clone gives the copy its own three time parts and copies the rest by assignment. As a result,
' the copy can be edited without changing the original's time parts.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriod
    ''' <summary>
    ''' This property and the next two time parts serialize as child elements. Clone requires all
    ''' three to be non-Nothing.
    ''' </summary>
    Private hoursField As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodHours

    Private minutesField As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodMinutes

    Private secondsField As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodSeconds

    Private displayNameField As String

    ''' <summary>
    ''' Byte here, unlike the string Checked on the sampling-period option. The XML attribute must
    ''' therefore hold a number from 0 to 255, not arbitrary text.
    ''' </summary>
    Private checkedField As Byte

    Private minimumValueField As Byte

    Private maximumValueField As Byte

    ''' <summary>
    ''' Integer, so it can hold totals beyond the byte range of the bounds. For example, 3600 fits
    ''' here but not in MaximumValue.
    ''' </summary>
    Private setValueField As Integer

    Public Property Hours() As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodHours
        Get
            Return Me.hoursField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodHours)
            Me.hoursField = value
        End Set
    End Property

    Public Property Minutes() As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodMinutes
        Get
            Return Me.minutesField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodMinutes)
            Me.minutesField = value
        End Set
    End Property

    Public Property Seconds() As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodSeconds
        Get
            Return Me.secondsField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriodSeconds)
            Me.secondsField = value
        End Set
    End Property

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
    Public Property Checked() As Byte
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As Byte)
            Me.checkedField = value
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

    <XmlAttributeAttribute()> _
    Public Property SetValue() As Integer
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Integer)
            Me.setValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Calls Clone on Hours, Minutes and Seconds without checking for Nothing. A missing time part
    ''' raises NullReferenceException at that call.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriod
        Dim CloneObj As New ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriod
        CloneObj.Checked = Checked
        CloneObj.DisplayName = DisplayName
        CloneObj.Hours = Hours.Clone
        CloneObj.MaximumValue = MaximumValue
        CloneObj.MinimumValue = MinimumValue
        CloneObj.Minutes = Minutes.Clone
        CloneObj.Seconds = Seconds.Clone
        CloneObj.SetValue = SetValue
        Return CloneObj
    End Function
End Class
