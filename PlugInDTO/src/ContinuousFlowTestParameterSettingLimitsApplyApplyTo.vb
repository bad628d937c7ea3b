' Holds one limit target as two XML attributes, a Byte id and a display name, with a Clone that
' copies both into a new instance.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestParameterSettingLimitsApplyApplyTo

    Private idField As Byte

    Private displayNameField As String

    ''' <summary>
    ''' The lowercase property name is also the XML attribute name, so the document must use id and
    ''' not ID, because XML names are case-sensitive.
    ''' </summary>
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
    ''' No member is dereferenced, so a Nothing DisplayName is copied as Nothing.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestParameterSettingLimitsApplyApplyTo
        Dim applyTo As New ContinuousFlowTestParameterSettingLimitsApplyApplyTo
        applyTo.DisplayName = Me.DisplayName
        applyTo.id = Me.id
        Return applyTo
    End Function
End Class
