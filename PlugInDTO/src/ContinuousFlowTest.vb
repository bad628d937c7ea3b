Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' Root of the continuous-flow test setup, read from
''' /DeviceCommunication/Devices/Device/TestElements/ContinuousFlowTest. The sections are child
''' elements named after their properties, the list items repeat directly under the root.
''' </summary>
<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True), _
XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Public Class ContinuousFlowTest
    Implements IContinuousFlowTest

    Private listItemField() As ContinuousFlowTestListItem

    Private testSettingsField As ContinuousFlowTestTestSettings

    Private parameterSettingField As ContinuousFlowTestParameterSetting

    Private graphSettingsField As ContinuousFlowTestGraphSettings

    Private testGuideSettingField As ContinuousFlowTestTestGuideSetting

    Private gasSettingField As ContinuousFlowTestGasSetting

    Private helpTextField As String

    Private isDraggedValue As Boolean

    Public Function GetListItem() As ContinuousFlowTestListItem() Implements IContinuousFlowTest.GetListItem
        Return Me.listItemField
    End Function

    <XmlElementAttribute("ListItem")> _
    Public Property ListItems() As ContinuousFlowTestListItem()
        Get
            Return Me.listItemField
        End Get
        Set(ByVal value As ContinuousFlowTestListItem())
            Me.listItemField = value
        End Set
    End Property

    Public Property TestSettings() As ContinuousFlowTestTestSettings Implements IContinuousFlowTest.TestSettings
        Get
            Return Me.testSettingsField
        End Get
        Set(ByVal value As ContinuousFlowTestTestSettings)
            Me.testSettingsField = value
        End Set
    End Property

    Public Property ParameterSetting() As ContinuousFlowTestParameterSetting Implements IContinuousFlowTest.ParameterSetting
        Get
            Return Me.parameterSettingField
        End Get
        Set(ByVal value As ContinuousFlowTestParameterSetting)
            Me.parameterSettingField = value
        End Set
    End Property

    Public Property GraphSettings() As ContinuousFlowTestGraphSettings Implements IContinuousFlowTest.GraphSettings
        Get
            Return Me.graphSettingsField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettings)
            Me.graphSettingsField = value
        End Set
    End Property

    Public Property TestGuideSetting() As ContinuousFlowTestTestGuideSetting Implements IContinuousFlowTest.TestGuideSetting
        Get
            Return Me.testGuideSettingField
        End Get
        Set(ByVal value As ContinuousFlowTestTestGuideSetting)
            Me.testGuideSettingField = value
        End Set
    End Property

    Public Property GasSetting() As ContinuousFlowTestGasSetting Implements IContinuousFlowTest.GasSetting
        Get
            Return Me.gasSettingField
        End Get
        Set(ByVal value As ContinuousFlowTestGasSetting)
            Me.gasSettingField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property HelpText() As String Implements IContinuousFlowTest.HelpText
        Get
            Return Me.helpTextField
        End Get
        Set(ByVal value As String)
            Me.helpTextField = value
        End Set
    End Property

    Public Property Isdragged() As Boolean Implements IContinuousFlowTest.Isdragged
        Get
            Return Me.isDraggedValue
        End Get
        Set(ByVal value As Boolean)
            Me.isDraggedValue = value
        End Set
    End Property

    ''' <summary>
    ''' Every section is copied through its own Clone, so all of them and the list items must be set.
    ''' </summary>
    Public Function Clone() As IContinuousFlowTest Implements IContinuousFlowTest.Clone
        Dim cloneTest As New ContinuousFlowTest
        Dim i As Integer
        Dim clonedItems(Me.ListItems.Length - 1) As ContinuousFlowTestListItem

        For i = 0 To Me.ListItems.Length - 1
            clonedItems(i) = ListItems(i).CloneItem()
        Next

        cloneTest.ListItems = clonedItems
        cloneTest.TestSettings = Me.TestSettings.Clone
        cloneTest.TestGuideSetting = Me.TestGuideSetting.Clone
        cloneTest.ParameterSetting = Me.ParameterSetting.Clone
        cloneTest.HelpText = Me.HelpText
        cloneTest.GraphSettings = Me.GraphSettings.Clone
        cloneTest.GasSetting = Me.GasSetting.Clone

        Return cloneTest
    End Function

End Class
