''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileRelativeHumidity

    ''' <summary>
    ''' The fields of this class map one-to-one onto the element's attributes, except valueField,
    ''' which carries the text content.
    ''' </summary>
    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Typed as Byte, so the serializer accepts only whole numbers from 0 to 255 for this
    ''' attribute.
    ''' </summary>
    Private defaultValueField As Byte

    Private setValueField As Byte

    Private selectField As String

    ''' <summary>
    ''' Datatype is stored as text; nothing in this class converts SetValue or DefaultValue
    ''' according to it.
    ''' </summary>
    Private datatypeField As String

    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    ''' <summary>
    ''' This class keeps no relation between this value and MinValue or SetValue; each is stored as
    ''' given.
    ''' </summary>
    Private maxValueField As Byte

    Private minValueField As Byte

    Private valueField As String

    ''' <summary>
    ''' Copies member by member through the properties, in the same shape as the VT305 humidity
    ''' copy. Every member is a Byte or a String, so the result shares nothing that can be changed
    ''' in place, and editing it never affects this instance.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileRelativeHumidity
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileRelativeHumidity
        valueCopy.Datatype = Me.Datatype
        valueCopy.DefaultValue = Me.DefaultValue
        valueCopy.DisplayName = Me.DisplayName
        valueCopy.MaxValue = Me.MaxValue
        valueCopy.MinValue = Me.MinValue
        valueCopy.NoofDecimals = Me.NoofDecimals
        valueCopy.NoOfIntegers = Me.NoOfIntegers
        valueCopy.ParamID = Me.ParamID
        ' The bracketed name is only needed where Select is declared. Here it follows a dot, so it
        ' is read as a member name.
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
            ' UnitID is held as plain text and copied unchanged by Clone.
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
            ' Returns 0 when the attribute was absent, since 0 is the default of a Byte field. A
            ' stored 0 and a missing attribute therefore look the same.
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
            ' A separate member from NoOfIntegers despite the similar name. The two spellings are
            ' also the XML attribute names.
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
            ' Receives the text between the start and end tags of the element. It is Nothing if
            ' never set.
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
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrection

    ''' <summary>
    ''' GasCorrection.Clone calls Clone on this, so it has to be non-Nothing at that point.
    ''' </summary>
    Private correctionModeField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionMode

    ''' <summary>
    ''' Has the same requirement as correctionModeField, and Clone calls into this object first.
    ''' </summary>
    Private ambientTemperatureField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionAmbientTemperature

    Private displayNameField As String

    ''' <summary>
    ''' Clones AmbientTemperature before CorrectionMode, then shares the name string. If
    ''' AmbientTemperature is Nothing, NullReferenceException is thrown before CorrectionMode is
    ''' touched. If only CorrectionMode is Nothing, the temperature copy is made and then lost to
    ''' the exception. The temperature copy is fully independent, while the correction mode copy
    ''' still shares its list entries.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrection
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrection
        valueCopy.AmbientTemperature = Me.AmbientTemperature.Clone
        valueCopy.CorrectionMode = Me.CorrectionMode.Clone
        valueCopy.DisplayName = Me.DisplayName
        Clone = valueCopy
    End Function

    ''' <remarks/>
    Public Property CorrectionMode() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionMode
        Get
            ' Hands back the stored instance, so a caller editing it changes this settings object.
            Return Me.correctionModeField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionMode)
            ' Setting Nothing here makes the next Clone call on the owning correction object
            ' throw.
            Me.correctionModeField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property AmbientTemperature() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionAmbientTemperature
        Get
            Return Me.ambientTemperatureField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionAmbientTemperature)
            ' Replacing the temperature object here does not affect copies already made by Clone.
            Me.ambientTemperatureField = value
        End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            ' Written as the DisplayName attribute of the element and left out when Nothing.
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
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionMode

    ''' <summary>
    ''' On read, repeated ListValue child elements are collected into this array in document order.
    ''' </summary>
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionModeListValue

    Private paramIDField As String

    Private displayNameField As String

    Private defaultValueField As Byte

    Private setValueField As Byte

    Private datatypeField As String

    ''' <summary>
    ''' Copies the Byte and String members through the properties and copies the entry array one
    ''' level deep.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionMode
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionMode
        valueCopy.Datatype = Me.Datatype
        valueCopy.DefaultValue = Me.DefaultValue
        valueCopy.DisplayName = Me.DisplayName
        ' Assigns the private field of the new instance directly, which Visual Basic allows inside
        ' the same class. Because the ListValue setter only stores its value, this is the same as
        ' going through the property. The new array has the same length and the same entry
        ' objects. With three entries, setting valueCopy.ListValue(2).ListValueID to 5 also
        ' changes this object's third entry, while assigning a new entry to valueCopy.ListValue(2)
        ' leaves it alone. A Nothing ListValue throws NullReferenceException here.
        valueCopy.listValueField = CType(Me.ListValue.Clone(), DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionModeListValue())
        valueCopy.ParamID = Me.ParamID
        valueCopy.SetValue = Me.SetValue
        Clone = valueCopy
    End Function

    ''' <remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionModeListValue()
        Get
            ' Returns the array itself, so element assignments made through it alter this
            ' instance.
            Return Me.listValueField
        End Get
        Set(ByVal value As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionModeListValue())
            ' Stores the caller's array reference, so later edits the caller makes to that array
            ' show up in this instance.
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
            ' Typed as Byte, so it holds a whole number from 0 to 255, the same type as the
            ' ListValueID of the entries.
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
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionModeListValue

    ''' <summary>
    ''' A Byte-valued ID. Attribute text that is not a whole number from 0 to 255 stops
    ''' deserialization.
    ''' </summary>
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
    ''' Produces an entry with an equal ID and name. Because the members are a Byte and an immutable
    ''' string, edits cannot leak between the two entries.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionModeListValue
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionCorrectionModeListValue
        valueCopy.ListValueID = Me.ListValueID
        valueCopy.DisplayName = Me.DisplayName
        Clone = valueCopy
    End Function

End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionAmbientTemperature

    ''' <summary>
    ''' This temperature element uses the same twelve members as the humidity element above, all
    ''' mapped to attributes except valueField.
    ''' </summary>
    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private defaultValueField As Byte

    Private setValueField As Byte

    Private selectField As String

    Private datatypeField As String

    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    ''' <summary>
    ''' MaxValue and MinValue are Bytes, so this element cannot describe a bound below 0 or above
    ''' 255.
    ''' </summary>
    Private maxValueField As Byte

    Private minValueField As Byte

    Private valueField As String

    ''' <summary>
    ''' Mirrors the humidity copy with twelve property assignments and no child objects. The copy is
    ''' complete and independent, and nothing here throws for a Nothing string member.
    ''' </summary>
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionAmbientTemperature
        Dim valueCopy As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrectionAmbientTemperature
        valueCopy.Datatype = Me.Datatype
        valueCopy.DefaultValue = Me.DefaultValue
        valueCopy.DisplayName = Me.DisplayName
        valueCopy.MaxValue = Me.MaxValue
        valueCopy.MinValue = Me.MinValue
        valueCopy.NoofDecimals = Me.NoofDecimals
        valueCopy.NoOfIntegers = Me.NoOfIntegers
        valueCopy.ParamID = Me.ParamID
        ' Uses the escaped Select member. The declaration below needs brackets, but this access
        ' does not.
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
            ' ParamID is an attribute string, and Clone copies it by reference, which works
            ' because strings cannot change.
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
            ' Returns 0 when the attribute is absent from the XML, since 0 is the Byte default.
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
            ' Datatype is only stored; the Byte members keep their type regardless of what it
            ' says.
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
            ' Holds the inner text of the element; all other members of this type come from
            ' attributes.
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

End Class
