''' <summary>
''' Object model that XmlSerializer maps to and from device preference XML. It covers the pressure,
''' temperature and IERatio unit settings and the ventilator test settings, including the VTPlus
''' flow and pressure port parameters. Scalar values travel as XML attributes, child settings
''' objects as nested elements, and option lists as repeated UnitName or ListValue elements held in
''' arrays. Each Clone builds a deep copy: it copies scalars, rebuilds each array by calling
''' CloneName or CloneList on every entry, and calls Clone on child objects. Clone reads arrays and
''' child objects without null checks, so they must be filled, by deserialization or by hand, before
''' cloning.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnitUnitName

    ''' <summary>
    ''' Held as a Byte, so the attribute text must parse to a whole number from 0 to 255 for
    ''' deserialization to succeed.
    ''' </summary>
    Private unitNameIDField As Byte

    ''' <summary>
    ''' Plain string copied by reference in CloneName; sharing it is harmless because .NET strings
    ''' are immutable.
    ''' </summary>
    Private displayNameField As String

    ''' <summary>
    ''' XmlAttributeAttribute makes XmlSerializer read and write this value as an attribute named
    ''' UnitNameID on the UnitName element, not as a child element.
    ''' </summary>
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
    ''' Returns a separate instance carrying the same two values. A parent unit's Clone would call
    ''' it per array entry, so changing a cloned entry's DisplayName or UnitNameID leaves the source
    ''' entry as it was.
    ''' </summary>
    Public Function CloneName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnitUnitName
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsLowPressureUnitUnitName()
        b.DisplayName = Me.DisplayName
        b.UnitNameID = Me.UnitNameID
        Return b

    End Function

End Class


''' <summary>
''' These attributes make the class an anonymous XML type with no schema type name of its own, allow
''' binary serialization, and let the debugger step over its members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnit

    ''' <summary>
    ''' One element per UnitName child in the XML, in document order. Clone reads its Length
    ''' directly, so it must hold an array, possibly empty, before Clone is called.
    ''' </summary>
    Private unitNameField() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnitUnitName

    ''' <summary>
    ''' String attribute with no parsing or format check applied here; whatever text the XML holds
    ''' is kept as is.
    ''' </summary>
    Private unitIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' DefaultValue and SetValue are separate Byte attributes (0 to 255). Nothing in this class
    ''' compares either one with the UnitNameID values in the UnitName array.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    ''' <summary>
    ''' Kept as free text; no code in this class reads it to choose how other values are parsed.
    ''' </summary>
    Private datatypeField As String


    ''' <summary>
    ''' XmlElementAttribute("UnitName") on an array writes each entry as a sibling UnitName element
    ''' directly under this unit's element, with no wrapping container element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("UnitName")> _
    Public Property UnitName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnitUnitName()
        Get
            Return Me.unitNameField
        End Get
        Set(ByVal value() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnitUnitName)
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

    ''' <summary>
    ''' Serialized as an attribute; because the type is Byte rather than Byte?, an attribute missing
    ''' from the XML leaves the field at 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Byte)
            Me.defaultValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from DefaultValue so the value in use can be changed while the default survives a
    ''' round trip through XML.
    ''' </summary>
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
    ''' Deep copy: the five scalar attributes are assigned first, then the UnitName array is rebuilt
    ''' entry by entry. The assignments are independent, so their order carries no meaning. A null
    ''' UnitName array, or a null entry in it, raises NullReferenceException here.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnit
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnit()
        b.Datatype = Me.Datatype
        b.DefaultValue = Me.DefaultValue
        b.DisplayName = Me.DisplayName
        b.SetValue = Me.SetValue
        b.UnitID = Me.UnitID

        ' VB sizes arrays by upper bound, hence Length - 1. With 3 source entries this is
        ' names(2), indices 0 to 2; with 0 entries it is names(-1), a zero-length array, the loop
        ' body never runs, and the clone gets an empty array.
        Dim names(Me.UnitName.Length - 1) As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnitUnitName
        For i As Integer = 0 To Me.UnitName.Length - 1
            ' Each slot gets a new object from CloneName rather than the source reference, which
            ' is what makes the copy deep rather than shallow.
            names(i) = Me.UnitName(i).CloneName()
        Next
        ' Assigns the newly built array, so replacing a slot in the clone's array leaves the
        ' source unit's array untouched.
        b.UnitName = names
        Return b
    End Function

End Class

''' <summary>
''' Entry type for the HighPressure unit's UnitName array; each XML UnitName element under that unit
''' becomes one instance.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnitUnitName

    Private unitNameIDField As Byte

    Private displayNameField As String

    ''' <summary>
    ''' Byte-typed attribute; text outside 0 to 255 or non-numeric text makes deserialization of the
    ''' whole document fail.
    ''' </summary>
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
    ''' Called once per array slot by the HighPressure unit's Clone; both values are immutable (a
    ''' Byte and a string), so copying them is enough for independence.
    ''' </summary>
    Public Function CloneName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnitUnitName
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsHighPressureUnitUnitName()
        b.DisplayName = Me.DisplayName
        b.UnitNameID = Me.UnitNameID
        Return b

    End Function


End Class


''' <summary>
''' Barometric pressure unit setting; its shape and Clone behaviour match the HighPressure unit, but
''' it uses its own UnitName entry type, so the two arrays cannot be assigned to each other.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnit

    ''' <summary>
    ''' Filled by XmlSerializer from repeated UnitName elements; must not be Nothing when Clone
    ''' runs.
    ''' </summary>
    Private unitNameField() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnitUnitName

    Private unitIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Byte attribute, so the range is 0 to 255; an absent attribute deserializes as 0.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    ''' <summary>
    ''' Unwrapped array mapping: each entry appears as its own UnitName element directly under this
    ''' unit's element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("UnitName")> _
    Public Property UnitName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnitUnitName()
        Get
            Return Me.unitNameField
        End Get
        Set(ByVal value() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnitUnitName)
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
    ''' Copies the scalars, then builds a fresh UnitName array of equal length through CloneName.
    ''' Requires UnitName and every one of its entries to be non-null.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnit
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnit()
        b.Datatype = Me.Datatype
        b.DefaultValue = Me.DefaultValue
        b.DisplayName = Me.DisplayName
        b.SetValue = Me.SetValue
        b.UnitID = Me.UnitID

        ' Upper bound Length - 1 gives exactly Length slots; a zero-length source yields a
        ' zero-length copy rather than Nothing.
        Dim names(Me.UnitName.Length - 1) As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnitUnitName
        For i As Integer = 0 To Me.UnitName.Length - 1
            ' Replaces the shared reference with an independent entry, so edits to the clone's
            ' entries never reach the source.
            names(i) = Me.UnitName(i).CloneName()
        Next
        b.UnitName = names

        Return b


    End Function

End Class

''' <summary>
''' Entry type for the Barometric unit's UnitName array, holding one selectable ID and its display
''' text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnitUnitName

    Private unitNameIDField As Byte

    Private displayNameField As String

    ''' <summary>
    ''' Serialized as the UnitNameID attribute; Byte limits it to 0 to 255.
    ''' </summary>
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
    ''' Field-by-field copy that the Barometric unit's Clone calls for each array slot.
    ''' </summary>
    Public Function CloneName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnitUnitName
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsBarometricPressureUnitUnitName()
        b.DisplayName = Me.DisplayName
        b.UnitNameID = Me.UnitNameID
        Return b
    End Function
End Class

''' <summary>
''' Temperature unit setting with the same attribute set and deep-copy rule as the other unit
''' classes, over its own UnitName entry type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnit

    ''' <summary>
    ''' Array of UnitName entries read from sibling XML elements; Clone assumes it is non-null.
    ''' </summary>
    Private unitNameField() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnitUnitName

    Private unitIDField As String

    Private displayNameField As String

    Private defaultValueField As Byte

    ''' <summary>
    ''' SetValue sits beside DefaultValue as a separate attribute; both stay within the Byte range
    ''' of 0 to 255.
    ''' </summary>
    Private setValueField As Byte

    Private datatypeField As String


    ''' <summary>
    ''' Entries are emitted as repeated UnitName elements with no wrapper element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("UnitName")> _
    Public Property UnitName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnitUnitName()
        Get
            Return Me.unitNameField
        End Get
        Set(ByVal value() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnitUnitName)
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
    ''' Builds an independent copy. The scalar assignments come first, but the order is arbitrary
    ''' because none depends on another. The UnitName array is then rebuilt so no entry object is
    ''' shared with the source.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnit
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnit()
        b.Datatype = Me.Datatype
        b.DefaultValue = Me.DefaultValue
        b.DisplayName = Me.DisplayName
        b.SetValue = Me.SetValue
        b.UnitID = Me.UnitID

        ' For a source of 2 entries this declares names(1), two slots, and the loop visits i = 0
        ' and i = 1.
        Dim names(Me.UnitName.Length - 1) As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnitUnitName
        For i As Integer = 0 To Me.UnitName.Length - 1
            names(i) = Me.UnitName(i).CloneName()
        Next
        ' A new array reference, not the source array, goes to the clone.
        b.UnitName = names

        Return b
    End Function

End Class


''' <summary>
''' Entry type for the Temperature unit's UnitName array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnitUnitName

    Private unitNameIDField As Byte

    Private displayNameField As String

    ''' <summary>
    ''' Attribute-mapped Byte; out-of-range XML text fails deserialization instead of being
    ''' truncated.
    ''' </summary>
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
    ''' Used by the Temperature unit's Clone for each entry; returns a separate object with the same
    ''' ID and display text.
    ''' </summary>
    Public Function CloneName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnitUnitName
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsTemperatureUnitUnitName()
        b.DisplayName = Me.DisplayName
        b.UnitNameID = Me.UnitNameID
        Return b
    End Function

End Class


''' <summary>
''' IERatio unit setting, shaped like the other unit classes and deep-copied the same way.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnit

    ''' <summary>
    ''' Holds the UnitName entries; an empty array is valid for Clone, a null one is not.
    ''' </summary>
    Private unitNameField() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnitUnitName

    Private unitIDField As String

    Private displayNameField As String

    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    ''' <summary>
    ''' Each array entry becomes its own UnitName element directly under this element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("UnitName")> _
    Public Property UnitName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnitUnitName()
        Get
            Return Me.unitNameField
        End Get
        Set(ByVal value() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnitUnitName)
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
    ''' Copies the scalars, then copies every UnitName entry through CloneName into a fresh array.
    ''' Throws NullReferenceException if UnitName or any entry in it is Nothing.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnit
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnit()
        b.Datatype = Me.Datatype
        b.DefaultValue = Me.DefaultValue
        b.DisplayName = Me.DisplayName
        b.SetValue = Me.SetValue
        b.UnitID = Me.UnitID

        ' Sized to the same count as the source: Length - 1 is the upper bound VB expects, not a
        ' count.
        Dim names(Me.UnitName.Length - 1) As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnitUnitName
        For i As Integer = 0 To Me.UnitName.Length - 1
            ' Per-entry copy keeps the clone's entries independent of the source's.
            names(i) = Me.UnitName(i).CloneName()
        Next
        b.UnitName = names

        Return b
    End Function

End Class

''' <summary>
''' Entry type for the IERatio unit's UnitName array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnitUnitName

    Private unitNameIDField As Byte

    Private displayNameField As String

    ''' <summary>
    ''' Written as the UnitNameID attribute; being a Byte, it holds 0 to 255 only.
    ''' </summary>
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
    ''' Copies both values into a new instance for the IERatio unit's Clone loop.
    ''' </summary>
    Public Function CloneName() As DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnitUnitName
        Dim b As New DeviceCommunicationDevicesDevicePreferenceUnitSettingsIERatioUnitUnitName()
        b.DisplayName = Me.DisplayName
        b.UnitNameID = Me.UnitNameID
        Return b
    End Function

End Class

''' <summary>
''' Groups the per-device test settings (VTPlus, VTMobile, VT305) and a Common block under one
''' display name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class VentilatorTestSettings

    ''' <summary>
    ''' The child settings objects carry no XML attribute markers, so XmlSerializer writes each one
    ''' as a child element named after its property.
    ''' </summary>
    Private vTPlusField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlus

    Private vTMobileField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobile

    Private vT305Field As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305

    Private commonField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommon

    ''' <summary>
    ''' The only value this class holds directly as an XML attribute; the rest are nested elements.
    ''' </summary>
    Private displayNameField As String

    Public Property VTPlus() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlus
        Get
            Return Me.vTPlusField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlus)
            Me.vTPlusField = value
        End Set
    End Property

    Public Property VTMobile() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobile
        Get
            Return Me.vTMobileField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTMobile)
            Me.vTMobileField = value
        End Set
    End Property

    Public Property VT305() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305
        Get
            Return Me.vT305Field
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305)
            Me.vT305Field = value
        End Set
    End Property

    Public Property Common() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommon
        Get
            Return Me.commonField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommon)
            Me.commonField = value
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
    ''' Deep copy that delegates to Clone on each of the four child objects and copies DisplayName
    ''' by reference. Each child must be non-null, or a NullReferenceException is raised partway
    ''' through, and no clone is returned.
    ''' </summary>
    Public Function Clone() As VentilatorTestSettings
        Dim b As New VentilatorTestSettings()
        ' Common is cloned first, but the steps write separate properties, so reordering them
        ' changes nothing.
        b.Common = Me.Common.Clone()
        b.VTMobile = Me.VTMobile.Clone()
        b.DisplayName = Me.DisplayName
        b.VTPlus = Me.VTPlus.Clone()
        b.VT305 = Me.VT305.Clone()
        Return b
    End Function

End Class

''' <summary>
''' VTPlus test settings: six child parameter objects plus a display name, each child serialized as
''' a nested element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlus

    ''' <summary>
    ''' FlowPort and PressurePort are the two child types whose shape appears here; each holds a
    ''' ListValue option array with its own deep-copy routine.
    ''' </summary>
    Private flowPortField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPort

    Private pressurePortField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePort

    Private breathDetectThresholdField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectThreshold

    Private breathDetectModeField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectMode

    Private tidalVolumeField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolume

    Private zeroingModeField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingMode

    Private displayNameField As String


    ''' <summary>
    ''' Setter declared without ByVal, which VB still treats as ByVal, so it stores the reference as
    ''' given.
    ''' </summary>
    Public Property FlowPort() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPort
        Get
            Return Me.flowPortField
        End Get
        Set(value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPort)
            Me.flowPortField = value
        End Set
    End Property

    Public Property PressurePort() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePort
        Get
            Return Me.pressurePortField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePort)
            Me.pressurePortField = value
        End Set
    End Property

    Public Property BreathDetectThreshold() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectThreshold
        Get
            Return Me.breathDetectThresholdField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectThreshold)
            Me.breathDetectThresholdField = value
        End Set
    End Property

    Public Property BreathDetectMode() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectMode
        Get
            Return Me.breathDetectModeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectMode)
            Me.breathDetectModeField = value
        End Set
    End Property

    Public Property TidalVolume() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolume
        Get
            Return Me.tidalVolumeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusTidalVolume)
            Me.tidalVolumeField = value
        End Set
    End Property

    Public Property ZeroingMode() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingMode
        Get
            Return Me.zeroingModeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusZeroingMode)
            Me.zeroingModeField = value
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
    ''' Builds the copy by calling Clone on all six children; every child must be set beforehand.
    ''' Each port's Clone also rebuilds its ListValue array, so options are not shared either.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlus
        Dim b As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlus()
        b.DisplayName = Me.DisplayName
        ' FlowPort.Clone requires its ListValue array to be non-null, so a FlowPort with no array
        ' fails here even when FlowPort itself exists.
        b.FlowPort = Me.FlowPort.Clone()
        b.PressurePort = Me.PressurePort.Clone()
        b.BreathDetectThreshold = Me.BreathDetectThreshold.Clone()
        b.BreathDetectMode = Me.BreathDetectMode.Clone()
        b.TidalVolume = Me.TidalVolume.Clone()
        b.ZeroingMode = Me.ZeroingMode.Clone()
        Return b
    End Function

End Class


''' <summary>
''' Flow port parameter: a list of selectable ListValue options plus attribute values identifying
''' and describing the parameter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPort

    ''' <summary>
    ''' Each ListValue child element of the port becomes one entry, in document order; Clone needs
    ''' it non-null.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPortListValue

    ''' <summary>
    ''' String identifier attribute, copied verbatim by Clone and not parsed in this class.
    ''' </summary>
    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' DefaultValue and SetValue are Byte attributes (0 to 255); nothing here checks them against
    ''' the ListValueID values in ListValue.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String


    ''' <summary>
    ''' Maps the array to repeated ListValue elements directly under the port element, with no
    ''' container element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPortListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPortListValue)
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
    ''' Deep copy of the port. Scalars are copied around the ListValue rebuild, and their relative
    ''' order does not matter. Each option is copied with CloneList, so the clone's options are new
    ''' objects.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPort
        Dim b As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPort()
        b.Datatype = Me.Datatype
        b.DisplayName = Me.DisplayName
        ' Upper bound Length - 1 gives one slot per source option; with 4 options this is
        ' values(3), indices 0 to 3, and an empty source gives an empty copy.
        Dim values(Me.ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPortListValue
        For i As Integer = 0 To Me.ListValue.Length - 1
            ' The option entry type names its copy method CloneList, not Clone or CloneName.
            values(i) = Me.ListValue(i).CloneList()
        Next
        ' Stores the new array, so changes to the clone's option list never alter the source
        ' port's list.
        b.ListValue = values
        b.ParamID = Me.ParamID
        b.SetValue = Me.SetValue
        b.DefaultValue = Me.DefaultValue
        Return b
    End Function

End Class

''' <summary>
''' One selectable option of the flow port: an ID, display text and a decimal threshold.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPortListValue

    ''' <summary>
    ''' Byte identifier, 0 to 255, serialized as the ListValueID attribute.
    ''' </summary>
    Private listValueIDField As Byte

    Private displayNameField As String

    ''' <summary>
    ''' Decimal keeps the threshold exact in base 10. XmlSerializer parses it in culture-invariant
    ''' form, so XML such as "0.5" works and "0,5" does not.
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

    ''' <summary>
    ''' An absent DefaultThresholdValue attribute deserializes as 0 because the type is a
    ''' non-nullable Decimal.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultThresholdValue() As Decimal
        Get
            Return Me.defaultThresholdValueField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultThresholdValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all three values into a new instance. Decimal and Byte are value types and the string
    ''' is immutable, so the copy shares nothing that can change.
    ''' </summary>
    Public Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPortListValue
        Dim b As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusFlowPortListValue()
        b.DefaultThresholdValue = Me.DefaultThresholdValue
        b.DisplayName = Me.DisplayName
        b.ListValueID = Me.ListValueID
        Return b
    End Function

End Class


''' <summary>
''' Pressure port parameter, built like the flow port but with its own ListValue entry type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePort

    ''' <summary>
    ''' Option entries read from repeated ListValue elements; Clone needs a non-null array with
    ''' non-null entries.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePortListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Byte attribute holding 0 to 255; a missing attribute leaves 0.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String


    ''' <summary>
    ''' Unwrapped array: each option is written as its own ListValue element under the port element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePortListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePortListValue)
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
    ''' Same deep-copy steps as the flow port: scalars copied, each ListValue entry cloned through
    ''' CloneList into a fresh array.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePort
        Dim b As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePort()
        b.Datatype = Me.Datatype
        b.DisplayName = Me.DisplayName
        ' For 0 source options this declares values(-1), a zero-length array, and the loop that
        ' follows does not run.
        Dim values(Me.ListValue.Length - 1) As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusPressurePortListValue
        For i As Integer = 0 To Me.ListValue.Length - 1
            ' Each slot holds a copy made by the entry's CloneList, never the source entry itself.
            values(i) = Me.ListValue(i).CloneList()
        Next
        b.ListValue = values
        b.ParamID = Me.ParamID
        b.SetValue = Me.SetValue
        b.DefaultValue = Me.DefaultValue
        ' Returns a port whose option array and entries are independent of the source, while the
        ' scalar values are equal.
        Return b
    End Function

End Class
