' Holds one parameter type as three XML attributes (a Byte ParamID, a Byte MapParamID and a
' display name) and copies itself for the parameter view's item-by-item clone.
Imports System.Xml.Serialization


<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestParameterSettingParameterViewParameterType

    ''' <summary>
    ''' Both IDs are Bytes, so each lies in 0–255; an XML value outside that range makes
    ''' deserialization fail.
    ''' </summary>
    Private paramIDField As Byte

    Private mapParamIDField As Byte

    Private displayNameField As String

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
    Public Property MapParamID() As Byte
        Get
            Return Me.mapParamIDField
        End Get
        Set(ByVal value As Byte)
            Me.mapParamIDField = value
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
    ''' All three values are copied by assignment, the Bytes by value and the string by reference;
    ''' the result is independent of the source, and a Nothing name is allowed.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestParameterSettingParameterViewParameterType
        Dim paramType As New ContinuousFlowTestParameterSettingParameterViewParameterType
        paramType.DisplayName = Me.DisplayName
        paramType.MapParamID = Me.MapParamID
        paramType.ParamID = Me.ParamID
        Return paramType
    End Function
End Class
