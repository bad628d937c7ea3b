' Holds the breath-to-stack setting as six XML attributes: an ID, a display name, an Enabled flag
' kept as text, and a value with its minimum and maximum, each a Byte. Clone copies every member
' one by one into a new instance.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestGraphSettingsStackedSettingBreathToStack

    Private idField As String

    Private displayNameField As String

    Private enabledField As String

    Private valueField As Byte

    Private minimumValueField As Byte

    Private maximumValueField As Byte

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

    ''' <summary>
    ''' Enabled is text, so values such as true, 1 or yes are all stored unchanged; interpreting
    ''' them is left to the reader.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property Enabled() As String
        Get
            Return Me.enabledField
        End Get
        Set(ByVal value As String)
            Me.enabledField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class keeps Value between MinimumValue and MaximumValue; the setter accepts
    ''' any Byte, for example Value 50 with MaximumValue 10, so callers must check the range
    ''' themselves.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' The Byte range 0–255 applies to all three numeric attributes; an XML value such as 300 or -1
    ''' does not fit and deserialization fails.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As Byte)
            Me.maximumValueField = value
        End Set
    End Property

    ''' <summary>
    ''' This Clone calls no Clone on its strings, so any member may be Nothing; strings are shared,
    ''' which is harmless because they are immutable, and the Bytes are copied by value.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsStackedSettingBreathToStack
        Dim breathtoStack As New ContinuousFlowTestGraphSettingsStackedSettingBreathToStack
        breathtoStack.DisplayName = Me.DisplayName
        breathtoStack.Enabled = Me.Enabled
        breathtoStack.ID = Me.ID
        breathtoStack.MaximumValue = Me.MaximumValue
        breathtoStack.MinimumValue = Me.MinimumValue
        breathtoStack.Value = Me.Value
        Return breathtoStack
    End Function
End Class
