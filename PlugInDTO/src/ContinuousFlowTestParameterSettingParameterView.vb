' Holds the parameter view choices: a list of parameter types, a display name and a Byte default
' value, serialized to XML. Clone builds a new array and fills it with a clone of each parameter
' type, so the copy owns both the array and its items.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestParameterSettingParameterView

    Private parameterTypeField() As ContinuousFlowTestParameterSettingParameterViewParameterType

    Private displayNameField As String

    Private defaultValueField As Byte

    ''' <summary>
    ''' Items are repeated ParameterType elements directly under this element, without a wrapping
    ''' list element.
    ''' </summary>
    <XmlElementAttribute("ParameterType")> _
    Public Property ParameterType() As ContinuousFlowTestParameterSettingParameterViewParameterType()
        Get
            Return Me.parameterTypeField
        End Get
        Set(ByVal value() As ContinuousFlowTestParameterSettingParameterViewParameterType)
            Me.parameterTypeField = value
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
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Byte)
            Me.defaultValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Each ParameterType object is cloned as well, so editing an item changes only one instance.
    ''' A ParameterType of Nothing stays Nothing in the copy.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestParameterSettingParameterView
        Dim parameterView As New ContinuousFlowTestParameterSettingParameterView
        parameterView.DefaultValue = Me.DefaultValue
        parameterView.DisplayName = Me.DisplayName
        If Me.ParameterType IsNot Nothing Then
            ' VB array bounds give the upper index, so Length - 1 yields exactly Length slots; for
            ' an empty list this declares items(-1), a zero-length array, and the loop body never
            ' runs.
            Dim items(Me.ParameterType.Length - 1) As ContinuousFlowTestParameterSettingParameterViewParameterType
            For i As Integer = 0 To Me.ParameterType.Length - 1
                ' Each element is dereferenced, so a Nothing entry inside the array throws here
                ' even though the array itself was checked above.
                items(i) = Me.ParameterType(i).Clone()
            Next
            parameterView.ParameterType = items
        End If
        Return parameterView
    End Function
End Class
