' Describes one breath-detect-mode setting for XML: identifier, display name, datatype, byte
' default and set values, and a list of options. Attributes carry the scalars, and each option
' appears as a separate ListValue child element. Clone returns a copy whose option array holds new
' objects made by each option's CloneList. The copy shares no mutable state with the source.
Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectMode

    ''' <summary>
    ''' May be Nothing. Clone tests for that before reading Length, and leaves the copy's array
    ''' Nothing in that case.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectModeListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Default and set values are bytes, 0 to 255.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectModeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectModeListValue())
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
    ''' If ListValue is Nothing, the clone's ListValue also stays Nothing. Each option is copied.
    ''' The other assignments only store fields, so their order does not matter.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectMode
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectMode
        result.DisplayName = Me.DisplayName
        result.Datatype = Me.Datatype
        result.DefaultValue = Me.DefaultValue
        ' An empty array passes this test. copies(-1) then creates a new empty array, so an empty
        ' source yields an empty array on the clone rather than Nothing.
        If Me.ListValue IsNot Nothing Then
            ' Upper bound Length - 1 matches VB's inclusive bounds: four options give copies(3),
            ' indexes 0 through 3.
            Dim copies(Me.ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectModeListValue
            For i As Integer = 0 To Me.ListValue.Length - 1
                ' Each element must be non-Nothing, because CloneList is called on it directly.
                copies(i) = Me.ListValue(i).CloneList()
            Next
            ' Assigned only after every slot is filled, so the clone never holds a partly filled
            ' array.
            result.ListValue = copies
        End If

        result.ParamID = Me.ParamID
        result.SetValue = Me.SetValue
        Return result
    End Function
End Class
