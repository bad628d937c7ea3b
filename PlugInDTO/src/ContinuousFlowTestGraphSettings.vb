' Holds the graph settings for a continuous flow test as an XML-serializable object. The three
' child settings objects become nested elements, and the ID, DisplayName and HelpText strings
' become attributes of the same element. Clone builds a new instance: it copies the strings and
' calls Clone on each child, and each child clones its own members in turn. As a result, each
' child object in the copy is a new instance rather than one shared with the source.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestGraphSettings

    Private stackedSettingField As ContinuousFlowTestGraphSettingsStackedSetting

    Private snapShotSettingField As ContinuousFlowTestGraphSettingsSnapShotSetting

    Private trendGraphSettingField As ContinuousFlowTestGraphSettingsTrendGraphSetting

    Private idField As String

    Private displayNameField As String

    Private helpTextField As String

        ''' <summary>
        ''' Serialized as a child element named StackedSetting because no attribute overrides it;
        ''' SnapShotSetting and TrendGraphSetting below are written the same way.
        ''' </summary>
        Public Property StackedSetting() As ContinuousFlowTestGraphSettingsStackedSetting
        Get
            Return Me.stackedSettingField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsStackedSetting)
            Me.stackedSettingField = value
        End Set
    End Property

    Public Property SnapShotSetting() As ContinuousFlowTestGraphSettingsSnapShotSetting
        Get
            Return Me.snapShotSettingField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsSnapShotSetting)
            Me.snapShotSettingField = value
        End Set
    End Property

    Public Property TrendGraphSetting() As ContinuousFlowTestGraphSettingsTrendGraphSetting
        Get
            Return Me.trendGraphSettingField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSetting)
            Me.trendGraphSettingField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal value As String)
            Me.idField = value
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

    ''' <summary>
    ''' HelpText, ID and all three child settings must be non-Nothing here, since Clone is called on
    ''' each; DisplayName alone is copied without a call, so it may be Nothing.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettings
        Dim myContinuousFlowTestGraphSettings As New ContinuousFlowTestGraphSettings
        myContinuousFlowTestGraphSettings.DisplayName = Me.DisplayName
        ' String.Clone returns the same string instance, so the copy shares the text; this is
        ' harmless because strings cannot be changed in place.
        myContinuousFlowTestGraphSettings.HelpText = Me.HelpText.Clone()
        myContinuousFlowTestGraphSettings.ID = Me.ID.Clone()
        ' Each child Clone also dereferences its own members, so a child with a missing part fails
        ' at this point too, leaving no partial copy returned.
        myContinuousFlowTestGraphSettings.SnapShotSetting = Me.SnapShotSetting.Clone()
        myContinuousFlowTestGraphSettings.StackedSetting = Me.StackedSetting.Clone()
        myContinuousFlowTestGraphSettings.TrendGraphSetting = Me.TrendGraphSetting.Clone()
        Return myContinuousFlowTestGraphSettings
    End Function

End Class
