' Holds a further test-guide button's label and Checked text, both written as XML attributes.
' Clone creates a new button that carries the same two values.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestTestGuideSettingSkipButton
    Private displayNameField As String

    ''' <summary>
    ''' Stored as text rather than Boolean, so the XML value is not parsed, and Nothing stands for a
    ''' missing attribute.
    ''' </summary>
    Private checkedField As String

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
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As String)
            Me.checkedField = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning the two immutable strings is enough for an independent copy. Nothing values pass
    ''' through without error.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestTestGuideSettingSkipButton
        Dim CloneObj As New ContinuousFlowTestTestGuideSettingSkipButton
        CloneObj.Checked = Checked
        CloneObj.DisplayName = DisplayName
        Return CloneObj
    End Function
End Class
