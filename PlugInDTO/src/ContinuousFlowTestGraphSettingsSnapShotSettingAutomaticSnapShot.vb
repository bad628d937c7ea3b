' Holds the automatic-snapshot switch as two XML attributes, a display name and an Enable flag.
' Its Clone returns a new instance carrying the same strings.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestGraphSettingsSnapShotSettingAutomaticSnapShot

    Private displayNameField As String

    ''' <summary>
    ''' Enable is kept as text, not Boolean, so any attribute value is accepted and stored as
    ''' written; code that reads it must do its own parsing.
    ''' </summary>
    Private enableField As String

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
    Public Property Enable() As String
        Get
            Return Me.enableField
        End Get
        Set(ByVal value As String)
            Me.enableField = value
        End Set
    End Property

    ''' <summary>
    ''' Both strings must be non-Nothing, since Clone is called on each; the copy holds the same
    ''' string instances.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsSnapShotSettingAutomaticSnapShot
        Dim myAuto As New ContinuousFlowTestGraphSettingsSnapShotSettingAutomaticSnapShot
        myAuto.DisplayName = Me.DisplayName.Clone()
        myAuto.Enable = Me.Enable.Clone()
        Return myAuto
    End Function
End Class
