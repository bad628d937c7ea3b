' Models one zeroing-mode setting for XmlSerializer: identifier, display name, datatype, byte
' default and set values, and an array of options. The scalars are attributes, and the options
' repeat as ListValue child elements. Clone copies the scalars, and when options exist it builds a
' new array of CloneList copies. The result can be changed without affecting the source.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingMode

    ''' <summary>
    ''' Nothing is allowed. Clone checks it, but it calls CloneList on each element, so elements
    ''' themselves must be non-Nothing.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingModeListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Byte-typed values, restricted to 0 through 255.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingModeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingModeListValue())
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
    ''' Leaves ListValue Nothing when the source has none; otherwise each item is copied. The
    ''' other assignments only store fields and can run in any order.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingMode
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingMode
        result.DisplayName = Me.DisplayName
        result.Datatype = Me.Datatype
        result.DefaultValue = Me.DefaultValue
        ' Reading Length on Nothing would throw, so this test is what lets an option-less setting
        ' clone cleanly. An empty array still passes and yields an empty copy.
        If Me.ListValue IsNot Nothing Then
            ' Bound Length - 1 follows VB's inclusive array bounds: two options give copies(1),
            ' indexes 0 and 1.
            Dim copies(Me.ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingModeListValue
            For i As Integer = 0 To Me.ListValue.Length - 1
                ' Each slot gets a new option object, so the two arrays never share an item.
                copies(i) = Me.ListValue(i).CloneList()
            Next
            result.ListValue = copies
        End If
        result.ParamID = Me.ParamID
        result.SetValue = Me.SetValue
        Return result
    End Function
End Class
