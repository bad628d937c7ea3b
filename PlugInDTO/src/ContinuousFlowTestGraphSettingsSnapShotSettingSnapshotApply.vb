' Describes what snapshots apply to: a list of ApplyTo items plus a display name and a Byte value,
' all read from and written to XML. Clone makes a new instance whose item array is a fresh array
' holding the same ApplyTo objects.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApply

    Private snapshotApplytoField() As ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApplyApplyTo

    Private displayNameField As String

    Private valueField As Byte

    ''' <summary>
    ''' XmlElement writes each array item as a repeated ApplyTo element directly under this element,
    ''' with no wrapping list element; the property name SnapshotApply itself never appears in the
    ''' XML.
    ''' </summary>
    <XmlElementAttribute("ApplyTo")> _
    Public Property SnapshotApply() As ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApplyApplyTo()
        Get
            Return Me.snapshotApplytoField
        End Get
        Set(ByVal value() As ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApplyApplyTo)
            Me.snapshotApplytoField = value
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
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    Public Function Clone() As ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApply
        Dim apply As New ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApply
        apply.DisplayName = Me.DisplayName.Clone
        apply.Value = Me.Value
        ' Array.Clone yields a shallow copy typed as Object, which is converted back to the array
        ' type on assignment; both this array and DisplayName above must be non-Nothing, or the
        ' call throws.
        apply.SnapshotApply = Me.SnapshotApply.Clone()
        Return apply
    End Function
End Class
