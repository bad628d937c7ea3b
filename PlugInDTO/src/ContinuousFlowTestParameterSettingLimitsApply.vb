' Describes which items a limit applies to: a list of ApplyTo entries plus a display name and a
' Byte value, read from and written to XML. Clone copies the scalar values and, when a list is
' present, makes a new array that still holds the same entry objects.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestParameterSettingLimitsApply

    Private applyToField() As ContinuousFlowTestParameterSettingLimitsApplyApplyTo

    Private displayNameField As String

    Private valueField As Byte

    ''' <summary>
    ''' Each entry is a repeated ApplyTo element directly under this element; the XML has no wrapper
    ''' element around them.
    ''' </summary>
    <XmlElementAttribute("ApplyTo")> _
    Public Property ApplyTo() As ContinuousFlowTestParameterSettingLimitsApplyApplyTo()
        Get
            Return Me.applyToField
        End Get
        Set(ByVal value() As ContinuousFlowTestParameterSettingLimitsApplyApplyTo)
            Me.applyToField = value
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
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' Array.Clone copies the array but not the ApplyTo objects in it. A Nothing ApplyTo
    ''' stays Nothing in the copy.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestParameterSettingLimitsApply
        Dim LimitsApply As New ContinuousFlowTestParameterSettingLimitsApply
        ' Without this guard, an instance whose ApplyTo was never set would throw on the Clone
        ' call.
        If Me.ApplyTo IsNot Nothing Then
            LimitsApply.ApplyTo = Me.ApplyTo.Clone()
        End If
        ' DisplayName is passed as the same string reference and may be Nothing, since it is not
        ' dereferenced.
        LimitsApply.DisplayName = Me.DisplayName
        LimitsApply.Value = Me.Value
        Return LimitsApply
    End Function
End Class
