' Describes eight measurement-unit choices (flow, volume, airway, low, high and barometric
' pressure, temperature and I:E ratio) plus a display name, all read and written by XmlSerializer.
' Each shown choice class keeps a UnitName array of selectable names, along with an ID, a datatype
' and two Byte values. UnitSettings.Clone copies the display name and asks every unit object for
' its own Clone. The flow, volume, airway and low pressure Clone methods build a new array and
' fill it by calling CloneName on each entry. For those four units, the copy shares no array or
' entry with the source.
Option Strict On
Imports System.ComponentModel

<Serializable(), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), System.Diagnostics.DebuggerStepThrough(), DesignerCategory("code")> _
Public Class UnitSettings

    ''' <summary>
    ''' Each unit field is an object reference that stays Nothing until it is set or filled by
    ''' deserialization. Clone needs all eight to be set.
    ''' </summary>
    Private flowUnitField As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnit

    Private volumeUnitField As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnit

    Private airwayPressureUnitField As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnit

    Private lowPressureUnitField As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnit

    Private highPressureUnitField As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnit

    Private barometricPressureUnitField As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnit

    Private temperatureUnitField As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnit

    Private iERatioUnitField As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnit

    ''' <summary>
    ''' DisplayName is the only member of UnitSettings written as an XML attribute; the eight units
    ''' become child elements.
    ''' </summary>
    Private displayNameField As String

    ''' <summary>
    ''' Without an XML marker, this and the other seven unit properties are written as child
    ''' elements named FlowUnit, VolumeUnit and so on. A unit left as Nothing is omitted from the
    ''' output and is still Nothing after reading back.
    ''' </summary>
    Public Property FlowUnit() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnit
        Get
            Return Me.flowUnitField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnit)
            Me.flowUnitField = value
        End Set
    End Property

    Public Property VolumeUnit() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnit
        Get
            Return Me.volumeUnitField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnit)
            Me.volumeUnitField = value
        End Set
    End Property

    Public Property AirwayPressureUnit() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnit
        Get
            Return Me.airwayPressureUnitField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnit)
            Me.airwayPressureUnitField = value
        End Set
    End Property

    Public Property LowPressureUnit() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnit
        Get
            Return Me.lowPressureUnitField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnit)
            Me.lowPressureUnitField = value
        End Set
    End Property

    ''' <summary>
    ''' HighPressureUnit and the properties after it follow the same plain get/set pattern. Setting
    ''' one to Nothing is accepted here, but Clone then cannot run.
    ''' </summary>
    Public Property HighPressureUnit() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnit
        Get
            Return Me.highPressureUnitField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnit)
            Me.highPressureUnitField = value
        End Set
    End Property

    Public Property BarometricPressureUnit() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnit
        Get
            Return Me.barometricPressureUnitField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnit)
            Me.barometricPressureUnitField = value
        End Set
    End Property

    Public Property TemperatureUnit() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnit
        Get
            Return Me.temperatureUnitField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnit)
            Me.temperatureUnitField = value
        End Set
    End Property

    Public Property IERatioUnit() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnit
        Get
            Return Me.iERatioUnitField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnit)
            Me.iERatioUnitField = value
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

    ''' <summary>
    ''' The result is built member by member from the unit objects' own Clone methods rather than
    ''' through an XML round trip.
    ''' </summary>
    Public Function Clone() As UnitSettings
        Dim ret As New UnitSettings()
        ' The getters feed straight into Clone calls, so a Nothing unit raises
        ' NullReferenceException at its line, and no partly filled copy is ever returned.
        ret.AirwayPressureUnit = Me.AirwayPressureUnit.Clone()
        ret.BarometricPressureUnit = Me.BarometricPressureUnit.Clone()
        ' DisplayName is a string and is assigned directly; Nothing is copied as Nothing.
        ret.DisplayName = Me.DisplayName

        ' FlowUnit.Clone reallocates the UnitName array, so adding or editing names on the copy
        ' leaves the source's list unchanged.
        ret.FlowUnit = Me.FlowUnit.Clone()
        ' The high pressure, I:E ratio, temperature and barometric units are copied by whatever
        ' Clone their own types define.
        ret.HighPressureUnit = Me.HighPressureUnit.Clone()
        ret.IERatioUnit = Me.IERatioUnit.Clone()
        ret.LowPressureUnit = Me.LowPressureUnit.Clone()
        ret.TemperatureUnit = Me.TemperatureUnit.Clone()
        ret.VolumeUnit = Me.VolumeUnit.Clone()
        Return ret
    End Function

End Class

    ''' <summary>
    ''' Holds one unit choice: the list of unit names as repeated child elements, with the ID,
    ''' display name, default value, set value and datatype as attributes. The volume, airway
    ''' pressure and low pressure classes below repeat this shape and Clone logic, each with its own
    ''' name type.
    ''' </summary>
    <Serializable(), DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
    System.Diagnostics.DebuggerStepThrough()> _
    Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnit

        ''' <summary>
        ''' The setter replaces the whole array. Code still holding the old array keeps it, and
        ''' editing an entry affects every holder of that same array.
        ''' </summary>
        Private unitNameField() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnitUnitName

        ''' <summary>
        ''' UnitID and Datatype are free text kept unparsed; nothing here checks them against the
        ''' UnitName entries.
        ''' </summary>
        Private unitIDField As String

        Private displayNameField As String

        ''' <summary>
        ''' DefaultValue and SetValue are Bytes (0 to 255) written as decimal attribute text. If the
        ''' attribute is missing from the XML, the field stays 0 after reading.
        ''' </summary>
        Private defaultValueField As Byte

        ''' <summary>
        ''' SetValue is independent of DefaultValue here. Nothing copies one into the other or
        ''' checks it against the number of UnitName entries.
        ''' </summary>
        Private setValueField As Byte

        Private datatypeField As String

        ''' <summary>
        ''' XmlElement("UnitName") writes each array entry as its own UnitName element directly
        ''' inside FlowUnit, with no wrapping element. Two names give two sibling UnitName elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("UnitName")> _
        Public Property UnitName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnitUnitName()
            Get
                Return Me.unitNameField
            End Get
            Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnitUnitName())
                Me.unitNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property UnitID() As String
            Get
                Return Me.unitIDField
            End Get
            Set(ByVal value As String)
                Me.unitIDField = value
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
        ''' Scalar members are copied first, then the name list. UnitName must not be Nothing, since
        ''' its Length is read to size the copy.
        ''' </summary>
        Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnit
            Dim ret As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnit()
            ret.Datatype = Me.Datatype
            ret.DefaultValue = Me.DefaultValue
            ret.DisplayName = Me.DisplayName
            ret.SetValue = Me.SetValue
            ret.UnitID = Me.UnitID
            ' A Visual Basic array declaration takes the upper bound, hence Length - 1. With 3
            ' names, names(2) has slots 0, 1 and 2; with 0 names the bound is -1 and names is an
            ' empty array.
            Dim names(Me.UnitName.Length - 1) As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnitUnitName
            ' For an empty list the loop runs from 0 to -1 and does nothing, leaving the copy with
            ' an empty array that is not Nothing.
            For i As Integer = 0 To Me.UnitName.Length - 1 Step 1
                ' Each entry gets a new object from CloneName, so the copy and the source share no
                ' UnitName instances. A Nothing entry in the source stops the loop with an
                ' exception.
                names(i) = Me.UnitName(i).CloneName()
            Next
            ' Assigning the freshly built array, not Me.UnitName, is what keeps the two objects'
            ' name lists separate.
            ret.UnitName = names
            Return ret
        End Function

    End Class

    ''' <summary>
    ''' One selectable flow unit: a Byte ID and a display name, both written as attributes of a
    ''' UnitName element.
    ''' </summary>
    <Serializable(), DesignerCategory("code"), System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
    Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnitUnitName

        ''' <summary>
        ''' UnitNameID ranges from 0 to 255, and nothing here enforces uniqueness, so two entries
        ''' with the same ID are both kept and both copied.
        ''' </summary>
        Private unitNameIDField As Byte

        Private displayNameField As String

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property UnitNameID() As Byte
            Get
                Return Me.unitNameIDField
            End Get
            Set(ByVal value As Byte)
                Me.unitNameIDField = value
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


        ''' <summary>
        ''' The owning flow unit's Clone calls this once per array entry. Both members are a String
        ''' and a Byte, so the returned copy holds no shared mutable state.
        ''' </summary>
        Public Function CloneName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnitUnitName
            Dim ret As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnitUnitName()
            ret.DisplayName = Me.DisplayName
            ret.UnitNameID = Me.UnitNameID
            Return ret
        End Function
    End Class

    ''' <summary>
    ''' Has the same layout and Clone steps as the flow class, for the volume unit. Its UnitName
    ''' entries use the volume name type, so entries cannot be swapped between unit kinds.
    ''' </summary>
    <Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), DesignerCategory("code"), System.Diagnostics.DebuggerStepThrough()> _
    Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnit

        ''' <summary>
        ''' The array is typed to volume name entries, so with Option Strict On, assigning a flow
        ''' name array here does not compile.
        ''' </summary>
        Private unitNameField() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnitUnitName

        Private unitIDField As String

        Private displayNameField As String

        Private defaultValueField As Byte

        Private setValueField As Byte

        Private datatypeField As String

        <System.Xml.Serialization.XmlElementAttribute("UnitName")> _
        Public Property UnitName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnitUnitName()
            Get
                Return Me.unitNameField
            End Get
            Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnitUnitName())
                Me.unitNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property UnitID() As String
            Get
                Return Me.unitIDField
            End Get
            Set(ByVal value As String)
                Me.unitIDField = value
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
        ''' Like the flow Clone, this requires UnitName to be set and builds a new array of
        ''' CloneName copies. Zero names give an empty array; four names give indexes 0 to 3.
        ''' </summary>
        Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnit
            Dim ret As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnit()
            ret.Datatype = Me.Datatype
            ret.DefaultValue = Me.DefaultValue
            ret.DisplayName = Me.DisplayName
            ret.SetValue = Me.SetValue
            ret.UnitID = Me.UnitID
            ' The bound is Length - 1 because the declaration names the highest index, not the
            ' count.
            Dim names(Me.UnitName.Length - 1) As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnitUnitName
            For i As Integer = 0 To Me.UnitName.Length - 1 Step 1
                names(i) = Me.UnitName(i).CloneName()
            Next
            ret.UnitName = names
            Return ret
        End Function
    End Class

    ''' <summary>
    ''' A volume unit name entry, with a Byte ID and display name as attributes. CloneName copies
    ''' both into a new instance.
    ''' </summary>
    <Serializable(), DesignerCategory("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432")> _
    Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnitUnitName

        Private unitNameIDField As Byte

        Private displayNameField As String

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property UnitNameID() As Byte
            Get
                Return Me.unitNameIDField
            End Get
            Set(ByVal value As Byte)
                Me.unitNameIDField = value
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

        Public Function CloneName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnitUnitName
            Dim ret As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsVolumeUnitUnitName()
            ret.DisplayName = Me.DisplayName
            ret.UnitNameID = Me.UnitNameID
            Return ret
        End Function
    End Class

    ''' <summary>
    ''' The airway pressure unit, with the same members and Clone behaviour as the flow class and
    ''' its own name type.
    ''' </summary>
    <Serializable(), System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), DesignerCategory("code")> _
    Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnit

        Private unitNameField() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnitUnitName

        Private unitIDField As String

        Private displayNameField As String

        Private defaultValueField As Byte

        Private setValueField As Byte

        Private datatypeField As String

        ''' <summary>
        ''' The element name stays UnitName for every unit kind. Only the enclosing element, such as
        ''' AirwayPressureUnit, tells the kinds apart in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("UnitName")> _
        Public Property UnitName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnitUnitName()
            Get
                Return Me.unitNameField
            End Get
            Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnitUnitName())
                Me.unitNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property UnitID() As String
            Get
                Return Me.unitIDField
            End Get
            Set(ByVal value As String)
                Me.unitIDField = value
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
        ''' The same precondition applies: a Nothing UnitName or a Nothing entry throws during the
        ''' copy, while an empty array is copied as a new empty array.
        ''' </summary>
        Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnit
            Dim ret As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnit()
            ret.Datatype = Me.Datatype
            ret.DefaultValue = Me.DefaultValue
            ret.DisplayName = Me.DisplayName
            ret.SetValue = Me.SetValue
            ret.UnitID = Me.UnitID
            ' With 2 names this declares names(1), giving slots 0 and 1 for the loop below to
            ' fill.
            Dim names(Me.UnitName.Length - 1) As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnitUnitName
            For i As Integer = 0 To Me.UnitName.Length - 1 Step 1
                names(i) = Me.UnitName(i).CloneName()
            Next
            ret.UnitName = names
            Return ret
        End Function
    End Class

    ''' <summary>
    ''' An airway pressure name entry. Its CloneName is what the loop in the airway Clone calls for
    ''' each element.
    ''' </summary>
    <Serializable(), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), DesignerCategory("code")> _
    Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnitUnitName

        Private unitNameIDField As Byte

        Private displayNameField As String

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property UnitNameID() As Byte
            Get
                Return Me.unitNameIDField
            End Get
            Set(ByVal value As Byte)
                Me.unitNameIDField = value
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

        Public Function CloneName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnitUnitName
            Dim ret As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsAirwayPressureUnitUnitName()
            ret.DisplayName = Me.DisplayName
            ret.UnitNameID = Me.UnitNameID
            Return ret
        End Function
    End Class

    ''' <summary>
    ''' The low pressure unit, with the same shape. Its Clone is the one UnitSettings.Clone calls
    ''' for LowPressureUnit.
    ''' </summary>
    <Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), DesignerCategory("code"), System.Diagnostics.DebuggerStepThrough()> _
    Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnit

        ''' <summary>
        ''' Entries use the low pressure name type, whose CloneName this class's Clone calls for
        ''' each element.
        ''' </summary>
        Private unitNameField() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnitUnitName

        Private unitIDField As String

        Private displayNameField As String

        Private defaultValueField As Byte

        Private setValueField As Byte

        Private datatypeField As String

        <System.Xml.Serialization.XmlElementAttribute("UnitName")> _
        Public Property UnitName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnitUnitName()
            Get
                Return Me.unitNameField
            End Get
            Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnitUnitName())
                Me.unitNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property UnitID() As String
            Get
                Return Me.unitIDField
            End Get
            Set(ByVal value As String)
                Me.unitIDField = value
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
        ''' The five scalar members are copied straight across, since Strings and Bytes need no
        ''' deeper copy.
        ''' </summary>
        Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnit
            Dim ret As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnit()
            ret.Datatype = Me.Datatype
            ret.DefaultValue = Me.DefaultValue
            ret.DisplayName = Me.DisplayName
            ret.SetValue = Me.SetValue
            ret.UnitID = Me.UnitID
            ' The copy is sized from the source length: 5 names give names(4), slots 0 to 4, and
            ' an empty source gives an empty array.
            Dim names(Me.UnitName.Length - 1) As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnitUnitName
            For i As Integer = 0 To Me.UnitName.Length - 1 Step 1
                names(i) = Me.UnitName(i).CloneName()
            Next
            ' The copy ends up with its own array object, so replacing or reordering entries in
            ' either object's list does not affect the other.
            ret.UnitName = names
            Return ret
        End Function
    End Class
