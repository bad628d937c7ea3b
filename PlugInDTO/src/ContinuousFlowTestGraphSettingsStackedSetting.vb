' Groups the stacked-graph settings: a breath-to-stack setting and a stack-volume apply setting as
' child elements, and a display name attribute. Clone asks each child for its own copy and takes
' the same name. The new object therefore holds new child instances, though the stack-volume copy
' keeps the source's option array.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestGraphSettingsStackedSetting

    Private breathToStackField As ContinuousFlowTestGraphSettingsStackedSettingBreathToStack

    Private stackVolumeApplyField As ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApply

    Private displayNameField As String

    Public Property BreathToStack() As ContinuousFlowTestGraphSettingsStackedSettingBreathToStack
        Get
            Return Me.breathToStackField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsStackedSettingBreathToStack)
            Me.breathToStackField = value
        End Set
    End Property

    Public Property StackVolumeApply() As ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApply
        Get
            Return Me.stackVolumeApplyField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApply)
            Me.stackVolumeApplyField = value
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
    ''' All three members must be set, because each is dereferenced; a Nothing BreathToStack,
    ''' StackVolumeApply or DisplayName ends the clone with a NullReferenceException.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsStackedSetting
        Dim myContinuousFlow As New ContinuousFlowTestGraphSettingsStackedSetting
        myContinuousFlow.BreathToStack = Me.BreathToStack.Clone()
        ' Clone without parentheses still calls the method; on a string it returns the same
        ' instance, so the name is shared.
        myContinuousFlow.DisplayName = Me.DisplayName.Clone
        myContinuousFlow.StackVolumeApply = Me.StackVolumeApply.Clone()
        Return myContinuousFlow
    End Function
End Class
