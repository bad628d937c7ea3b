Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' One entry of the continuous-flow test's list: an ID and a display name, both attributes.
''' </summary>
<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestListItem

    Private idField As String

    Private displayNameField As String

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

    Public Function CloneItem() As ContinuousFlowTestListItem
        Dim list As New ContinuousFlowTestListItem
        list.DisplayName = Me.DisplayName
        list.ID = Me.ID
        Return list
    End Function
End Class
