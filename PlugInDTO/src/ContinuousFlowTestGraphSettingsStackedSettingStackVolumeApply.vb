' Describes how stack volume is applied: a list of option items plus a display name and a Byte
' value, serialized to XML. Clone builds a new instance but hands it the same option array, so the
' copy and the source hold a single array between them.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApply

    Private stackVolumeApplyOptionField() As ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApplyStackVolumeApplyOption

    Private displayNameField As String

    Private valueField As Byte

    ''' <summary>
    ''' Each option appears as a repeated StackVolumeApplyOption element right under this element,
    ''' with no wrapping list.
    ''' </summary>
    <XmlElementAttribute("StackVolumeApplyOption")> _
    Public Property StackVolumeApplyOption() As ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApplyStackVolumeApplyOption()
        Get
            Return Me.stackVolumeApplyOptionField
        End Get
        Set(ByVal value() As ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApplyStackVolumeApplyOption)
            Me.stackVolumeApplyOptionField = value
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

    ''' <summary>
    ''' Value is a Byte; nothing in this class ties it to an option ID, so matching it against the
    ''' options is left to callers.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    Public Function Clone() As ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApply
        Dim volumeToStack As New ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApply
        volumeToStack.DisplayName = Me.DisplayName
        ' The array reference itself is assigned, so replacing or editing an option through either
        ' object shows in both; a Nothing array stays Nothing.
        volumeToStack.StackVolumeApplyOption = Me.StackVolumeApplyOption
        volumeToStack.Value = Me.Value
        Return volumeToStack
    End Function
End Class
