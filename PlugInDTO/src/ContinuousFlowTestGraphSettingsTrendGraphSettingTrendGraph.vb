' Holds the trend-graph switch as a label and an Enable flag kept as text, both written as XML
' attributes. Clone copies both strings by assignment.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestGraphSettingsTrendGraphSettingTrendGraph
    Private displayNameField As String

    ''' <summary>
    ''' A string rather than a Boolean, so the attribute text is kept as read, and interpreting it
    ''' is left to callers.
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
    ''' Strings are immutable, so sharing them gives the copy the same values. Nothing values are
    ''' carried over without error.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendGraph
        Dim CloneObj As New ContinuousFlowTestGraphSettingsTrendGraphSettingTrendGraph
        CloneObj.DisplayName = DisplayName
        CloneObj.Enable = Enable
        Return CloneObj
    End Function
End Class
