' Holds one selectable setting for XML serialization: an identifier, a display name, a datatype
' string, byte-sized default and set values, and the array of options it offers. Clone returns a
' deep copy of all of it. XmlSerializer reads and writes the scalar members as attributes, and
' writes each option as a repeated ListValue child element with no wrapper element around the
' group. Clone builds a new instance and a new option array, filling it by calling CloneList on
' each option, so edits to the copy's options never reach the original.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPort

    ''' <summary>
    ''' Filled from the repeated ListValue elements. Clone reads its Length without a check, so the
    ''' field must hold an array of non-Nothing items before Clone is called.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPortListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Byte limits DefaultValue and SetValue to 0 through 255; an attribute outside that range
    ''' cannot be parsed into these fields.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPortListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPortListValue())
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
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPort
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPort
        result.Datatype = Me.Datatype
        result.DisplayName = Me.DisplayName
        ' The upper bound is Length - 1, so three options give copies(2) with indexes 0 to 2. Zero
        ' options give copies(-1), an empty array, and the loop below then runs no times.
        Dim copies(Me.ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileFlowPortListValue
        For i As Integer = 0 To Me.ListValue.Length - 1
            ' CloneList makes a new option object, so source and copy share no option instance.
            ' Their strings are shared, which is harmless because String is immutable.
            copies(i) = Me.ListValue(i).CloneList()
        Next

        result.ListValue = copies
        result.ParamID = Me.ParamID
        result.SetValue = Me.SetValue
        result.DefaultValue = Me.DefaultValue
        Return result
    End Function
End Class
