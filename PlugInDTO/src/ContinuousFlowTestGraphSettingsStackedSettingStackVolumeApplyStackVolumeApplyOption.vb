' Holds one stack volume option as three XML attributes (a Byte ID, a display name and a key name)
' and can copy itself.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApplyStackVolumeApplyOption

    ''' <summary>
    ''' ID is a Byte, so option IDs are limited to 0–255; as a value type it is copied by value in
    ''' Clone.
    ''' </summary>
    Private idField As Byte

    Private displayNameField As String

    Private keyNameField As String

    <XmlAttributeAttribute()> _
    Public Property ID() As Byte
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Byte)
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
    Public Property KeyName() As String
        Get
            Return Me.keyNameField
        End Get
        Set(ByVal value As String)
            Me.keyNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Makes a member-by-member copy. The parentheses after each property name are only the empty
    ''' argument list of the getter. No string is dereferenced, so any of them may be Nothing.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApplyStackVolumeApplyOption
        Dim volumeApplyOption As New ContinuousFlowTestGraphSettingsStackedSettingStackVolumeApplyStackVolumeApplyOption
        volumeApplyOption.DisplayName = Me.DisplayName()
        volumeApplyOption.KeyName = Me.KeyName()
        volumeApplyOption.ID = Me.ID()
        Return volumeApplyOption
    End Function
End Class
