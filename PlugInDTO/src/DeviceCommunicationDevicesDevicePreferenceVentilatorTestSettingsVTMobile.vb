Option Strict On
Option Explicit On


''' <summary>
''' Groups the VT Mobile settings. The six setting properties carry no XML attribute, so
''' XmlSerializer writes each as a child element named after the property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobile

    ''' <summary>
    ''' Backing field for FlowPort. It stays Nothing until the setter or XmlSerializer assigns it,
    ''' and Clone dereferences it without a check.
    ''' </summary>
    Private flowPortField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPort

    ''' <summary>
    ''' Backing field for PressurePort, handled exactly like flowPortField.
    ''' </summary>
    Private pressurePortField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePort

    Private breathDetectThresholdField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectThreshold

    Private breathDetectModeField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectMode

    Private tidalVolumeField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolume

    Private zeroingModeField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingMode

    ''' <summary>
    ''' This is a plain string rather than a child-setting object, so Clone copies it directly
    ''' instead of calling a Clone method.
    ''' </summary>
    Private displayNameField As String

    ''' <summary>
    ''' The setter stores the reference it is given, so the caller and this object then share one
    ''' FlowPort instance. Call Clone for an independent copy.
    ''' </summary>
    Public Property FlowPort() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPort
        Get
            Return Me.flowPortField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPort)
            Me.flowPortField = value
        End Set
    End Property

    Public Property PressurePort() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePort
        Get
            Return Me.pressurePortField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePort)
            Me.pressurePortField = value
        End Set
    End Property

    Public Property BreathDetectThreshold() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectThreshold
        Get
            Return Me.breathDetectThresholdField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectThreshold)
            Me.breathDetectThresholdField = value
        End Set
    End Property

    Public Property BreathDetectMode() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectMode
        Get
            Return Me.breathDetectModeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectMode)
            Me.breathDetectModeField = value
        End Set
    End Property

    Public Property TidalVolume() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolume
        Get
            Return Me.tidalVolumeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolume)
            Me.tidalVolumeField = value
        End Set
    End Property

    ''' <summary>
    ''' The same sharing rule as FlowPort applies: assigning an instance here does not copy it.
    ''' </summary>
    Public Property ZeroingMode() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingMode
        Get
            Return Me.zeroingModeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingMode)
            Me.zeroingModeField = value
        End Set
    End Property

    ''' <summary>
    ''' The only member of this group written as an XML attribute rather than a child element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
    ''' <summary>
    ''' Every child setting must be non-Nothing when this runs. A child element missing from the
    ''' loaded XML leaves its property Nothing, and calling Clone on it throws
    ''' NullReferenceException.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobile
        ' The new instance's fields start as Nothing. Each child property is then filled from the
        ' matching child's Clone result rather than from the same reference.
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobile
        ' FlowPort.Clone builds a new ListValue array and fills it with CloneList copies. For
        ' example, a FlowPort with three options yields a clone whose ListValue is a new
        ' three-element array of new objects.
        result.FlowPort = Me.FlowPort.Clone()
        ' PressurePort.Clone works the same way, so it also throws if its ListValue is Nothing,
        ' not only when PressurePort itself is Nothing.
        result.PressurePort = Me.PressurePort.Clone()
        ' Each setter only stores a field, so these assignments can be reordered without changing
        ' the result.
        result.BreathDetectMode = Me.BreathDetectMode.Clone()
        result.BreathDetectThreshold = Me.BreathDetectThreshold.Clone()
        ' This copies the string reference. Strings are immutable, so neither object can change
        ' the other's DisplayName.
        result.DisplayName = Me.DisplayName
        result.TidalVolume = Me.TidalVolume.Clone()
        result.ZeroingMode = Me.ZeroingMode.Clone()
        ' If any child Clone throws, the exception escapes and no partly filled result reaches the
        ' caller.
        Return result
    End Function
End Class
