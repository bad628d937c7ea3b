Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' The presets of test settings, repeated PrefTypeID elements, with a label and default.
''' </summary>
<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestParameterSettingPredefinedSetting

    Private prefTypeIDField() As ContinuousFlowTestParameterSettingPredefinedSettingPrefTypeID

    Private displayNameField As String

    Private defaultValueField As String

    <XmlElementAttribute("PrefTypeID")> _
    Public Property PrefTypeID() As ContinuousFlowTestParameterSettingPredefinedSettingPrefTypeID()
        Get
            Return Me.prefTypeIDField
        End Get
        Set(ByVal value As ContinuousFlowTestParameterSettingPredefinedSettingPrefTypeID())
            Me.prefTypeIDField = value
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
    Public Property DefaultValue() As String
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As String)
            Me.defaultValueField = value
        End Set
    End Property

    Public Function Clone() As ContinuousFlowTestParameterSettingPredefinedSetting
        Dim predefinedSetting As New ContinuousFlowTestParameterSettingPredefinedSetting
        predefinedSetting.DefaultValue = Me.DefaultValue
        predefinedSetting.DisplayName = Me.DisplayName
        predefinedSetting.PrefTypeID = Me.PrefTypeID
        Return predefinedSetting
    End Function
End Class
