' One zeroing-mode option stored as XML attributes, a byte identifier and a display name.
' CloneList yields an independent copy, which is used when the parent setting is cloned.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingModeListValue

    ''' <summary>
    ''' Identifier is a Byte, 0 through 255.
    ''' </summary>
    Private listValueIDField As Byte

    Private displayNameField As String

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
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingModeListValue
        ' Both members are copied into a fresh instance; the order of the two assignments has no
        ' effect.
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingModeListValue
        result.DisplayName = Me.DisplayName
        result.ListValueID = Me.ListValueID
        Return result
    End Function
End Class
