' Groups the snapshot part of the graph settings. An automatic-snapshot switch and a snapshot
' apply list are stored as child elements, with a display name and a count as attributes. Clone
' copies the two scalar values directly and delegates to each child's Clone, so the result owns
' new child objects.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestGraphSettingsSnapShotSetting

    Private automaticSnapShotField As ContinuousFlowTestGraphSettingsSnapShotSettingAutomaticSnapShot

    Private snapshotApplyField As ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApply

    Private displayNameField As String

    Private snapShotCountField As Byte

    Public Property AutomaticSnapShot() As ContinuousFlowTestGraphSettingsSnapShotSettingAutomaticSnapShot
        Get
            Return Me.automaticSnapShotField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsSnapShotSettingAutomaticSnapShot)
            Me.automaticSnapShotField = value
        End Set
    End Property

    Public Property SnapshotApply() As ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApply
        Get
            Return Me.snapshotApplyField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApply)
            Me.snapshotApplyField = value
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
    ''' SnapShotCount is a Byte, so it is limited to 0–255; an XML value such as 300 does not fit
    ''' and makes deserialization fail rather than wrap around.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property SnapShotCount() As Byte
        Get
            Return Me.snapShotCountField
        End Get
        Set(ByVal value As Byte)
            Me.snapShotCountField = value
        End Set
    End Property

    ''' <summary>
    ''' SnapshotApply and AutomaticSnapShot each get their own copy, so changing Enable on one
    ''' does not show in the other. Both must be set.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsSnapShotSetting
        Dim myContinuousFlowTestGraphSettingsSnapShotSetting As New ContinuousFlowTestGraphSettingsSnapShotSetting
        ' DisplayName is assigned by reference without calling Clone, so a Nothing name is copied
        ' as Nothing, unlike the two children, which are dereferenced.
        myContinuousFlowTestGraphSettingsSnapShotSetting.DisplayName = Me.DisplayName
        myContinuousFlowTestGraphSettingsSnapShotSetting.SnapShotCount = Me.SnapShotCount
        myContinuousFlowTestGraphSettingsSnapShotSetting.AutomaticSnapShot = Me.AutomaticSnapShot.Clone()
        ' SnapshotApply.Clone gives a new array but puts the same ApplyTo objects in it, so those
        ' items stay common to the source and the copy.
        myContinuousFlowTestGraphSettingsSnapShotSetting.SnapshotApply = Me.SnapshotApply.Clone()
        Return myContinuousFlowTestGraphSettingsSnapShotSetting
    End Function
End Class
