Imports System.CodeDom.Compiler
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' The continuous-flow test's parameters: presets, view, the parameter and standard lists (each
''' wrapped in its own element) and where limits apply, with the label and help text as attributes.
''' </summary>
<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestParameterSetting

    Private predefinedSettingField As ContinuousFlowTestParameterSettingPredefinedSetting

    Private parameterViewField As ContinuousFlowTestParameterSettingParameterView

    Private parameterListField As Collection(Of ContinuousFlowTestParameterSettingParameterDetails)

    Private standardListField As Collection(Of ContinuousFlowTestParameterSettingStandardDetails)

    Private limitsApplyField As ContinuousFlowTestParameterSettingLimitsApply

    Private displayNameField As String

    Private helpTextField As String

    Public Property PredefinedSetting() As ContinuousFlowTestParameterSettingPredefinedSetting
        Get
            Return Me.predefinedSettingField
        End Get
        Set(ByVal value As ContinuousFlowTestParameterSettingPredefinedSetting)
            Me.predefinedSettingField = value
        End Set
    End Property

    Public Property ParameterView() As ContinuousFlowTestParameterSettingParameterView
        Get
            Return Me.parameterViewField
        End Get
        Set(ByVal value As ContinuousFlowTestParameterSettingParameterView)
            Me.parameterViewField = value
        End Set
    End Property

    <XmlArrayItemAttribute("ParameterDetails", IsNullable:=False)> _
    Public Property ParameterList() As Collection(Of ContinuousFlowTestParameterSettingParameterDetails)
        Get
            Return Me.parameterListField
        End Get
        Set(ByVal value As Collection(Of ContinuousFlowTestParameterSettingParameterDetails))
            Me.parameterListField = value
        End Set
    End Property

    <XmlArrayItemAttribute("StandardDetails", IsNullable:=False)> _
    Public Property StandardList() As Collection(Of ContinuousFlowTestParameterSettingStandardDetails)
        Get
            Return Me.standardListField
        End Get
        Set(ByVal value As Collection(Of ContinuousFlowTestParameterSettingStandardDetails))
            Me.standardListField = value
        End Set
    End Property

    Public Property LimitsApply() As ContinuousFlowTestParameterSettingLimitsApply
        Get
            Return Me.limitsApplyField
        End Get
        Set(ByVal value As ContinuousFlowTestParameterSettingLimitsApply)
            Me.limitsApplyField = value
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
    Public Property HelpText() As String
        Get
            Return Me.helpTextField
        End Get
        Set(ByVal value As String)
            Me.helpTextField = value
        End Set
    End Property

    Public Function Clone() As ContinuousFlowTestParameterSetting
        Dim cloneParameterSetting As New ContinuousFlowTestParameterSetting
        Dim clonedParameters As New Collection(Of ContinuousFlowTestParameterSettingParameterDetails)
        Dim clonedStandards As New Collection(Of ContinuousFlowTestParameterSettingStandardDetails)
        Dim i As Integer

        cloneParameterSetting.DisplayName = Me.DisplayName
        cloneParameterSetting.HelpText = Me.HelpText
        cloneParameterSetting.LimitsApply = Me.LimitsApply.Clone

        For i = 0 To ParameterList.Count - 1
            clonedParameters.Add(ParameterList(i).Clone())
        Next

        cloneParameterSetting.ParameterList = clonedParameters
        cloneParameterSetting.ParameterView = Me.ParameterView.Clone
        cloneParameterSetting.PredefinedSetting = Me.PredefinedSetting.Clone

        For i = 0 To Me.StandardList.Count - 1
            clonedStandards.Add(StandardList(i).Clone())
        Next

        cloneParameterSetting.StandardList = clonedStandards
        Return cloneParameterSetting
    End Function
End Class
