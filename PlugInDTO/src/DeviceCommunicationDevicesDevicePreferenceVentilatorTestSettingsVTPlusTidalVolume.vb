' Represents one tidal-volume setting in serialized form: identifier, display name, datatype text,
' byte default and set values, and its selectable options. The scalars travel as XML attributes,
' and the options as repeated ListValue elements with no wrapper. Clone produces a copy whose
' option array is new and filled with CloneList copies, so later edits on either side stay
' separate.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolume

    ''' <summary>
    ''' Can be Nothing. Clone guards against that before touching Length, while each element, once
    ''' present, is assumed non-Nothing.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolumeListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Byte fields, so DefaultValue and SetValue accept only 0 to 255.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolumeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolumeListValue())
            Me.listValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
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
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Byte)
            Me.defaultValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Byte)
            Me.setValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property
    ''' <summary>
    ''' ListValue may be Nothing, in which case the clone's ListValue stays Nothing; otherwise each
    ''' option is copied into a new array. Field copies are independent, so their order does not matter.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolume
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolume
        result.DisplayName = Me.DisplayName
        result.Datatype = Me.Datatype
        result.DefaultValue = Me.DefaultValue
        ' The guard lets a setting with no ListValue be cloned without an exception. An empty but
        ' non-Nothing array still goes through the loop and produces an empty copy.
        If Me.ListValue IsNot Nothing Then
            ' Sized with bound Length - 1: five options give list(4), indexes 0 to 4, and zero
            ' options give list(-1), an empty array.
            Dim list(Me.ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolumeListValue
            For i As Integer = 0 To Me.ListValue.Length - 1
                ' A Nothing element would throw here, because CloneList is called on it without a
                ' check.
                list(i) = Me.ListValue(i).CloneList()
            Next
            result.ListValue = list
        End If

        result.ParamID = Me.ParamID
        result.SetValue = Me.SetValue
        Return result
    End Function
End Class
