' Defines XML-serializable data objects for gas preference settings: an inspiratory and an
' expiratory container, each holding four parameter objects (temperature, viscosity, molecular
' weight, relative humidity) plus a display name. XmlSerializer writes each container's parameter
' properties as child elements, each parameter's metadata properties as XML attributes, and its
' Value as the element's text. Every class has a Clone that builds a new instance and copies each
' property. The container Clones call each child's Clone, so copying a container gives a separate
' tree that can be edited without touching the source. The numeric metadata is typed Byte, Decimal
' or String depending on the parameter, and that type decides which attribute values load.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsInspiratoryGasSettings
    
    ''' <summary>
    ''' Backing store for InspiratoryTemperature. It stays Nothing until a caller assigns it or
    ''' XmlSerializer reads the matching child element, and Clone expects it to be set.
    ''' </summary>
    Private InspiratoryTemperatureField As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryTemperature
    
    ''' <summary>
    ''' Backing store for InspiratoryViscosity. It is filled from the child element of the same name
    ''' on load, otherwise Nothing.
    ''' </summary>
    Private InspiratoryViscosityField As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryViscosity
    
    ''' <summary>
    ''' Backing store for InspiratoryMolecularWeight. Like the other three parameter fields, it must
    ''' be non-Nothing before Clone runs.
    ''' </summary>
    Private InspiratoryMolecularWeightField As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryMolecularWeight
    
    ''' <summary>
    ''' Backing store for InspiratoryRelativeHumidity. Its type keeps numeric metadata as Byte,
    ''' unlike the viscosity and molecular weight types.
    ''' </summary>
    Private InspiratoryRelativeHumidityField As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryRelativeHumidity
    
    ''' <summary>
    ''' Label for the whole group. It is serialized as an attribute on the container element, not as
    ''' a child.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' Has no Xml mark, so XmlSerializer treats it as a child element named InspiratoryTemperature.
    ''' A document without that element leaves the property Nothing rather than an empty object.
    ''' </summary>
    Public Property InspiratoryTemperature() As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryTemperature
        Get
            Return Me.InspiratoryTemperatureField
        End Get
        Set
            Me.InspiratoryTemperatureField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as the child element InspiratoryViscosity. Its type carries a Decimal default and
    ''' text bounds.
    ''' </summary>
    Public Property InspiratoryViscosity() As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryViscosity
        Get
            Return Me.InspiratoryViscosityField
        End Get
        Set
            Me.InspiratoryViscosityField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as the child element InspiratoryMolecularWeight. Its setter stores the reference
    ''' as given, so two containers can share one object unless Clone is used.
    ''' </summary>
    Public Property InspiratoryMolecularWeight() As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryMolecularWeight
        Get
            Return Me.InspiratoryMolecularWeightField
        End Get
        Set
            Me.InspiratoryMolecularWeightField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as the child element InspiratoryRelativeHumidity. Its type mirrors the
    ''' temperature type, with Byte numeric fields.
    ''' </summary>
    Public Property InspiratoryRelativeHumidity() As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryRelativeHumidity
        Get
            Return Me.InspiratoryRelativeHumidityField
        End Get
        Set
            Me.InspiratoryRelativeHumidityField = value
        End Set
    End Property

    ''' <summary>
    ''' The attribute mark places the name on the container element itself. When the value is
    ''' Nothing, XmlSerializer writes no attribute at all.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new container whose four parameter objects are fresh copies, so edits to the
    ''' result do not reach this instance.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsInspiratoryGasSettings
        ' Assigning to the function name sets the return value. The following lines use Clone as
        ' that new object, not as a recursive call.
        Clone = New PreferenceAdvanceGasSettingsInspiratoryGasSettings
        ' Strings are immutable, so sharing the reference gives the same effect as copying the
        ' text.
        Clone.DisplayName = Me.DisplayName
        ' The trailing Clone here calls the child's own method. Each of the four children must
        ' therefore be non-Nothing, or a NullReferenceException ends the copy before anything is
        ' returned.
        Clone.InspiratoryMolecularWeight = Me.InspiratoryMolecularWeight.Clone
        Clone.InspiratoryRelativeHumidity = Me.InspiratoryRelativeHumidity.Clone
        Clone.InspiratoryTemperature = Me.InspiratoryTemperature.Clone
        Clone.InspiratoryViscosity = Me.InspiratoryViscosity.Clone
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryTemperature
    
    ''' <summary>
    ''' Parameter identifier, read from the ParamID attribute. It is copied verbatim by Clone and
    ''' never checked here.
    ''' </summary>
    Private ParamIDField As String
    
    ''' <summary>
    ''' Unit identifier, read from the UnitID attribute and kept as opaque text.
    ''' </summary>
    Private UnitIDField As String
    
    ''' <summary>
    ''' Per-parameter label, separate from the container's DisplayName.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' Byte accepts whole numbers 0 to 255 only. An attribute such as DefaultValue="37.5" or "-5"
    ''' makes deserialization fail, and a missing attribute reads as 0.
    ''' </summary>
    Private DefaultValueField As Byte
    
    ''' <summary>
    ''' Same Byte range as DefaultValue. On load, a value such as "300" overflows and the whole
    ''' document fails to deserialize, not just this field.
    ''' </summary>
    Private SetValueField As Byte
    
    ''' <summary>
    ''' Kept as free text. Nothing in these classes interprets it.
    ''' </summary>
    Private SelectField As String
    
    ''' <summary>
    ''' Kept as text describing the parameter. No property here changes type based on it.
    ''' </summary>
    Private DatatypeField As String
    
    ''' <summary>
    ''' Byte in this class, so a missing attribute reads as 0. The expiratory temperature class uses
    ''' String for the same attribute, so values cannot be assigned across without conversion.
    ''' </summary>
    Private NoOfIntegersField As Byte
    
    ''' <summary>
    ''' Byte count of decimals. For example "2" loads as 2, while "2.0" fails to parse.
    ''' </summary>
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Upper bound as Byte. It cannot exceed 255, so a wider limit would need a type change here
    ''' and in Clone's consumers.
    ''' </summary>
    Private MaxValueField As Byte
    
    ''' <summary>
    ''' Lower bound as Byte. It cannot be negative, and an absent attribute gives 0.
    ''' </summary>
    Private MinValueField As Byte
    
    ''' <summary>
    ''' Holds the element's text content rather than an attribute, through the XmlText mark on
    ''' Value.
    ''' </summary>
    Private ValueField As String
    
    ''' <summary>
    ''' The attribute mark keeps the name in XML as ParamID, on the InspiratoryTemperature element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.UnitIDField
        End Get
        Set
            Me.UnitIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' When serialized, a Byte is always written, even when it is 0, because value types have no
    ''' Nothing state here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.DefaultValueField
        End Get
        Set
            Me.DefaultValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Byte
        Get
            Return Me.SetValueField
        End Get
        Set
            Me.SetValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Brackets let the VB keyword Select serve as a property name. The XML attribute is still
    ''' named Select.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.SelectField
        End Get
        Set
            Me.SelectField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Setter accepts any Byte. No check ties it to MaxValue's digit count.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No check keeps MinValue at or below MaxValue. Both are stored as given.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As Byte
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As Byte
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' For an element such as &lt;InspiratoryTemperature
    ''' ParamID="x"&gt;25&lt;/InspiratoryTemperature&gt;, the text "25" lands here as a string.
    ''' XmlSerializer allows only one XmlText member per class.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies all twelve properties onto a new instance. Byte values copy by value and strings are
    ''' immutable, so the result shares nothing that can change under the source.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryTemperature
        ' The new object starts with every Byte at 0 and every String at Nothing. Every field is
        ' then overwritten by the assignments below.
        Clone = New PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryTemperature
        Clone.Datatype = Me.Datatype
        Clone.DefaultValue = Me.DefaultValue
        Clone.DisplayName = Me.DisplayName
        Clone.MaxValue = Me.MaxValue
        Clone.MinValue = Me.MinValue
        Clone.NoofDecimals = Me.NoofDecimals
        Clone.NoOfIntegers = Me.NoOfIntegers
        Clone.ParamID = Me.ParamID
        ' After a dot, Select needs no brackets. The keyword only has to be escaped where it is
        ' declared.
        Clone.Select = Me.Select
        Clone.SetValue = Me.SetValue
        Clone.UnitID = Me.UnitID
        ' Value is copied last, but order does not matter because no setter depends on another
        ' property.
        Clone.Value = Me.Value
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryViscosity
    
    ''' <summary>
    ''' Parameter identifier for the viscosity entry, read from the ParamID attribute.
    ''' </summary>
    Private ParamIDField As String
    
    ''' <summary>
    ''' Unit identifier kept as text, with no conversion of the numeric fields by unit.
    ''' </summary>
    Private UnitIDField As String
    
    ''' <summary>
    ''' Per-parameter label for viscosity.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' Decimal keeps fractional defaults exactly, so "0.0185" loads as 0.0185 with no binary
    ''' rounding. XmlSerializer parses it culture-invariantly, so a comma separator such as "0,0185"
    ''' fails.
    ''' </summary>
    Private DefaultValueField As Decimal
    
    ''' <summary>
    ''' Stored as text, so any string round-trips unchanged and nothing is validated on load. Code
    ''' comparing it with the Decimal DefaultValue must parse it first.
    ''' </summary>
    Private SetValueField As String
    
    ''' <summary>
    ''' Free text, copied as is by Clone.
    ''' </summary>
    Private SelectField As String
    
    ''' <summary>
    ''' Free text describing the parameter. It does not affect how the other fields are typed.
    ''' </summary>
    Private DatatypeField As String
    
    ''' <summary>
    ''' String here, unlike the Byte in the inspiratory temperature class, so a missing attribute
    ''' gives Nothing rather than 0.
    ''' </summary>
    Private NoOfIntegersField As String
    
    ''' <summary>
    ''' Byte in contrast to the text NoOfIntegers beside it. Only 0 to 255 loads.
    ''' </summary>
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Bound kept as text. Compared as strings, "10" sorts before "9", so it must be parsed before
    ''' a range test.
    ''' </summary>
    Private MaxValueField As String
    
    ''' <summary>
    ''' Lower bound as text. An empty attribute loads as an empty string rather than failing.
    ''' </summary>
    Private MinValueField As String
    
    ''' <summary>
    ''' Receives the element's text through the XmlText mark on Value.
    ''' </summary>
    Private ValueField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.UnitIDField
        End Get
        Set
            Me.UnitIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Decimal serializes without a float's rounding. For example, setting 1.5D writes
    ''' DefaultValue="1.5".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.DefaultValueField
        End Get
        Set
            Me.DefaultValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any text is accepted, including non-numeric strings, because the property type is String.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As String
        Get
            Return Me.SetValueField
        End Get
        Set
            Me.SetValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Escaped with brackets because Select is a VB keyword. It maps to the Select attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.SelectField
        End Get
        Set
            Me.SelectField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an attribute only when not Nothing, since XmlSerializer skips null attribute
    ''' values.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As String
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A text bound can hold forms a number type could not, such as an empty string. The setter
    ''' stores it unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Maps the element's inner text to Value. It stays Nothing if the element is empty or
    ''' self-closing.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Field-by-field copy into a new viscosity object. Decimal and Byte copy by value and strings
    ''' are immutable, so the copy is independent.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryViscosity
        ' Setting the function name sets the returned instance, which the following assignments
        ' fill.
        Clone = New PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryViscosity
        Clone.Datatype = Me.Datatype
        ' Decimal assignment copies the whole 128-bit value, so precision such as 0.0185 is kept
        ' exactly.
        Clone.DefaultValue = Me.DefaultValue
        Clone.DisplayName = Me.DisplayName
        Clone.MaxValue = Me.MaxValue
        Clone.MinValue = Me.MinValue
        Clone.NoofDecimals = Me.NoofDecimals
        Clone.NoOfIntegers = Me.NoOfIntegers
        Clone.ParamID = Me.ParamID
        Clone.Select = Me.Select
        Clone.SetValue = Me.SetValue
        Clone.UnitID = Me.UnitID
        ' The text content is copied last. No property setter has side effects, so order is free.
        Clone.Value = Me.Value
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryMolecularWeight
    
    ''' <summary>
    ''' Parameter identifier for the molecular weight entry, from the ParamID attribute.
    ''' </summary>
    Private ParamIDField As String
    
    ''' <summary>
    ''' Unit identifier text, carried through serialization and Clone unchanged.
    ''' </summary>
    Private UnitIDField As String
    
    ''' <summary>
    ''' Per-parameter label for molecular weight.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' Decimal default, so a value such as "28.96" loads exactly. A value beyond Decimal's range
    ''' fails to deserialize.
    ''' </summary>
    Private DefaultValueField As Decimal
    
    ''' <summary>
    ''' Text, so its numeric meaning is left to callers. A missing attribute stays Nothing.
    ''' </summary>
    Private SetValueField As String
    
    ''' <summary>
    ''' Free text with no meaning assigned in these classes.
    ''' </summary>
    Private SelectField As String
    
    ''' <summary>
    ''' Datatype text, stored and copied only.
    ''' </summary>
    Private DatatypeField As String
    
    ''' <summary>
    ''' Text digit count. It matches the viscosity class, not the Byte used for temperature and
    ''' humidity.
    ''' </summary>
    Private NoOfIntegersField As String
    
    ''' <summary>
    ''' Byte decimal count. A non-integer attribute value such as "1.5" makes the load fail.
    ''' </summary>
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Upper bound as text. It must be parsed before comparing it with DefaultValue.
    ''' </summary>
    Private MaxValueField As String
    
    ''' <summary>
    ''' Lower bound as text. No check orders it against MaxValue.
    ''' </summary>
    Private MinValueField As String
    
    ''' <summary>
    ''' Element text content, via the XmlText mark on Value.
    ''' </summary>
    Private ValueField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.UnitIDField
        End Get
        Set
            Me.UnitIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Marked as attribute, so the Decimal is written in invariant form. For example, 28.96D
    ''' becomes "28.96" whatever the machine culture.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.DefaultValueField
        End Get
        Set
            Me.DefaultValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' String setter, so invalid numbers are stored without complaint.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As String
        Get
            Return Me.SetValueField
        End Get
        Set
            Me.SetValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The keyword Select is bracketed only at declaration. The attribute name in XML stays Select.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.SelectField
        End Get
        Set
            Me.SelectField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As String
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Receives the inner text of the InspiratoryMolecularWeight element.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new molecular weight object with all twelve properties copied. The container's
    ''' Clone relies on this method to deep-copy its child.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryMolecularWeight
        ' Assigning to the function name creates the returned object that the lines below
        ' populate.
        Clone = New PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryMolecularWeight
        Clone.Datatype = Me.Datatype
        Clone.DefaultValue = Me.DefaultValue
        Clone.DisplayName = Me.DisplayName
        Clone.MaxValue = Me.MaxValue
        Clone.MinValue = Me.MinValue
        Clone.NoofDecimals = Me.NoofDecimals
        Clone.NoOfIntegers = Me.NoOfIntegers
        Clone.ParamID = Me.ParamID
        ' Member access reaches the Select property without brackets.
        Clone.Select = Me.Select
        Clone.SetValue = Me.SetValue
        Clone.UnitID = Me.UnitID
        Clone.Value = Me.Value
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryRelativeHumidity
    
    ''' <summary>
    ''' Parameter identifier for relative humidity, from the ParamID attribute.
    ''' </summary>
    Private ParamIDField As String
    
    ''' <summary>
    ''' Unit identifier text for the humidity entry.
    ''' </summary>
    Private UnitIDField As String
    
    ''' <summary>
    ''' Per-parameter label for humidity.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' Byte default. For example, "100" fits but "256" overflows and stops deserialization.
    ''' </summary>
    Private DefaultValueField As Byte
    
    ''' <summary>
    ''' Byte set value. A missing attribute leaves it at 0, which is indistinguishable here from an
    ''' explicit 0.
    ''' </summary>
    Private SetValueField As Byte
    
    ''' <summary>
    ''' Free text, copied by Clone.
    ''' </summary>
    Private SelectField As String
    
    ''' <summary>
    ''' Datatype text, not enforced against the Byte fields.
    ''' </summary>
    Private DatatypeField As String
    
    ''' <summary>
    ''' Byte digit count, the same as in the inspiratory temperature class.
    ''' </summary>
    Private NoOfIntegersField As Byte
    
    ''' <summary>
    ''' Byte decimal count. Values above 255 cannot load.
    ''' </summary>
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Upper bound as Byte, limited to 0 to 255.
    ''' </summary>
    Private MaxValueField As Byte
    
    ''' <summary>
    ''' Lower bound as Byte, so negative limits cannot be expressed.
    ''' </summary>
    Private MinValueField As Byte
    
    ''' <summary>
    ''' Element text content, mapped by the XmlText mark on Value.
    ''' </summary>
    Private ValueField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.UnitIDField
        End Get
        Set
            Me.UnitIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written on every serialization because a Byte cannot be Nothing. A value of 0 appears as
    ''' DefaultValue="0".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.DefaultValueField
        End Get
        Set
            Me.DefaultValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Byte
        Get
            Return Me.SetValueField
        End Get
        Set
            Me.SetValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.SelectField
        End Get
        Set
            Me.SelectField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Whole numbers only. The setter accepts any Byte without comparing it to MinValue.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As Byte
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As Byte
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Inner text of the InspiratoryRelativeHumidity element lands here as a string.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies every property to a new humidity object. All members are Byte or String, so the copy
    ''' shares nothing mutable.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryRelativeHumidity
        ' The function name acts as the local holding the new instance.
        Clone = New PreferenceAdvanceGasSettingsInspiratoryGasSettingsInspiratoryRelativeHumidity
        Clone.Datatype = Me.Datatype
        Clone.DefaultValue = Me.DefaultValue
        Clone.DisplayName = Me.DisplayName
        Clone.MaxValue = Me.MaxValue
        Clone.MinValue = Me.MinValue
        Clone.NoofDecimals = Me.NoofDecimals
        Clone.NoOfIntegers = Me.NoOfIntegers
        Clone.ParamID = Me.ParamID
        ' Select is reached by member access, where the keyword needs no escaping.
        Clone.Select = Me.Select
        Clone.SetValue = Me.SetValue
        Clone.UnitID = Me.UnitID
        Clone.Value = Me.Value
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsExpiratoryGasSettings
    
    ''' <summary>
    ''' Backing store for ExpiratoryTemperature. It is Nothing until set or loaded, and Clone
    ''' requires it.
    ''' </summary>
    Private ExpiratoryTemperatureField As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryTemperature
    
    ''' <summary>
    ''' Backing store for ExpiratoryViscosity. Its type is distinct from the inspiratory one, so
    ''' objects cannot be moved between containers without conversion.
    ''' </summary>
    Private ExpiratoryViscosityField As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryViscosity
    
    ''' <summary>
    ''' Backing store for ExpiratoryMolecularWeight, filled from the child element of that name.
    ''' </summary>
    Private ExpiratoryMolecularWeightField As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryMolecularWeight
    
    ''' <summary>
    ''' Backing store for ExpiratoryRelativeHumidity. The type's name appears in the container's
    ''' Clone, so its Clone must exist.
    ''' </summary>
    Private ExpiratoryRelativeHumidityField As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryRelativeHumidity
    
    ''' <summary>
    ''' Label for the expiratory group, serialized as an attribute.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' No Xml mark, so this becomes a child element named ExpiratoryTemperature. If that element is
    ''' absent, the property stays Nothing.
    ''' </summary>
    Public Property ExpiratoryTemperature() As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryTemperature
        Get
            Return Me.ExpiratoryTemperatureField
        End Get
        Set
            Me.ExpiratoryTemperatureField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Child element ExpiratoryViscosity. The setter stores the given reference without copying.
    ''' </summary>
    Public Property ExpiratoryViscosity() As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryViscosity
        Get
            Return Me.ExpiratoryViscosityField
        End Get
        Set
            Me.ExpiratoryViscosityField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Child element ExpiratoryMolecularWeight, with Decimal default and text bounds.
    ''' </summary>
    Public Property ExpiratoryMolecularWeight() As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryMolecularWeight
        Get
            Return Me.ExpiratoryMolecularWeightField
        End Get
        Set
            Me.ExpiratoryMolecularWeightField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Child element ExpiratoryRelativeHumidity. Its type is one of the four the container's Clone
    ''' calls into.
    ''' </summary>
    Public Property ExpiratoryRelativeHumidity() As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryRelativeHumidity
        Get
            Return Me.ExpiratoryRelativeHumidityField
        End Get
        Set
            Me.ExpiratoryRelativeHumidityField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Attribute on the expiratory container element. It is omitted from output when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    ''' <summary>
    ''' Deep copy of the expiratory group: a new container whose four parameter objects come from
    ''' their own Clone methods.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsExpiratoryGasSettings
        ' Assigning to the function name fixes the returned object. The following lines set its
        ' properties, not call Clone again.
        Clone = New PreferenceAdvanceGasSettingsExpiratoryGasSettings
        Clone.DisplayName = Me.DisplayName
        ' Calls the child's Clone, so all four expiratory parameters must be non-Nothing, or a
        ' NullReferenceException prevents any result.
        Clone.ExpiratoryMolecularWeight = Me.ExpiratoryMolecularWeight.Clone
        Clone.ExpiratoryRelativeHumidity = Me.ExpiratoryRelativeHumidity.Clone
        Clone.ExpiratoryTemperature = Me.ExpiratoryTemperature.Clone
        ' The last child copied. Every parameter property is now a new object, so edits on the
        ' clone do not affect this container.
        Clone.ExpiratoryViscosity = Me.ExpiratoryViscosity.Clone
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryTemperature
    
    ''' <summary>
    ''' Parameter identifier for expiratory temperature, from the ParamID attribute.
    ''' </summary>
    Private ParamIDField As String
    
    ''' <summary>
    ''' Unit identifier text for the expiratory temperature.
    ''' </summary>
    Private UnitIDField As String
    
    ''' <summary>
    ''' Per-parameter label for expiratory temperature.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' Byte default. For example, "37" loads but "37.5" fails the whole deserialization.
    ''' </summary>
    Private DefaultValueField As Byte
    
    ''' <summary>
    ''' Byte set value in the range 0 to 255. A missing attribute reads as 0.
    ''' </summary>
    Private SetValueField As Byte
    
    ''' <summary>
    ''' Free text, copied unchanged.
    ''' </summary>
    Private SelectField As String
    
    ''' <summary>
    ''' Datatype text, not checked against the field types.
    ''' </summary>
    Private DatatypeField As String
    
    ''' <summary>
    ''' String here, while the inspiratory temperature class uses Byte. With Option Strict Off,
    ''' assigning one to the other compiles, but text such as "two" raises InvalidCastException at
    ''' run time.
    ''' </summary>
    Private NoOfIntegersField As String
    
    ''' <summary>
    ''' Byte decimal count, loaded as a whole number.
    ''' </summary>
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Upper bound as Byte, capped at 255.
    ''' </summary>
    Private MaxValueField As Byte
    
    ''' <summary>
    ''' Lower bound as Byte, so it cannot go below 0.
    ''' </summary>
    Private MinValueField As Byte
    
    ''' <summary>
    ''' Element text content, via the XmlText mark on Value.
    ''' </summary>
    Private ValueField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.UnitIDField
        End Get
        Set
            Me.UnitIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Always serialized, because a Byte has no Nothing state. 0 is written as DefaultValue="0".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.DefaultValueField
        End Get
        Set
            Me.DefaultValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Byte
        Get
            Return Me.SetValueField
        End Get
        Set
            Me.SetValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.SelectField
        End Get
        Set
            Me.SelectField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A missing NoOfIntegers attribute leaves this Nothing, and Clone copies that Nothing along.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As String
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As Byte
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As Byte
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Inner text of the ExpiratoryTemperature element is stored here as a string.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies all twelve properties into a new expiratory temperature object. Only value types and
    ''' immutable strings are involved, so the copy is fully separate.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryTemperature
        ' The function name holds the new instance being filled.
        Clone = New PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryTemperature
        Clone.Datatype = Me.Datatype
        Clone.DefaultValue = Me.DefaultValue
        Clone.DisplayName = Me.DisplayName
        Clone.MaxValue = Me.MaxValue
        Clone.MinValue = Me.MinValue
        Clone.NoofDecimals = Me.NoofDecimals
        Clone.NoOfIntegers = Me.NoOfIntegers
        Clone.ParamID = Me.ParamID
        ' Select needs brackets only at its declaration. Member access here works without them.
        Clone.Select = Me.Select
        Clone.SetValue = Me.SetValue
        Clone.UnitID = Me.UnitID
        Clone.Value = Me.Value
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryViscosity
    
    ''' <summary>
    ''' Parameter identifier for expiratory viscosity, from the ParamID attribute.
    ''' </summary>
    Private ParamIDField As String
    
    ''' <summary>
    ''' Unit identifier text for expiratory viscosity.
    ''' </summary>
    Private UnitIDField As String
    
    ''' <summary>
    ''' Per-parameter label for expiratory viscosity.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' Decimal default. "0.0190" loads exactly, and a comma decimal separator fails because parsing
    ''' is culture-invariant.
    ''' </summary>
    Private DefaultValueField As Decimal
    
    ''' <summary>
    ''' Text set value, not validated on load or on set.
    ''' </summary>
    Private SetValueField As String
    
    ''' <summary>
    ''' Free text, copied as is.
    ''' </summary>
    Private SelectField As String
    
    ''' <summary>
    ''' Datatype text, stored only.
    ''' </summary>
    Private DatatypeField As String
    
    ''' <summary>
    ''' Text digit count, the same as in the inspiratory viscosity class.
    ''' </summary>
    Private NoOfIntegersField As String
    
    ''' <summary>
    ''' Byte decimal count. Only whole numbers 0 to 255 load.
    ''' </summary>
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Text upper bound. It must be parsed before any numeric comparison.
    ''' </summary>
    Private MaxValueField As String
    
    ''' <summary>
    ''' Text lower bound. An empty attribute is kept as an empty string.
    ''' </summary>
    Private MinValueField As String
    
    ''' <summary>
    ''' Element text, mapped through the XmlText mark on Value.
    ''' </summary>
    Private ValueField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.UnitIDField
        End Get
        Set
            Me.UnitIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Decimal is written in invariant form, so the XML is the same on any machine culture.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.DefaultValueField
        End Get
        Set
            Me.DefaultValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As String
        Get
            Return Me.SetValueField
        End Get
        Set
            Me.SetValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.SelectField
        End Get
        Set
            Me.SelectField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As String
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Inner text of the ExpiratoryViscosity element, or Nothing for an empty element.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Field-by-field copy of an expiratory viscosity object, used by the expiratory container's
    ''' Clone.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryViscosity
        ' The function name serves as the local for the new object being returned.
        Clone = New PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryViscosity
        Clone.Datatype = Me.Datatype
        Clone.DefaultValue = Me.DefaultValue
        Clone.DisplayName = Me.DisplayName
        Clone.MaxValue = Me.MaxValue
        Clone.MinValue = Me.MinValue
        Clone.NoofDecimals = Me.NoofDecimals
        Clone.NoOfIntegers = Me.NoOfIntegers
        Clone.ParamID = Me.ParamID
        ' Member access reaches Select without keyword brackets.
        Clone.Select = Me.Select
        Clone.SetValue = Me.SetValue
        Clone.UnitID = Me.UnitID
        Clone.Value = Me.Value
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryMolecularWeight
    
    ''' <summary>
    ''' Parameter identifier for expiratory molecular weight, from the ParamID attribute.
    ''' </summary>
    Private ParamIDField As String
    
    ''' <summary>
    ''' Unit identifier text for expiratory molecular weight.
    ''' </summary>
    Private UnitIDField As String
    
    ''' <summary>
    ''' Per-parameter label for expiratory molecular weight.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' Decimal default, kept exactly. A value outside Decimal's range makes deserialization fail.
    ''' </summary>
    Private DefaultValueField As Decimal
    
    ''' <summary>
    ''' Text set value. Callers parse it if they need a number.
    ''' </summary>
    Private SetValueField As String
    
    ''' <summary>
    ''' Free text, copied by Clone.
    ''' </summary>
    Private SelectField As String
    
    ''' <summary>
    ''' Datatype text, not enforced.
    ''' </summary>
    Private DatatypeField As String
    
    ''' <summary>
    ''' Text digit count. A missing attribute gives Nothing.
    ''' </summary>
    Private NoOfIntegersField As String
    
    ''' <summary>
    ''' Byte decimal count. A missing attribute gives 0.
    ''' </summary>
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Text upper bound. Compared as strings, "100" would sort before "29", so it must be parsed
    ''' before a range test.
    ''' </summary>
    Private MaxValueField As String
    
    ''' <summary>
    ''' Text lower bound with no ordering check against MaxValue.
    ''' </summary>
    Private MinValueField As String
    
    ''' <summary>
    ''' Element text, via the XmlText mark on Value.
    ''' </summary>
    Private ValueField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.UnitIDField
        End Get
        Set
            Me.UnitIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as an attribute in invariant form. For example, 28.96D becomes "28.96".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.DefaultValueField
        End Get
        Set
            Me.DefaultValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As String
        Get
            Return Me.SetValueField
        End Get
        Set
            Me.SetValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.SelectField
        End Get
        Set
            Me.SelectField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As String
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Inner text of the ExpiratoryMolecularWeight element ends up here.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new expiratory molecular weight object with all twelve properties copied. Decimal,
    ''' Byte and String values leave nothing shared that can change.
    ''' </summary>
    Public Function Clone() As PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryMolecularWeight
        ' Assigning to the function name creates the result, which the following lines fill.
        Clone = New PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryMolecularWeight
        Clone.Datatype = Me.Datatype
        Clone.DefaultValue = Me.DefaultValue
        Clone.DisplayName = Me.DisplayName
        Clone.MaxValue = Me.MaxValue
        Clone.MinValue = Me.MinValue
        Clone.NoofDecimals = Me.NoofDecimals
        Clone.NoOfIntegers = Me.NoOfIntegers
        Clone.ParamID = Me.ParamID
        ' Select is accessed without brackets after the dot.
        Clone.Select = Me.Select
        Clone.SetValue = Me.SetValue
        Clone.UnitID = Me.UnitID
        ' The final copy. No setter has side effects, so the order of these assignments does not
        ' matter.
        Clone.Value = Me.Value
    End Function
End Class
