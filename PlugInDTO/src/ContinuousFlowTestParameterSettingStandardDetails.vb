' Carries the details of one standard parameter: a Byte ParamID, display and key names, and unit
' data. Four properties are XML attributes, while UnitSelected and UnitSelectedID have none and
' serialize as child elements. Clone copies all six properties by assignment into a new instance.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestParameterSettingStandardDetails

    Private paramIDField As Byte

    Private displayNameField As String

    Private keyNameField As String

    Private unitIDField As String

    Private unitIDSelectedField As String

    Private unitSelectedField As Integer

    ''' <summary>
    ''' ParamID is a Byte here, while the parameter details class keeps ParamID as a string;
    ''' converting between them needs a parse, and only values 0–255 fit.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property ParamID() As Byte
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As Byte)
            Me.paramIDField = value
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

    <XmlAttributeAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by unitIDSelectedField, a string; UnitSelectedID below is the Integer backed by
    ''' unitSelectedField, so match each property to its field when editing.
    ''' </summary>
    Public Property UnitSelected() As String
        Get
            Return Me.unitIDSelectedField
        End Get
        Set(ByVal value As String)
            Me.unitIDSelectedField = value
        End Set
    End Property

    ''' <summary>
    ''' Stays 0 when the element is missing from the XML or the object is new, since Integer fields
    ''' start at 0.
    ''' </summary>
    Public Property UnitSelectedID() As Integer
        Get
            Return Me.unitSelectedField
        End Get
        Set(ByVal value As Integer)
            Me.unitSelectedField = value
        End Set
    End Property

    ''' <summary>
    ''' No member is dereferenced, so any string may be Nothing; the copy shares the immutable
    ''' strings and copies the numbers by value.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestParameterSettingStandardDetails
        Dim standardDetail As New ContinuousFlowTestParameterSettingStandardDetails
        standardDetail.DisplayName = Me.DisplayName
        standardDetail.KeyName = Me.KeyName
        standardDetail.ParamID = Me.ParamID
        standardDetail.UnitID = Me.UnitID
        standardDetail.UnitSelected = Me.UnitSelected
        standardDetail.UnitSelectedID = Me.UnitSelectedID
        Return standardDetail
    End Function

End Class
