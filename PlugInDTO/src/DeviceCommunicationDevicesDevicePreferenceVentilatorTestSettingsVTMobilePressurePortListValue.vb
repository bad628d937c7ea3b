' An attribute-only XML element for one pressure-port option, holding a byte identifier and a
' display name. CloneList returns a new instance with both values copied, which the parent's Clone
' relies on.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePortListValue

    ''' <summary>
    ''' Byte identifier, valid from 0 to 255.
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
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePortListValue
        ' Only two members exist, so copying both makes the result independent of the source.
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePortListValue
        result.DisplayName = Me.DisplayName
        result.ListValueID = Me.ListValueID
        Return result
    End Function
End Class
