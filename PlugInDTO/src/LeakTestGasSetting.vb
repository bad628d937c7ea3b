' Holds a display name and help text, which XmlSerializer reads and writes as attributes of one
' element. Clone copies both into a new instance.
Imports System.ComponentModel

<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
DesignerCategory("code")> _
Public Class LeakTestGasSetting

    Private displayNameField As String

    Private helpTextField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property HelpText() As String
        Get
            Return Me.helpTextField
        End Get
        Set(ByVal value As String)
            Me.helpTextField = value
        End Set
    End Property

    ''' <summary>
    ''' Both values are strings, so the copy gets the same text. A Nothing value stays Nothing, and
    ''' reassigning either object's text later leaves the other unchanged.
    ''' </summary>
    Public Function Clone() As LeakTestGasSetting
        Dim ret As New LeakTestGasSetting()
        ret.DisplayName = Me.DisplayName
        ret.HelpText = Me.HelpText
        Return ret
    End Function
End Class
