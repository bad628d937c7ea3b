' Defines XML-serializable preference classes for the gas calculator's temperature and humidity
' settings, built in three levels. A Humidity container holds Inspiratory and Expiratory parameter
' descriptors. Each descriptor carries metadata attributes plus a Value object, and each Value
' object holds thirteen Double readings named BG1 to BG13. XmlSerializer writes the BG readings
' and the descriptor metadata as XML attributes, and each Value object as a child element. Each
' Value class also has a string-keyed default indexer and a matching write-only property that find
' a BG property by name through reflection. Each class has a Clone that builds a new instance and
' clones nested objects down the chain, and Option Strict Off lets the reflection getter assign an
' Object straight to a Double.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization


''' <summary>
''' Holds the thirteen Double readings for the inspiratory temperature setting. AnonymousType marks
''' it as an inline schema type, so XmlSerializer gives it no named type of its own. Serializable
''' lets binary formatters copy its private fields.
''' </summary>
<System.SerializableAttribute(), 
 System.ComponentModel.DesignerCategoryAttribute("code"), 
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), 
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
    Public Class PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratoryValue


#Region "class property"
    ''' <summary>
    ''' Every backing field starts at the Double default of 0.0. A BG attribute missing from the XML
    ''' is never assigned during deserialization, so that reading stays zero.
    ''' </summary>
    Private BG1Field As Double

    Private BG2Field As Double

    Private BG3Field As Double

    Private BG4Field As Double

    Private BG5Field As Double

    Private BG6Field As Double

    Private BG7Field As Double

    Private BG8Field As Double

    Private BG9Field As Double

    Private BG10Field As Double

    Private BG11Field As Double

    Private BG12Field As Double

    Private BG13Field As Double
#End Region

#Region "class property value"

    ''' <summary>
    ''' Each BG property is written as an XML attribute with the same name on the Value element that
    ''' holds it. Get and Set pass the Double through with no range check or rounding.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' The default indexer lets callers write obj("BG4") to read BG4 without naming the property in
    ''' code. The lookup runs through reflection on every call.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' GetType of this exact class is used rather than Me.GetType, so only the properties
            ' this class declares or inherits are searched. The array is rebuilt on each access,
            ' and it includes this indexer and SetPropertyValue as well as BG1 to BG13.
            Dim Properties() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratoryValue).GetProperties()
            For Each prop As System.Reflection.PropertyInfo In Properties
                ' The name must equal the property name exactly. If nothing matches, as with
                ' "BG14", the loop ends without a Return and the getter yields the Double default
                ' 0, the same as a stored zero.
                If PropName = prop.Name.ToString() Then
                    ' GetValue returns a boxed Object. Option Strict Off allows the implicit
                    ' narrowing to Double, so a stored BG2 of 36.5 comes back as 36.5.
                    Dim value As Double = prop.GetValue(Me, Nothing)
                    ' Returns at the first match. Property names are unique within the type, so no
                    ' later entry could match anyway.
                    Return value
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Write-only counterpart of the indexer, used as obj.SetPropertyValue("BG5") = 40.0. It finds
    ''' the property by the same exact-name scan and then assigns through reflection instead of
    ''' reading.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim Properties() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratoryValue).GetProperties()
            ' The loop does not exit on a match; it keeps scanning the rest of the array. A name
            ' with no matching property leaves every field unchanged and raises nothing.
            For Each prop As System.Reflection.PropertyInfo In Properties
                If PropName = prop.Name.ToString() Then
                    ' The Double is boxed and handed to the matched property's setter. Nothing as
                    ' the index argument fits BG1 to BG13, which take no parameters.
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Makes an independent copy. All thirteen readings are Doubles, a value type, so after
    ''' copying, changing a reading on either object never shows on the other.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratoryValue
        Dim objClone As New PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratoryValue
        ' Copies go through the public setters rather than the backing fields, so any logic later
        ' added to a BG setter also runs during cloning.
        objClone.BG1 = BG1
        objClone.BG2 = BG2
        objClone.BG3 = BG3
        objClone.BG4 = BG4
        objClone.BG5 = BG5
        objClone.BG6 = BG6
        objClone.BG7 = BG7
        objClone.BG8 = BG8
        objClone.BG9 = BG9
        objClone.BG10 = BG10
        objClone.BG11 = BG11
        objClone.BG12 = BG12
        ' BG13 is the last reading. A new BG property must also be added here, or clones will
        ' silently leave it at 0.
        objClone.BG13 = BG13
        Return objClone
    End Function

#End Region


End Class

''' <summary>
''' Describes the expiratory temperature parameter. Its metadata (identifier, data type, digit
''' counts and limits) is written as XML attributes. The readings are kept in a Value child element
''' of type PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue.
''' </summary>
<System.SerializableAttribute(), 
 System.ComponentModel.DesignerCategoryAttribute("code"), 
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), 
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
    Public Class PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratory


#Region "class property"
    ''' <summary>
    ''' Stays Nothing until it is assigned or filled from a Value element during deserialization.
    ''' Clone dereferences it, so it must be set first.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue

    ''' <summary>
    ''' Identifier attribute, kept exactly as read from XML. No format or uniqueness check is made
    ''' here.
    ''' </summary>
    Private ParamIDField As String

    ''' <summary>
    ''' Free-form text. Nothing in this class checks that the readings match the type it names.
    ''' </summary>
    Private DatatypeField As String

    ''' <summary>
    ''' Byte limits the count to 0 through 255. An attribute that is not an integer in that range
    ''' makes XmlSerializer fail while reading the file.
    ''' </summary>
    Private NoOfIntegersField As Byte

    ''' <summary>
    ''' The lowercase f in NoofDecimals becomes the XML attribute name. Renaming the property
    ''' changes what is written and stops existing files from filling it.
    ''' </summary>
    Private NoofDecimalsField As Byte

    ''' <summary>
    ''' Both limits are stored as strings. This class does no parsing and makes no comparison
    ''' against the Value readings.
    ''' </summary>
    Private MaxValueField As String

    Private MinValueField As String
#End Region

#Region "class property value"

    ''' <summary>
    ''' Has no XmlAttribute, so XmlSerializer treats it as a child element named Value. If that
    ''' element is missing, the property stays Nothing.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue)
            Me.ValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Deep copy. The string and Byte attributes are assigned directly, which is safe to share
    ''' since strings cannot be modified. Value is cloned rather than shared, so editing the copy's
    ''' readings never reaches this instance.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratory
        Dim objClone As New PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratory
        objClone.Datatype = Datatype
        objClone.MaxValue = MaxValue
        objClone.MinValue = MinValue
        objClone.NoofDecimals = NoofDecimals
        objClone.NoOfIntegers = NoOfIntegers
        objClone.ParamID = ParamID
        ' Throws NullReferenceException when Value is Nothing. A descriptor read from XML without
        ' a Value element cannot be cloned until one is assigned.
        objClone.Value = Value.Clone
        Return objClone
    End Function
#End Region


End Class

''' <summary>
''' Holds the thirteen readings for the expiratory temperature descriptor's Value element. Its
''' layout and behaviour match the inspiratory temperature set, but it is a distinct type, so the
''' two cannot be assigned to each other.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue


#Region "class property"
    ''' <summary>
    ''' Defaults to 0.0. An absent BG1 attribute on the expiratory Value element leaves that zero in
    ''' place.
    ''' </summary>
    Private BG1Field As Double

    Private BG2Field As Double

    Private BG3Field As Double

    Private BG4Field As Double

    Private BG5Field As Double

    Private BG6Field As Double

    Private BG7Field As Double

    Private BG8Field As Double

    Private BG9Field As Double

    Private BG10Field As Double

    Private BG11Field As Double

    Private BG12Field As Double

    Private BG13Field As Double
#End Region

#Region "class property value"

    ''' <summary>
    ''' Written as attribute BG1 on the expiratory Value element and read back unchanged; the other
    ''' BG properties below follow the same pattern.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Name-keyed read of one reading, for example obj("BG7"). It returns 0 when the name matches
    ''' no property, because the getter then falls off its end without a Return.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Looks up properties on this expiratory type specifically. A name only exists in this
            ' lookup if it is declared on this class.
            Dim Properties() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue).GetProperties()
            For Each prop As System.Reflection.PropertyInfo In Properties
                If PropName = prop.Name.ToString() Then
                    ' The implicit Object-to-Double conversion depends on Option Strict Off at the
                    ' top of the file. Turning Strict on would make this line fail to compile.
                    Dim value As Double = prop.GetValue(Me, Nothing)
                    Return value
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Assigns one reading by name, for example obj.SetPropertyValue("BG11") = 12.5. A misspelt
    ''' name is ignored with no error, so callers cannot tell from this property whether a write
    ''' happened.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim Properties() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue).GetProperties()
            For Each prop As System.Reflection.PropertyInfo In Properties
                If PropName = prop.Name.ToString() Then
                    ' Passes the boxed Double to the matching BG setter. The null index list fits
                    ' these parameterless properties.
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Copies all thirteen readings into a fresh expiratory value set. Each Double is copied by
    ''' value, so the copy and the source are fully independent.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue
        Dim objClone As New PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratoryValue
        objClone.BG1 = BG1
        objClone.BG2 = BG2
        objClone.BG3 = BG3
        objClone.BG4 = BG4
        objClone.BG5 = BG5
        objClone.BG6 = BG6
        objClone.BG7 = BG7
        objClone.BG8 = BG8
        objClone.BG9 = BG9
        objClone.BG10 = BG10
        objClone.BG11 = BG11
        objClone.BG12 = BG12
        objClone.BG13 = BG13
        Return objClone
    End Function
#End Region

End Class

''' <summary>
''' Groups the humidity parameter. It has an Inspiratory and an Expiratory descriptor, each written
''' as a child element, plus ParamID and DisplayName written as attributes of the humidity element
''' itself.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorSettingsHumidity


#Region "class property"
    ''' <summary>
    ''' Each descriptor stays Nothing when its element is absent from the XML. Callers reading
    ''' Inspiratory or Expiratory must allow for that.
    ''' </summary>
    Private InspiratoryField As PreferenceGasCalculatorCalculatorSettingsHumidityInspiratory

    Private ExpiratoryField As PreferenceGasCalculatorCalculatorSettingsHumidityExpiratory

    Private ParamIDField As String

    ''' <summary>
    ''' Text attribute kept as read. Nothing in this class formats or checks it.
    ''' </summary>
    Private DisplayNameField As String
#End Region

#Region "class property value"

    ''' <summary>
    ''' No XmlAttribute, so it maps to a child element named Inspiratory holding the inspiratory
    ''' humidity descriptor.
    ''' </summary>
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorSettingsHumidityInspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorSettingsHumidityInspiratory)
            Me.InspiratoryField = value
        End Set
    End Property

    Public Property Expiratory() As PreferenceGasCalculatorCalculatorSettingsHumidityExpiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorSettingsHumidityExpiratory)
            Me.ExpiratoryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set(ByVal value As String)
            Me.DisplayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Clones both child descriptors, which in turn clone their Value objects. The result is a
    ''' three-level copy with no shared reading objects.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsHumidity
        Dim objClone As New PreferenceGasCalculatorCalculatorSettingsHumidity
        objClone.DisplayName = DisplayName
        ' Requires Expiratory, Inspiratory and both of their Value objects to be set. A Nothing
        ' anywhere along that chain throws NullReferenceException partway through building the
        ' copy.
        objClone.Expiratory = Expiratory.Clone
        objClone.Inspiratory = Inspiratory.Clone
        objClone.ParamID = ParamID
        Return objClone
    End Function
#End Region

End Class

''' <summary>
''' Describes the inspiratory humidity parameter with the same attribute set as the temperature
''' descriptors. Its readings live in a
''' PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue child element.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorSettingsHumidityInspiratory


#Region "class property"
    ''' <summary>
    ''' Nothing until assigned or deserialized from a Value element. It must be non-null before
    ''' Clone is called.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    ''' <summary>
    ''' Byte range 0 to 255. An out-of-range or non-integer attribute makes deserialization fail
    ''' rather than clamping the value.
    ''' </summary>
    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    ''' <summary>
    ''' Stored as text, with no numeric conversion or check against the readings in this class.
    ''' </summary>
    Private MaxValueField As String

    Private MinValueField As String
#End Region

#Region "class property value"

    ''' <summary>
    ''' Serialized as a child element named Value, because it carries no XmlAttribute.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue)
            Me.ValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the metadata attributes directly and clones the Value object, so the readings of the
    ''' copy and the source can be edited separately.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsHumidityInspiratory
        Dim objClone As New PreferenceGasCalculatorCalculatorSettingsHumidityInspiratory
        objClone.Datatype = Datatype
        objClone.MaxValue = MaxValue
        objClone.MinValue = MinValue
        objClone.NoofDecimals = NoofDecimals
        objClone.NoOfIntegers = NoOfIntegers
        objClone.ParamID = ParamID
        ' NullReferenceException here if Value was never set.
        objClone.Value = Value.Clone
        Return objClone
    End Function
#End Region

End Class

''' <summary>
''' Thirteen Double readings for the inspiratory humidity descriptor, with the same attribute
''' mapping, name lookup and cloning as the temperature value sets.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue


#Region "class property"
    ''' <summary>
    ''' Zero by default. A reading absent from the XML stays 0.0.
    ''' </summary>
    Private BG1Field As Double

    Private BG2Field As Double

    Private BG3Field As Double

    Private BG4Field As Double

    Private BG5Field As Double

    Private BG6Field As Double

    Private BG7Field As Double

    Private BG8Field As Double

    Private BG9Field As Double

    Private BG10Field As Double

    Private BG11Field As Double

    Private BG12Field As Double

    Private BG13Field As Double
#End Region

#Region "class property value"

    ''' <summary>
    ''' Written as attribute BG1 on the inspiratory humidity Value element; BG2 to BG13 follow the
    ''' same pattern.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Name-keyed read, for example obj("BG1"). An unmatched name gives 0 instead of an error.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Reflects over this humidity type only. The array also lists the two name-keyed
            ' properties alongside the thirteen readings.
            Dim Properties() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue).GetProperties()
            For Each prop As System.Reflection.PropertyInfo In Properties
                If PropName = prop.Name.ToString() Then
                    ' Relies on Option Strict Off for the implicit conversion of the Object result
                    ' to Double.
                    Dim value As Double = prop.GetValue(Me, Nothing)
                    Return value
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Name-keyed write. Scanning continues after a match, and an unknown name changes nothing.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim Properties() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue).GetProperties()
            For Each prop As System.Reflection.PropertyInfo In Properties
                If PropName = prop.Name.ToString() Then
                    ' Invokes the matched BG setter with the boxed value and no index arguments.
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Copies the thirteen readings by value into a new instance, so the copy stays unchanged when
    ''' this object is edited later.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue
        Dim objClone As New PreferenceGasCalculatorCalculatorSettingsHumidityInspiratoryValue
        objClone.BG1 = BG1
        objClone.BG2 = BG2
        objClone.BG3 = BG3
        objClone.BG4 = BG4
        objClone.BG5 = BG5
        objClone.BG6 = BG6
        objClone.BG7 = BG7
        objClone.BG8 = BG8
        objClone.BG9 = BG9
        objClone.BG10 = BG10
        objClone.BG11 = BG11
        objClone.BG12 = BG12
        objClone.BG13 = BG13
        Return objClone
    End Function
#End Region

End Class

''' <summary>
''' Describes the expiratory humidity parameter. The metadata is written as attributes and the
''' readings sit in a PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue child
''' element.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorSettingsHumidityExpiratory


#Region "class property"
    ''' <summary>
    ''' Nothing until assigned or read from XML. Clone needs it present.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    ''' <summary>
    ''' Like NoOfIntegers, limited to 0 through 255 by the Byte type.
    ''' </summary>
    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String
#End Region

#Region "class property value"

    ''' <summary>
    ''' Maps to a child element named Value, since no XmlAttribute is applied.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue)
            Me.ValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the attributes and clones Value, giving a copy independent of this instance.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsHumidityExpiratory
        Dim objClone As New PreferenceGasCalculatorCalculatorSettingsHumidityExpiratory
        objClone.Datatype = Datatype
        objClone.MaxValue = MaxValue
        objClone.MinValue = MinValue
        objClone.NoofDecimals = NoofDecimals
        objClone.NoOfIntegers = NoOfIntegers
        objClone.ParamID = ParamID
        ' Throws if Value is Nothing, as in the other descriptor Clone methods.
        objClone.Value = Value.Clone
        Return objClone
    End Function
#End Region

End Class

''' <summary>
''' Thirteen Double readings for the expiratory humidity descriptor, with attribute mapping,
''' reflection lookup and Clone matching the other three value sets.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue


#Region "class property"
    ''' <summary>
    ''' Starts at 0.0. Attributes missing from the XML leave the zero in place.
    ''' </summary>
    Private BG1Field As Double

    Private BG2Field As Double

    Private BG3Field As Double

    Private BG4Field As Double

    Private BG5Field As Double

    Private BG6Field As Double

    Private BG7Field As Double

    Private BG8Field As Double

    Private BG9Field As Double

    Private BG10Field As Double

    Private BG11Field As Double

    Private BG12Field As Double

    Private BG13Field As Double
#End Region

#Region "class property value"

    ''' <summary>
    ''' Written as attribute BG1 on the expiratory humidity Value element; BG2 to BG13 follow the
    ''' same pattern.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Reads a reading by name, for example obj("BG12"). It returns 0 for a name that matches no
    ''' property.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim Properties() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue).GetProperties()
            For Each prop As System.Reflection.PropertyInfo In Properties
                If PropName = prop.Name.ToString() Then
                    ' The Object from GetValue converts implicitly to Double only because Option
                    ' Strict is Off.
                    Dim value As Double = prop.GetValue(Me, Nothing)
                    Return value
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Writes a reading by name. Names are compared exactly, and an unmatched name leaves all
    ''' fields unchanged.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim Properties() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue).GetProperties()
            For Each prop As System.Reflection.PropertyInfo In Properties
                If PropName = prop.Name.ToString() Then
                    ' Calls the matched BG setter with the boxed Double and no index arguments.
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Copies all thirteen readings by value into a fresh instance.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue
        Dim objClone As New PreferenceGasCalculatorCalculatorSettingsHumidityExpiratoryValue
        objClone.BG1 = BG1
        ' Assignment order differs from the other Clone methods, with BG10 to BG13 before BG2.
        ' Each setter writes only its own field, so the order does not affect the result.
        objClone.BG10 = BG10
        objClone.BG11 = BG11
        objClone.BG12 = BG12
        objClone.BG13 = BG13
        objClone.BG2 = BG2
        objClone.BG3 = BG3
        objClone.BG4 = BG4
        objClone.BG5 = BG5
        objClone.BG6 = BG6
        objClone.BG7 = BG7
        objClone.BG8 = BG8
        objClone.BG9 = BG9
        Return objClone
    End Function
#End Region

End Class
