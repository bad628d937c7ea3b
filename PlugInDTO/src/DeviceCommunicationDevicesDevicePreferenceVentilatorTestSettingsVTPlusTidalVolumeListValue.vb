' Holds one tidal-volume option as XML attributes, a byte identifier and a display name. CloneList
' returns a copy of both, which the parent's Clone uses for each array slot.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolumeListValue

    ''' <summary>
    ''' Identifier fits a Byte, 0 to 255.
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
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolumeListValue
        ' Copies both members; any member added later must be copied here too, or clones lose it.
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolumeListValue
        result.DisplayName = Me.DisplayName
        result.ListValueID = Me.ListValueID
        Return result
    End Function
End Class
