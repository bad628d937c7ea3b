' Pairs a one-byte id with a display name, both serialized as XML attributes, and offers Clone to
' copy it field by field.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApplyApplyTo
    ''' <summary>
    ''' Byte, so only ids from 0 to 255 fit. An id attribute in the XML outside that range cannot be
    ''' read into this field.
    ''' </summary>
    Private idField As Byte

    Private displayNameField As String

    <XmlAttributeAttribute()> _
    Public Property id() As Byte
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
    ''' <summary>
    ''' Copies both members by plain assignment, so a DisplayName of Nothing is carried over as
    ''' Nothing without error.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApplyApplyTo
        Dim CloneObj As New ContinuousFlowTestGraphSettingsSnapShotSettingSnapshotApplyApplyTo
        CloneObj.DisplayName = DisplayName
        CloneObj.id = id
        Return CloneObj
    End Function
End Class
