' Holds a display name and help text that XmlSerializer reads and writes as two XML attributes on
' a nested element with no type name of its own. Clone gives back a separate holder object that
' carries the same two string values.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestGasSetting
    Private displayNameField As String

    Private helpTextField As String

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
    ''' String.Clone returns the same string instance, so this copy shares both strings. Because
    ''' Clone is called on DisplayName and HelpText, both must be set beforehand, or the call raises
    ''' NullReferenceException.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGasSetting
        Dim CloneObj As New ContinuousFlowTestGasSetting
        CloneObj.DisplayName = DisplayName.Clone
        CloneObj.HelpText = HelpText.Clone
        Return CloneObj
    End Function
End Class
