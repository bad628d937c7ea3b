' Carries the details of one test parameter: identifiers, display and key names, a settings
' string, a checked flag and unit data. Seven properties are XML attributes. UnitSelected and
' UnitSelectedID carry no attribute, so they serialize as child elements instead. Clone copies
' every property into a new instance by plain assignment.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestParameterSettingParameterDetails

    ''' <summary>
    ''' ParamID and MapParamID are strings here, while the parameter-type class keeps the same-named
    ''' values as Bytes, so moving values between the two needs a conversion.
    ''' </summary>
    Private paramIDField As String

    Private mapParamIDField As String

    Private displayNameField As String

    Private settingsField As String

    Private keyNameField As String

    Private checkedField As Boolean

    Private unitIDField As String

    Private unitIDSelectedField As String

    Private unitSelectedField As Integer

    <XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property MapParamID() As String
        Get
            Return Me.mapParamIDField
        End Get
        Set(ByVal value As String)
            Me.mapParamIDField = value
        End Set
    End Property

    ''' <summary>
    ''' Written in the XML Boolean form, true or false; it defaults to False when the attribute is
    ''' absent.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property Checked() As Boolean
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As Boolean)
            Me.checkedField = value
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
    Public Property Settings() As String
        Get
            Return Me.settingsField
        End Get
        Set(ByVal value As String)
            Me.settingsField = value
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
    ''' Backed by unitIDSelectedField, a string, whereas UnitSelectedID below is backed by
    ''' unitSelectedField, an Integer; check which field each property uses before editing either.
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
    ''' Having no XmlAttribute, it is written as a child element; as an Integer it stays 0 when the
    ''' element is absent.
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
    ''' Every member is a string, a Boolean or an Integer, so plain assignment gives an independent
    ''' copy: value types are copied, strings cannot change in place, and Nothing strings pass
    ''' through unchanged.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestParameterSettingParameterDetails
        Dim myParameterDetail As New ContinuousFlowTestParameterSettingParameterDetails
        myParameterDetail.KeyName = Me.KeyName
        myParameterDetail.MapParamID = Me.MapParamID
        myParameterDetail.ParamID = Me.ParamID
        myParameterDetail.Checked = Me.Checked
        myParameterDetail.DisplayName = Me.DisplayName
        myParameterDetail.Settings = Me.Settings
        myParameterDetail.UnitID = Me.UnitID
        myParameterDetail.UnitSelected = Me.UnitSelected
        myParameterDetail.UnitSelectedID = Me.UnitSelectedID
        Return myParameterDetail

    End Function

End Class
