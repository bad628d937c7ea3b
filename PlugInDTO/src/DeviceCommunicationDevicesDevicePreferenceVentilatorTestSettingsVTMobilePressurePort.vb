' Models one pressure-port setting for XmlSerializer: its identifier, display name and datatype
' text, byte default and set values, and the options it can take. Scalars map to XML attributes,
' and each option maps to its own ListValue child element. Clone gives an independent copy: the
' scalars are assigned across, and the option array is rebuilt from CloneList copies of each
' element.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePort

    ''' <summary>
    ''' Clone assumes this array is non-Nothing and that every element is non-Nothing, because it
    ''' reads Length and calls CloneList on each item without checks.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePortListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Byte-typed default and set values hold only 0 to 255.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePortListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePortListValue())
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
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePort
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePort
        result.Datatype = Me.Datatype
        result.DisplayName = Me.DisplayName
        ' The array is sized one less than the source Length, because VB array bounds are
        ' inclusive. Two options give copies(1), indexes 0 and 1, and an empty source gives an
        ' empty array.
        Dim copies(Me.ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobilePressurePortListValue
        For i As Integer = 0 To Me.ListValue.Length - 1
            ' Each slot receives a fresh object, so changing an option on the clone leaves the
            ' source's option untouched.
            copies(i) = Me.ListValue(i).CloneList()
        Next

        result.ListValue = copies
        result.ParamID = Me.ParamID
        result.SetValue = Me.SetValue
        result.DefaultValue = Me.DefaultValue
        Return result
    End Function

End Class
