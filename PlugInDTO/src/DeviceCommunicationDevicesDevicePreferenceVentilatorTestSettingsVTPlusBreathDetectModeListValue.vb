Option Strict On
Option Explicit On


''' <summary>
''' One breath detect mode option. TidalEnabled is an xs:boolean attribute: only "true", "false",
''' "1" or "0" load, and any other text makes deserialization fail.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectModeListValue

    ''' <summary>
    ''' This is the Byte behind ListValueID, so the XML attribute must hold 0 to 255. A value such
    ''' as 256 makes deserialization fail.
    ''' </summary>
    Private listValueIDField As Byte

    Private displayNameField As String

    ''' <summary>
    ''' When the TidalEnabled attribute is absent from the XML, this keeps the Boolean default of
    ''' False.
    ''' </summary>
    Private tidalEnabledField As Boolean

    ''' <summary>
    ''' The XML attribute name is taken from the property name, so renaming the property changes the
    ''' file format.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set(ByVal value As Byte)
            Me.listValueIDField = value
        End Set
    End Property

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
    Public Property TidalEnabled() As Boolean
        Get
            Return Me.tidalEnabledField
        End Get
        Set(ByVal value As Boolean)
            Me.tidalEnabledField = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new instance carrying DisplayName, ListValueID and TidalEnabled.
    ''' </summary>
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectModeListValue
        ' The parent breath detect mode Clone calls this once per option to build its new
        ' ListValue array.
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectModeListValue
        result.DisplayName = Me.DisplayName
        result.ListValueID = Me.ListValueID
        ' The three copied members are a string and two value types, so the new option shares
        ' nothing mutable with this one.
        result.TidalEnabled = Me.TidalEnabled
        Return result
    End Function
End Class
