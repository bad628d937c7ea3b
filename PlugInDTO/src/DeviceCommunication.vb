' Holds ventilator test setting parameters as plain objects that XmlSerializer maps to and from
' XML, one class per element. Scalar values become attributes, option lists become repeated
' ListValue child elements, and the threshold's Value becomes element text. Each list-style
' parameter pairs ParamID, DisplayName and Datatype with a byte DefaultValue and SetValue next to
' its ListValue array, while the threshold class carries decimal limits, a resolution and digit
' counts instead. Each class has a copy method: list-style parameters build a new ListValue array
' and fill it by calling CloneList on every entry, and the VT305 container calls Clone on each of
' its four children. As a result, a copy gets its own arrays and entry objects rather than
' references to the source's, but only if every array, entry and child is set, because Nothing in
' any of them raises NullReferenceException during copying.
Imports System.Xml.Serialization

<Serializable(), XmlType(AnonymousType:=True), System.ComponentModel.DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432")>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectMode
    ''' <summary>
    ''' Backing array for the ListValue option elements; Clone reads its Length, so it must be set
    ''' before copying.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectModeListValue
    Private paramIDField As String
    Private displayNameField As String
    ''' <summary>
    ''' Byte-typed, so the XML attribute must hold an integer from 0 to 255 or deserialization
    ''' fails.
    ''' </summary>
    Private defaultValueField As Byte
    ''' <summary>
    ''' Same 0 to 255 range as DefaultValue; the two are separate fields, so changing one never
    ''' changes the other.
    ''' </summary>
    Private setValueField As Byte
    Private datatypeField As String

    ''' <summary>
    ''' With XmlElement on an array, each entry is written as a sibling &lt;ListValue&gt; element
    ''' directly under this element, with no wrapping container element.
    ''' </summary>
    <XmlElement("ListValue")>
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectModeListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an attribute named after the property; a Nothing value is left out of the output.
    ''' </summary>
    <XmlAttribute()>
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Builds an independent copy: simple values are assigned directly, and the ListValue array is
    ''' rebuilt entry by entry so that the copy and the source never share list entries.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectMode
        ' The setters only store values, so the order of the assignments below does not change the
        ' result.
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectMode

        myNewObject.DisplayName = Me.DisplayName
        myNewObject.Datatype = Me.Datatype
        myNewObject.DefaultValue = Me.DefaultValue
        ' VB array bounds are inclusive, so Length - 1 gives an array of exactly Length slots:
        ' with 3 entries the bound is 2 and the indices are 0, 1 and 2. An empty source gives
        ' bound -1, which is an empty array.
        Dim newListValue(ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectModeListValue
        ' Never runs for an empty list; a Nothing entry in the source throws when CloneList is
        ' called on it.
        For i = 0 To ListValue.Length - 1
            newListValue(i) = ListValue(i).CloneList()
        Next
        ' Assigns the new array rather than Me.ListValue, so replacing an entry in the copy's
        ' array leaves the source's array untouched.
        myNewObject.ListValue = newListValue
        myNewObject.ParamID = Me.ParamID
        myNewObject.SetValue = Me.SetValue

        Return myNewObject

    End Function
End Class


<Serializable(), System.ComponentModel.DesignerCategory("code"), XmlType(AnonymousType:=True), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432")>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectModeListValue
    ''' <summary>
    ''' One selectable option; the ID is a byte, limited to 0 to 255.
    ''' </summary>
    Private listValueIDField As Byte
    Private displayNameField As String
    ''' <summary>
    ''' Read from and written as an xs:boolean attribute, so "true", "false", "1" and "0" are
    ''' accepted when reading.
    ''' </summary>
    Private tidalEnabledField As Boolean

    <XmlAttribute()>
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property TidalEnabled() As Boolean
        Get
            Return Me.tidalEnabledField
        End Get
        Set
            Me.tidalEnabledField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all three fields; strings are immutable, so sharing DisplayName between the copy and
    ''' the source is harmless.
    ''' </summary>
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectModeListValue
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectModeListValue

        myNewObject.DisplayName = Me.DisplayName
        myNewObject.ListValueID = Me.ListValueID
        myNewObject.TidalEnabled = Me.TidalEnabled

        Return myNewObject

    End Function
End Class

<Serializable(), XmlType(AnonymousType:=True), System.ComponentModel.DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432")>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectThreshold
    ''' <summary>
    ''' Unlike the list-style parameters, this class has no ListValue array, so its Clone copies
    ''' only scalar members and cannot fail on a missing list.
    ''' </summary>
    Private paramIDField As String
    Private displayNameField As String
    Private unitNameField As String
    ''' <summary>
    ''' The high and low defaults are stored independently; nothing here checks that low does not
    ''' exceed high.
    ''' </summary>
    Private defaultValueHighField As Decimal
    Private defaultValueLowField As Decimal
    Private setValueField As Decimal
    Private datatypeField As String
    ''' <summary>
    ''' NoOfIntegers and NoofDecimals are plain byte counts (0 to 255). They are copied as they are
    ''' and not applied to any value in this class.
    ''' </summary>
    Private noOfIntegersField As Byte
    Private noofDecimalsField As Byte
    ''' <summary>
    ''' MaxValue, MinValue and Resolution are stored as given; no code here clamps SetValue to the
    ''' range or rounds it to the resolution.
    ''' </summary>
    Private maxValueField As Decimal
    Private minValueField As Decimal
    Private resolutionField As Decimal
    ''' <summary>
    ''' Unlike every other member of this class, this one is mapped to the element's text content
    ''' rather than to an attribute.
    ''' </summary>
    Private valueField As String

    <XmlAttribute()>
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property UnitName() As String
        Get
            Return Me.unitNameField
        End Get
        Set
            Me.unitNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DefaultValueHigh() As Decimal
        Get
            Return Me.defaultValueHighField
        End Get
        Set
            Me.defaultValueHighField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DefaultValueLow() As Decimal
        Get
            Return Me.defaultValueLowField
        End Get
        Set
            Me.defaultValueLowField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property SetValue() As Decimal
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property MaxValue() As Decimal
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property MinValue() As Decimal
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property Resolution() As Decimal
        Get
            Return Me.resolutionField
        End Get
        Set
            Me.resolutionField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlText puts this string between the element's start and end tags, so there is no attribute
    ''' name for it in the XML.
    ''' </summary>
    <XmlText()>
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all thirteen members one by one; every member is a value type or an immutable string,
    ''' so the copy shares no mutable state with the source.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectThreshold
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileBreathDetectThreshold

        ' Assignment order here is arbitrary because each setter only stores its value.
        myNewObject.Datatype = Me.Datatype
        myNewObject.DefaultValueHigh = Me.DefaultValueHigh
        myNewObject.DefaultValueLow = Me.DefaultValueLow
        myNewObject.DisplayName = Me.DisplayName
        myNewObject.MaxValue = Me.MaxValue
        myNewObject.MinValue = Me.MinValue
        myNewObject.NoofDecimals = Me.NoofDecimals
        myNewObject.NoOfIntegers = Me.NoOfIntegers
        myNewObject.ParamID = Me.ParamID
        myNewObject.Resolution = Me.Resolution
        myNewObject.SetValue = Me.SetValue
        myNewObject.UnitName = Me.UnitName
        ' Value is the only member carried as element text; leaving it out would give a copy whose
        ' element has empty content when written.
        myNewObject.Value = Me.Value


        Return myNewObject

    End Function
End Class


<Serializable(), DebuggerStepThrough(), XmlType(AnonymousType:=True), System.ComponentModel.DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432")>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305
    ''' <summary>
    ''' Holds four child parameter objects. None of them has an XML attribute, so each is written as
    ''' a child element named after its property.
    ''' </summary>
    Private flowPortField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPort
    Private pressurePortField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePort
    Private tidalVolumeField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolume
    Private zeroingModeField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingMode
    Private displayNameField As String

    ''' <summary>
    ''' Without an XmlElement or XmlAttribute mapping, this property is serialized as a
    ''' &lt;FlowPort&gt; child element.
    ''' </summary>
    Public Property FlowPort() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPort
        Get
            Return Me.flowPortField
        End Get
        Set
            Me.flowPortField = value
        End Set
    End Property

    Public Property PressurePort() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePort
        Get
            Return Me.pressurePortField
        End Get
        Set
            Me.pressurePortField = value
        End Set
    End Property

    Public Property TidalVolume() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolume
        Get
            Return Me.tidalVolumeField
        End Get
        Set
            Me.tidalVolumeField = value
        End Set
    End Property

    Public Property ZeroingMode() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingMode
        Get
            Return Me.zeroingModeField
        End Get
        Set
            Me.zeroingModeField = value
        End Set
    End Property

    ''' <summary>
    ''' The container's only scalar member; it is written as an attribute on the container element
    ''' itself.
    ''' </summary>
    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the copy by calling Clone on each child, so the result shares no child objects with
    ''' the source; all four children must be set, or the call throws NullReferenceException.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305

        ' Each child's Clone in turn rebuilds that child's own ListValue array, so the copy goes
        ' down to the list entries.
        myNewObject.FlowPort = Me.FlowPort.Clone
        myNewObject.PressurePort = Me.PressurePort.Clone
        myNewObject.TidalVolume = Me.TidalVolume.Clone
        myNewObject.ZeroingMode = Me.ZeroingMode.Clone
        myNewObject.DisplayName = Me.DisplayName
        ' DisplayName is a string and is assigned directly; only the four object children need
        ' cloning.
        Return myNewObject

    End Function
End Class

<Serializable(), XmlType(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432"), System.ComponentModel.DesignerCategory("code"), DebuggerStepThrough()>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPort
    ''' <summary>
    ''' Same layout as the other list-style parameters: an option array plus ID, name, byte default
    ''' and set values, and a datatype string.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPortListValue
    Private paramIDField As String
    Private displayNameField As String
    Private defaultValueField As Byte
    Private setValueField As Byte
    Private datatypeField As String

    ''' <summary>
    ''' Entries appear in the XML as repeated &lt;ListValue&gt; elements in document order, and the
    ''' array keeps that order.
    ''' </summary>
    <XmlElement("ListValue")>
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPortListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Works like the other list-style Clone methods: scalars are copied directly, and the
    ''' ListValue array is rebuilt through CloneList on every entry.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPort
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPort

        myNewObject.Datatype = Me.Datatype
        myNewObject.DisplayName = Me.DisplayName
        ' For a source with 2 entries, the bound is 1, so the new array has slots 0 and 1; with no
        ' entries the array is empty and the loop below is skipped.
        Dim newListValue(ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPortListValue
        For i = 0 To ListValue.Length - 1
            newListValue(i) = ListValue(i).CloneList()
        Next
        myNewObject.ListValue = newListValue
        myNewObject.ParamID = Me.ParamID
        myNewObject.SetValue = Me.SetValue
        myNewObject.DefaultValue = Me.DefaultValue
        ' DefaultValue is assigned last here; since the setters have no side effects, this order
        ' gives the same result as the other Clone methods.
        Return myNewObject

    End Function
End Class

<Serializable(), XmlType(AnonymousType:=True), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432"), System.ComponentModel.DesignerCategory("code")>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPortListValue
    ''' <summary>
    ''' Has no TidalEnabled member, unlike the breath-detect entry type, so CloneList copies just
    ''' two fields.
    ''' </summary>
    Private listValueIDField As Byte
    Private displayNameField As String

    <XmlAttribute()>
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new entry with the same ID and name; VT305 FlowPort Clone calls it once for each
    ''' array slot.
    ''' </summary>
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPortListValue
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305FlowPortListValue

        myNewObject.DisplayName = Me.DisplayName
        myNewObject.ListValueID = Me.ListValueID
        Return myNewObject

    End Function
End Class

<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432"), XmlType(AnonymousType:=True), System.ComponentModel.DesignerCategory("code"), DebuggerStepThrough()>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePort
    ''' <summary>
    ''' ListValue must be set before Clone is called, because Clone reads its Length without
    ''' checking for Nothing.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePortListValue
    Private paramIDField As String
    Private displayNameField As String
    Private defaultValueField As Byte
    Private setValueField As Byte
    Private datatypeField As String

    <XmlElement("ListValue")>
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePortListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Produces a copy with its own ListValue array; changing an entry in the copy leaves the
    ''' source's entries unchanged.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePort
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePort

        myNewObject.Datatype = Me.Datatype
        myNewObject.DisplayName = Me.DisplayName
        ' Sized from the source's Length, so the copy always has as many slots as the source, each
        ' filled in the loop below.
        Dim newListValue(ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePortListValue
        For i = 0 To ListValue.Length - 1
            newListValue(i) = ListValue(i).CloneList()
        Next
        myNewObject.ListValue = newListValue
        myNewObject.ParamID = Me.ParamID
        myNewObject.SetValue = Me.SetValue
        myNewObject.DefaultValue = Me.DefaultValue
        Return myNewObject

    End Function
End Class

<Serializable(), XmlType(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432"), System.ComponentModel.DesignerCategory("code"), DebuggerStepThrough()>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePortListValue
    ''' <summary>
    ''' Option entry for the pressure port; the byte ID limits values to 0 to 255 in the XML.
    ''' </summary>
    Private listValueIDField As Byte
    Private displayNameField As String

    <XmlAttribute()>
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies ID and name into a new object; called by the PressurePort Clone once for each entry.
    ''' </summary>
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePortListValue
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305PressurePortListValue

        myNewObject.DisplayName = Me.DisplayName
        myNewObject.ListValueID = Me.ListValueID
        Return myNewObject

    End Function
End Class

<Serializable(), XmlType(AnonymousType:=True), DebuggerStepThrough(), System.ComponentModel.DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432")>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolume
    ''' <summary>
    ''' ListValue holds entries of the VT305TidalVolume entry type, and Clone depends on their
    ''' CloneList method to copy them.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolumeListValue
    Private paramIDField As String
    Private displayNameField As String
    Private defaultValueField As Byte
    Private setValueField As Byte
    Private datatypeField As String

    <XmlElement("ListValue")>
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolumeListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the scalars directly and rebuilds the list, so the result shares no array with the
    ''' source.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolume
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolume

        myNewObject.Datatype = Me.Datatype
        myNewObject.DisplayName = Me.DisplayName
        ' An empty source list gives an empty new array (bound -1), and the loop below then does
        ' nothing.
        Dim newListValue(ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolumeListValue
        For i = 0 To ListValue.Length - 1
            newListValue(i) = ListValue(i).CloneList()
        Next
        myNewObject.ListValue = newListValue
        myNewObject.ParamID = Me.ParamID
        myNewObject.SetValue = Me.SetValue
        myNewObject.DefaultValue = Me.DefaultValue
        Return myNewObject

    End Function
End Class

<Serializable(), System.ComponentModel.DesignerCategory("code"), XmlType(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432"), DebuggerStepThrough()>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolume
    ''' <summary>
    ''' Same structure as the VT305 tidal volume parameter, but with its own entry type, so the two
    ''' classes' arrays cannot be swapped for each other.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolumeListValue
    Private paramIDField As String
    Private displayNameField As String
    Private defaultValueField As Byte
    Private setValueField As Byte
    Private datatypeField As String

    <XmlElement("ListValue")>
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolumeListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies DisplayName, Datatype and DefaultValue first, then the rebuilt list and the rest; the
    ''' order has no effect because the setters only store values.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolume
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolume

        myNewObject.DisplayName = Me.DisplayName
        myNewObject.Datatype = Me.Datatype
        myNewObject.DefaultValue = Me.DefaultValue
        ' With 4 source entries, the bound is 3 and indices 0 to 3 are filled by the loop; a
        ' Nothing ListValue throws here.
        Dim newListValue(ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolumeListValue
        For i = 0 To ListValue.Length - 1
            newListValue(i) = ListValue(i).CloneList()
        Next
        myNewObject.ListValue = newListValue
        myNewObject.ParamID = Me.ParamID
        myNewObject.SetValue = Me.SetValue
        Return myNewObject

    End Function
End Class

<Serializable(), XmlType(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432"), System.ComponentModel.DesignerCategory("code"), DebuggerStepThrough()>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolumeListValue
    ''' <summary>
    ''' Two-field option entry; ListValueID must fit in a byte.
    ''' </summary>
    Private listValueIDField As Byte
    Private displayNameField As String

    <XmlAttribute()>
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Fresh object with the same ID and name; VTMobile TidalVolume Clone calls this for each
    ''' entry.
    ''' </summary>
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolumeListValue
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileTidalVolumeListValue

        myNewObject.DisplayName = Me.DisplayName
        myNewObject.ListValueID = Me.ListValueID
        Return myNewObject

    End Function
End Class

<Serializable(), XmlType(AnonymousType:=True), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432"), System.ComponentModel.DesignerCategory("code")>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingMode
    ''' <summary>
    ''' The only list-style parameter with an extra scalar, RemainderTime, which its Clone copies
    ''' along with the usual fields.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingModeListValue
    Private paramIDField As String
    Private displayNameField As String
    Private defaultValueField As Byte
    Private setValueField As Byte
    Private datatypeField As String
    ''' <summary>
    ''' Unsigned 16-bit value, so the XML attribute must be an integer from 0 to 65535 or
    ''' deserialization fails.
    ''' </summary>
    Private remainderTimeField As UShort

    <XmlElement("ListValue")>
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingModeListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an attribute like the other scalars; it keeps its default of 0 if the attribute
    ''' is absent when reading.
    ''' </summary>
    <XmlAttribute()>
    Public Property RemainderTime() As UShort
        Get
            Return Me.remainderTimeField
        End Get
        Set
            Me.remainderTimeField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies RemainderTime alongside the shared list-style fields; leaving it out would reset it
    ''' to 0 in the copy.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingMode
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingMode

        myNewObject.DisplayName = Me.DisplayName
        myNewObject.RemainderTime = Me.RemainderTime
        myNewObject.Datatype = Me.Datatype
        myNewObject.DefaultValue = Me.DefaultValue
        ' Upper bound Length - 1 gives one slot per source entry, and each slot receives a new
        ' entry from CloneList.
        Dim newListValue(ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingModeListValue
        For i = 0 To ListValue.Length - 1
            newListValue(i) = ListValue(i).CloneList()
        Next
        myNewObject.ListValue = newListValue
        myNewObject.ParamID = Me.ParamID
        myNewObject.SetValue = Me.SetValue
        Return myNewObject

    End Function
End Class

<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.1432"), System.ComponentModel.DesignerCategory("code"), DebuggerStepThrough(), XmlType(AnonymousType:=True)>
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingModeListValue
    ''' <summary>
    ''' Zeroing-mode option entry: a byte ID and a display name, both attributes.
    ''' </summary>
    Private listValueIDField As Byte
    Private displayNameField As String

    <XmlAttribute()>
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns an independent entry; strings are immutable, so assigning DisplayName directly is
    ''' enough.
    ''' </summary>
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingModeListValue
        Dim myNewObject As New PlugInDTO.DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobileZeroingModeListValue

        myNewObject.DisplayName = Me.DisplayName
        myNewObject.ListValueID = Me.ListValueID
        Return myNewObject

    End Function
End Class
