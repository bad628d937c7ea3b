Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' The test's execution time and device setting as child elements, with the label and help text
''' as attributes. The children are the same types the leak test's TestSettings holds.
''' </summary>
<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestTestSettings

    Private executionTimeField As ExecutionTime

    Private deviceSettingField As DeviceSetting

    Private displayNameField As String

    Private helpTextField As String

    Public Property ExecutionTime() As ExecutionTime
        Get
            Return Me.executionTimeField
        End Get
        Set(ByVal value As ExecutionTime)
            Me.executionTimeField = value
        End Set
    End Property

    Public Property DeviceSetting() As DeviceSetting
        Get
            Return Me.deviceSettingField
        End Get
        Set(ByVal value As DeviceSetting)
            Me.deviceSettingField = value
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

    Public Function Clone() As ContinuousFlowTestTestSettings
        Dim cloneTestSetting As New ContinuousFlowTestTestSettings
        cloneTestSetting.ExecutionTime = Me.ExecutionTime.Clone
        cloneTestSetting.DisplayName = Me.DisplayName
        cloneTestSetting.DeviceSetting = Me.DeviceSetting.Clone
        cloneTestSetting.HelpText = Me.HelpText
        Return cloneTestSetting
    End Function
End Class
