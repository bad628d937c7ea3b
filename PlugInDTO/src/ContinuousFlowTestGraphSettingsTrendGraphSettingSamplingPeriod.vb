' Describes the sampling-period option. Its Minute and Seconds parts are written as child
' elements. Its attributes are a label, Checked text, a byte minimum and maximum, and an Integer
' SetValue. Clone gives the copy its own Minute and Seconds objects and shares only the immutable
' strings. As a result, editing the copy's time parts leaves the original unchanged.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization


<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriod
    ''' <summary>
    ''' Child element that holds the minute part with its own value and bounds. Clone depends on
    ''' this being set.
    ''' </summary>
    Private minuteField As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriodMinute

    Private secondsField As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriodSeconds

    Private displayNameField As String

    Private checkedField As String

    Private minimumValueField As Byte

    Private maximumValueField As Byte

    ''' <summary>
    ''' Integer rather than Byte. Unlike MinimumValue and MaximumValue, it can hold values above
    ''' 255, such as 600, or values below zero.
    ''' </summary>
    Private setValueField As Integer

    Public Property Minute() As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriodMinute
        Get
            Return Me.minuteField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriodMinute)
            Me.minuteField = value
        End Set
    End Property

    Public Property Seconds() As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriodSeconds
        Get
            Return Me.secondsField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriodSeconds)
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
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As String)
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
    ''' Strings and numbers are copied by assignment, and both time parts are deep-copied through
    ''' their own Clone methods.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriod
        Dim CloneObj As New ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriod
        CloneObj.Checked = Checked
        CloneObj.DisplayName = DisplayName
        CloneObj.MaximumValue = MaximumValue
        CloneObj.MinimumValue = MinimumValue
        ' If Minute or Seconds is Nothing, calling Clone on it raises NullReferenceException, so
        ' both parts must exist before the parent is cloned.
        CloneObj.Minute = Minute.Clone
        CloneObj.Seconds = Seconds.Clone
        CloneObj.SetValue = SetValue
        Return CloneObj
    End Function
End Class
