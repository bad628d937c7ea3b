' Describes one option of a setting as an attribute-only XML element: a byte identifier, a display
' name and a decimal threshold. CloneList returns a member-by-member copy, which the parent's
' Clone uses to build its option array.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPortListValue

    ''' <summary>
    ''' Byte, so option identifiers run from 0 to 255.
    ''' </summary>
    Private listValueIDField As Byte

    Private displayNameField As String

    ''' <summary>
    ''' Decimal keeps the threshold exact in base ten, so a value such as 0.1 round-trips through
    ''' XML text without binary rounding.
    ''' </summary>
    Private defaultThresholdValueField As Decimal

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
    Public Property DefaultThresholdValue() As Decimal
        Get
            Return Me.defaultThresholdValueField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultThresholdValueField = value
        End Set
    End Property
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPortListValue
        ' Copies all three members into a new instance. A member added to this class must also be
        ' copied here, or clones will carry that member's default value.
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPortListValue
        result.DefaultThresholdValue = Me.DefaultThresholdValue
        result.DisplayName = Me.DisplayName
        result.ListValueID = Me.ListValueID
        Return result
    End Function
End Class
