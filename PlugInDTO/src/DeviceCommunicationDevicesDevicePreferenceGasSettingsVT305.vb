''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305

    ''' <summary>
    ''' Starts as Nothing until it is assigned or filled by XML deserialization. Clone calls Clone
    ''' on it, so it has to be set before copying.
    ''' </summary>
    Private gasTypeField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasType

    Private relativeHumidityField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305RelativeHumidity

    Private gasCorrectionField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrection

    Private displayNameField As String

    ''' <summary>
    ''' Copies the object by asking each of the three child objects for its own Clone and copying
    ''' the display name reference. Sharing the name is harmless because strings are immutable. Each
    ''' child Clone is an ordinary instance call, so if GasCorrection, GasType or RelativeHumidity
    ''' is Nothing, the method throws NullReferenceException and returns no copy. The copy is
    ''' independent down to the ListValue arrays; the entries inside those arrays stay shared, as
    ''' traced in the GasType and CorrectionMode Clone methods.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305
        valueCopy.DisplayName = Me.displayNameField
        ' Uses the backing fields instead of the properties. The getters only return these fields,
        ' so the result is the same either way.
        valueCopy.GasCorrection = Me.gasCorrectionField.Clone
        valueCopy.GasType = Me.gasTypeField.Clone
        valueCopy.RelativeHumidity = Me.relativeHumidityField.Clone

        ' Assigning to the function name sets the return value, which is handed back when End
        ' Function is reached.
        Clone = valueCopy

    End Function

    ''' <remarks/>
    Public Property GasType() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasType
        Get
            ' Returns the stored object itself, not a copy, so a caller that edits it edits this
            ' instance. Clone is the way to get an independent one.
            Return Me.gasTypeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasType)
            Me.gasTypeField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property RelativeHumidity() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305RelativeHumidity
        Get
            ' Shared in the same way as GasType, so changes made through the returned object show
            ' up here.
            Return Me.relativeHumidityField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305RelativeHumidity)
            Me.relativeHumidityField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property GasCorrection() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrection
        Get
            Return Me.gasCorrectionField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrection)
            Me.gasCorrectionField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            ' XmlAttribute makes this a DisplayName attribute of the element, and XmlSerializer
            ' leaves the attribute out when the value is Nothing.
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasType

    ''' <summary>
    ''' Entries are kept in document order. Because the property carries XmlElement("ListValue"),
    ''' each entry is its own ListValue child element, with no wrapping array element around them.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasTypeListValue

    Private paramIDField As String

    Private displayNameField As String

    Private defaultValueField As String

    Private setValueField As String

    Private datatypeField As String

    ''' <summary>
    ''' Copies the five string members by reference, which is enough because strings are immutable.
    ''' The ListValue array is copied one level deep.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasType
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasType
        valueCopy.Datatype = Me.datatypeField
        valueCopy.DefaultValue = Me.defaultValueField
        valueCopy.DisplayName = Me.displayNameField
        ' Array.Clone returns Object, so CType restores the array type. The result is a new array
        ' of the same length whose slots point to the same entry objects. With two entries,
        ' setting valueCopy.ListValue(0).DisplayName also changes this object's first entry, while
        ' putting a new object into valueCopy.ListValue(0) leaves this object untouched. If
        ' listValueField is Nothing, this call throws NullReferenceException.
        valueCopy.ListValue = CType(Me.listValueField.Clone(), DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasTypeListValue())
        valueCopy.ParamID = Me.paramIDField
        valueCopy.SetValue = Me.setValueField
        Clone = valueCopy
    End Function

    ''' <remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasTypeListValue()
        Get
            ' Hands out the live array, so assigning to one of its elements changes this instance.
            ' Changing the number of entries means assigning a new array through the setter.
            Return Me.listValueField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasTypeListValue())
            Me.listValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            ' Kept as text, so any attribute value is accepted on read and written back unchanged.
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultValue() As String
        Get
            ' DefaultValue and SetValue are strings in this type, unlike the Byte versions in
            ' RelativeHumidity and CorrectionMode, so no numeric conversion happens when reading
            ' or writing them.
            Return Me.defaultValueField
        End Get
        Set(ByVal value As String)
            Me.defaultValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As String
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As String)
            Me.setValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property
End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasTypeListValue

    ''' <summary>
    ''' This ID is a String, whereas the ListValueID of the correction mode entries is a Byte, so
    ''' IDs from the two lists are of different types.
    ''' </summary>
    Private listValueIDField As String

    Private displayNameField As String

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set(ByVal value As String)
            Me.listValueIDField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305RelativeHumidity

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' A Byte holds 0 to 255 only. Attribute text outside that range, or text that is not a whole
    ''' number, makes XmlSerializer fail to read the document.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private selectField As String

    Private datatypeField As String

    ''' <summary>
    ''' NoOfIntegers and NoofDecimals differ in letter case and are distinct members. Each maps to
    ''' an XML attribute with exactly that spelling, since XML names are case-sensitive.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    Private maxValueField As Byte

    ''' <summary>
    ''' MinValue, MaxValue, DefaultValue and SetValue are stored independently; this class does not
    ''' relate them to each other.
    ''' </summary>
    Private minValueField As Byte

    ''' <summary>
    ''' Holds the element's text content, because the Value property carries XmlText instead of
    ''' XmlAttribute.
    ''' </summary>
    Private valueField As String

    ''' <summary>
    ''' Copies every member through its property. All twelve members are Byte or String, so nothing
    ''' mutable is shared and the copy can be edited freely. With no child objects to clone, this
    ''' method does not fail when string members are Nothing.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305RelativeHumidity
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305RelativeHumidity
        valueCopy.Datatype = Me.Datatype
        valueCopy.DefaultValue = Me.DefaultValue
        valueCopy.DisplayName = Me.DisplayName
        valueCopy.MaxValue = Me.MaxValue
        valueCopy.MinValue = Me.MinValue
        valueCopy.NoofDecimals = Me.NoofDecimals
        valueCopy.NoOfIntegers = Me.NoOfIntegers
        valueCopy.ParamID = Me.ParamID
        ' Select is a Visual Basic keyword, so the declaration escapes it as [Select]. After a dot
        ' no brackets are needed, and the XML attribute is still named Select.
        valueCopy.Select = Me.Select
        valueCopy.SetValue = Me.SetValue
        valueCopy.UnitID = Me.UnitID
        valueCopy.Value = Me.Value
        Clone = valueCopy
    End Function

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Byte)
            Me.defaultValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Byte)
            Me.setValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As Byte
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As Byte)
            Me.maxValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As Byte
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As Byte)
            Me.minValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Value() As String
        Get
            ' This is the only member read from and written to the element's inner text; every
            ' other member of this type lives in an attribute.
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrection

    ''' <summary>
    ''' Must be set before Clone is called, because Clone invokes Clone on it directly.
    ''' </summary>
    Private correctionModeField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionMode

    Private displayNameField As String

    ''' <summary>
    ''' Clones CorrectionMode and shares the DisplayName string. A Nothing CorrectionMode makes this
    ''' throw NullReferenceException before the copy is returned.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrection
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrection
        valueCopy.CorrectionMode = Me.CorrectionMode.Clone
        valueCopy.DisplayName = Me.DisplayName

        Clone = valueCopy
    End Function

    ''' <remarks/>
    Public Property CorrectionMode() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionMode
        Get
            ' Returns the live object, so edits made through it change this instance.
            Return Me.correctionModeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionMode)
            Me.correctionModeField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionMode

    ''' <summary>
    ''' Holds the entries of the correction mode list. Each entry is written as a repeated ListValue
    ''' element directly under this element.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionModeListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Typed as Byte, so only whole numbers from 0 to 255 can be stored or read from the attribute.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    ''' <summary>
    ''' Copies the scalar members through the properties and copies the ListValue array with
    ''' Array.Clone. The array is new, but its entries are the same objects, and the entries' own
    ''' Clone is not called here. Editing an entry's DisplayName through either instance is
    ''' therefore visible in both.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionMode
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionMode
        valueCopy.Datatype = Me.Datatype
        valueCopy.DefaultValue = Me.DefaultValue
        valueCopy.DisplayName = Me.DisplayName
        ' Reading the property and reading the field give the same result here. A Nothing
        ' ListValue throws NullReferenceException on this line.
        valueCopy.ListValue = CType(Me.ListValue.Clone(), DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionModeListValue())
        valueCopy.ParamID = Me.ParamID
        valueCopy.SetValue = Me.SetValue
        Clone = valueCopy
    End Function

    ''' <remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionModeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionModeListValue())
            Me.listValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Byte)
            Me.defaultValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Byte
        Get
            ' Typed as Byte like DefaultValue, so it has the same type as the ListValueID of the
            ' entries.
            Return Me.setValueField
        End Get
        Set(ByVal value As Byte)
            Me.setValueField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property
End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionModeListValue

    Private listValueIDField As Byte

    Private displayNameField As String

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set(ByVal value As Byte)
            Me.listValueIDField = value
        End Set
    End Property

    ''' <remarks/>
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
    ''' Both members are value-like, a Byte and an immutable string, so the returned entry is fully
    ''' independent of this one.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionModeListValue
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305GasCorrectionCorrectionModeListValue
        valueCopy.ListValueID = Me.ListValueID
        valueCopy.DisplayName = Me.DisplayName
        Clone = valueCopy
    End Function

End Class
