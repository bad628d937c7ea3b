' Holds preference data for a gas calculator, and for one expiratory relative humidity setting, as
' plain classes that XmlSerializer maps to and from XML. Scalar properties become XML attributes,
' object-typed properties become child elements, and one string becomes element text. Each class
' has a Clone method that builds a new instance and copies every property. Nested objects are
' copied by calling their own Clone, so a copy taken from GasCalculator reaches down through
' Calculator, the per-gas objects, the N2 breathing-phase objects and their Value objects. Two
' classes hold thirteen numbered BG slots and also let callers read or write a slot by its name
' through reflection.
#Region " Namespaces "

Imports System.Xml
Imports System.Xml.Serialization

#End Region

''' <summary>
''' Holds one expiratory relative humidity parameter as a single XML element, with all metadata in
''' attributes and the current value as the element's text. AnonymousType:=True tells XmlSerializer
''' that this class maps to an unnamed schema type, so the class name is not written as an XML type
''' name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryRelativeHumidity

    ''' <summary>
    ''' Key that callers can use to find this parameter; it is stored as text and not checked here.
    ''' </summary>
    Private ParamIDField As String

    Private UnitIDField As String

    Private DisplayNameField As String

    ''' <summary>
    ''' DefaultValue, SetValue, MaxValue and MinValue are Byte, so they can only hold whole numbers
    ''' from 0 to 255. An XML attribute such as "300" or "12.5" cannot be parsed into them, and
    ''' XmlSerializer then fails the deserialization.
    ''' </summary>
    Private DefaultValueField As Byte

    Private SetValueField As Byte

    Private SelectField As String

    Private DatatypeField As String

    ''' <summary>
    ''' NoOfIntegers and NoofDecimals are kept as separate Byte counts, describing the digits before
    ''' and after the decimal point. Nothing in this class formats or validates a value against
    ''' them.
    ''' </summary>
    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    ''' <summary>
    ''' This class does not enforce MinValue &lt;= SetValue &lt;= MaxValue or any other order
    ''' between these bounds. Any such check has to happen wherever the values are edited.
    ''' </summary>
    Private MaxValueField As Byte

    Private MinValueField As Byte

    ''' <summary>
    ''' Backing store for Value, which is written as element text rather than as an attribute. It is
    ''' a String, while the numeric settings above are Byte.
    ''' </summary>
    Private ValueField As String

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
    Public Property UnitID() As String
        Get
            Return Me.UnitIDField
        End Get
        Set(ByVal value As String)
            Me.UnitIDField = value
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

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultValue() As Byte
        Get
            Return Me.DefaultValueField
        End Get
        Set(ByVal value As Byte)
            Me.DefaultValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Byte
        Get
            Return Me.SetValueField
        End Get
        Set(ByVal value As Byte)
            Me.SetValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Square brackets are needed because Select is a Visual Basic keyword. The XML attribute name
    ''' stays "Select".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.SelectField
        End Get
        Set(ByVal value As String)
            Me.SelectField = value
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
    Public Property MaxValue() As Byte
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As Byte)
            Me.MaxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As Byte
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As Byte)
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlTextAttribute maps this property to the text between the element's start and end tags. It
    ''' is the only member of this class not stored as an attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Value() As String
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As String)
            Me.ValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new instance with every property copied. All members are strings or Bytes, so no
    ''' nested Clone is needed: Bytes are copied by value, and sharing a string reference is
    ''' harmless because .NET strings are immutable. Changing the copy therefore never changes the
    ''' original.
    ''' </summary>
    Public Function Clone() As PlugInDTO.PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryRelativeHumidity

        Dim PAGSEGSERH As New PreferenceAdvanceGasSettingsExpiratoryGasSettingsExpiratoryRelativeHumidity

        ' The assignments are in alphabetical order, not declaration order. Each setter only
        ' stores its value, so the order has no effect. A property added to the class must also
        ' get a line here, or the copy will leave it at its default (Nothing or 0).
        PAGSEGSERH.Datatype = Me.Datatype
        PAGSEGSERH.DefaultValue = Me.DefaultValue
        PAGSEGSERH.DisplayName = Me.DisplayName
        PAGSEGSERH.MaxValue = Me.MaxValue
        PAGSEGSERH.MinValue = Me.MinValue
        PAGSEGSERH.NoofDecimals = Me.NoofDecimals
        PAGSEGSERH.NoOfIntegers = Me.NoOfIntegers
        PAGSEGSERH.ParamID = Me.ParamID
        ' Select can be used here without brackets because it follows a member-access dot.
        PAGSEGSERH.Select = Me.Select
        PAGSEGSERH.SetValue = Me.SetValue
        PAGSEGSERH.UnitID = Me.UnitID
        PAGSEGSERH.Value = Me.Value

        Return PAGSEGSERH

    End Function

End Class

''' <summary>
''' Root of the gas calculator preferences. It pairs the built-in calculator configuration with the
''' user-defined gases and serializes both as child elements under a DisplayName attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GasCalculator

    ''' <summary>
    ''' Has no Xml attribute, so XmlSerializer writes it as a child element named Calculator.
    ''' </summary>
    Private CalculatorField As PreferenceGasCalculatorCalculator

    ''' <summary>
    ''' Also serialized as a child element. Its type is used only through its Clone method in the
    ''' code shown.
    ''' </summary>
    Private CustomGasesField As PreferenceGasCalculatorCustomGases

    Private DisplayNameField As String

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
    ''' Calculator and CustomGases hand out the live child objects, not copies. Changes made through
    ''' them change this instance, so callers should use Clone when they need an independent
    ''' snapshot.
    ''' </summary>
    Public Property Calculator() As PreferenceGasCalculatorCalculator
        Get
            Return Me.CalculatorField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculator)
            Me.CalculatorField = value
        End Set
    End Property

    Public Property CustomGases() As PreferenceGasCalculatorCustomGases
        Get
            Return Me.CustomGasesField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGases)
            Me.CustomGasesField = value
        End Set
    End Property

    ''' <summary>
    ''' Deep copy, built by delegating to each child's own Clone. Calculator and CustomGases must
    ''' both be non-null, because Clone is called on each without a check; a GasCalculator
    ''' deserialized from XML that lacks either element would fail here with a
    ''' NullReferenceException.
    ''' </summary>
    Public Function Clone() As GasCalculator

        Dim GC As New GasCalculator

        ' Calling Clone on the child gives the copy its own object graph. Plain assignment would
        ' leave both GasCalculators sharing, and mutating, one Calculator.
        GC.Calculator = Me.Calculator.Clone
        GC.CustomGases = Me.CustomGases.Clone
        GC.DisplayName = Me.DisplayName

        Return GC

    End Function

End Class

''' <summary>
''' Groups the per-gas settings: water vapour (WV), N2, O2, CO2, He and N2O, plus ten numbered
''' custom gas slots, calculator Settings and a BlendGas entry. Each of these is serialized as a
''' child element named after its property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculator

    ''' <summary>
    ''' Each gas gets its own class, even where the shapes match. WV has only molecular weight and
    ''' viscosity numbers, while N2 adds balance-gas flags and breathing-phase settings.
    ''' </summary>
    Private WVField As PreferenceGasCalculatorCalculatorWV

    Private N2Field As PreferenceGasCalculatorCalculatorN2

    Private O2Field As PreferenceGasCalculatorCalculatorO2

    Private CO2Field As PreferenceGasCalculatorCalculatorCO2

    Private HeField As PreferenceGasCalculatorCalculatorHE

    Private N2OField As PreferenceGasCalculatorCalculatorN2O

    ''' <summary>
    ''' Custom1 through Custom10 are fixed slots with distinct types, not a collection. A caller
    ''' reaches a given slot through its named property.
    ''' </summary>
    Private Custom1Field As PreferenceGasCalculatorCalculatorCustom1

    Private Custom2Field As PreferenceGasCalculatorCalculatorCustom2

    Private Custom3Field As PreferenceGasCalculatorCalculatorCustom3

    Private Custom4Field As PreferenceGasCalculatorCalculatorCustom4

    Private Custom5Field As PreferenceGasCalculatorCalculatorCustom5

    Private Custom6Field As PreferenceGasCalculatorCalculatorCustom6

    Private Custom7Field As PreferenceGasCalculatorCalculatorCustom7

    Private Custom8Field As PreferenceGasCalculatorCalculatorCustom8

    Private Custom9Field As PreferenceGasCalculatorCalculatorCustom9

    Private Custom10Field As PreferenceGasCalculatorCalculatorCustom10

    ''' <summary>
    ''' Read directly through SettingsField in Clone, which is allowed because Clone runs inside the
    ''' same class.
    ''' </summary>
    Private SettingsField As PreferenceGasCalculatorCalculatorSettings

    Private BlendGasField As PreferenceGasCalculatorCalculatorBlendGas

    Private DisplayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set(ByVal value As String)
            Me.DisplayNameField = value
        End Set
    End Property

    Public Property WV() As PreferenceGasCalculatorCalculatorWV
        Get
            Return Me.WVField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorWV)
            Me.WVField = value
        End Set
    End Property

    Public Property N2() As PreferenceGasCalculatorCalculatorN2
        Get
            Return Me.N2Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorN2)
            Me.N2Field = value
        End Set
    End Property

    Public Property O2() As PreferenceGasCalculatorCalculatorO2
        Get
            Return Me.O2Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorO2)
            Me.O2Field = value
        End Set
    End Property

    Public Property CO2() As PreferenceGasCalculatorCalculatorCO2
        Get
            Return Me.CO2Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCO2)
            Me.CO2Field = value
        End Set
    End Property

    Public Property He() As PreferenceGasCalculatorCalculatorHE
        Get
            Return Me.HeField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorHE)
            Me.HeField = value
        End Set
    End Property

    Public Property N2O() As PreferenceGasCalculatorCalculatorN2O
        Get
            Return Me.N2OField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorN2O)
            Me.N2OField = value
        End Set
    End Property

    Public Property Custom1() As PreferenceGasCalculatorCalculatorCustom1
        Get
            Return Me.Custom1Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom1)
            Me.Custom1Field = value
        End Set
    End Property

    Public Property Custom2() As PreferenceGasCalculatorCalculatorCustom2
        Get
            Return Me.Custom2Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom2)
            Me.Custom2Field = value
        End Set
    End Property

    Public Property Custom3() As PreferenceGasCalculatorCalculatorCustom3
        Get
            Return Me.Custom3Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom3)
            Me.Custom3Field = value
        End Set
    End Property

    Public Property Custom4() As PreferenceGasCalculatorCalculatorCustom4
        Get
            Return Me.Custom4Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom4)
            Me.Custom4Field = value
        End Set
    End Property

    Public Property Custom5() As PreferenceGasCalculatorCalculatorCustom5
        Get
            Return Me.Custom5Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom5)
            Me.Custom5Field = value
        End Set
    End Property

    Public Property Custom6() As PreferenceGasCalculatorCalculatorCustom6
        Get
            Return Me.Custom6Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom6)
            Me.Custom6Field = value
        End Set
    End Property

    Public Property Custom7() As PreferenceGasCalculatorCalculatorCustom7
        Get
            Return Me.Custom7Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom7)
            Me.Custom7Field = value
        End Set
    End Property

    Public Property Custom8() As PreferenceGasCalculatorCalculatorCustom8
        Get
            Return Me.Custom8Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom8)
            Me.Custom8Field = value
        End Set
    End Property

    Public Property Custom9() As PreferenceGasCalculatorCalculatorCustom9
        Get
            Return Me.Custom9Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom9)
            Me.Custom9Field = value
        End Set
    End Property

    Public Property Custom10() As PreferenceGasCalculatorCalculatorCustom10
        Get
            Return Me.Custom10Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom10)
            Me.Custom10Field = value
        End Set
    End Property

    Public Property Settings() As PreferenceGasCalculatorCalculatorSettings
        Get
            Return Me.SettingsField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorSettings)
            Me.SettingsField = value
        End Set
    End Property

    Public Property BlendGas() As PreferenceGasCalculatorCalculatorBlendGas
        Get
            Return Me.BlendGasField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorBlendGas)
            Me.BlendGasField = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the copy by cloning all eighteen child objects and copying DisplayName. Every child
    ''' property must be non-null before this is called, since each is dereferenced without a check;
    ''' a single missing gas element in the source XML would make the whole Clone throw.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculator

        Dim GCC As New PreferenceGasCalculatorCalculator

        ' Children are assigned alphabetically rather than in declaration order. The order does
        ' not matter because every setter is a plain store.
        GCC.BlendGas = Me.BlendGas.Clone
        GCC.CO2 = Me.CO2.Clone
        GCC.Custom1 = Me.Custom1.Clone
        GCC.Custom10 = Me.Custom10.Clone
        GCC.Custom2 = Me.Custom2.Clone
        GCC.Custom3 = Me.Custom3.Clone
        GCC.Custom4 = Me.Custom4.Clone
        GCC.Custom5 = Me.Custom5.Clone
        GCC.Custom6 = Me.Custom6.Clone
        GCC.Custom7 = Me.Custom7.Clone
        GCC.Custom8 = Me.Custom8.Clone
        GCC.Custom9 = Me.Custom9.Clone
        GCC.DisplayName = Me.DisplayName
        GCC.He = Me.He.Clone
        GCC.N2 = Me.N2.Clone
        GCC.N2O = Me.N2O.Clone
        GCC.O2 = Me.O2.Clone
        ' Writes the backing field directly instead of going through the Settings property. The
        ' result is the same because that setter has no extra logic.
        GCC.SettingsField = Me.Settings.Clone
        GCC.WV = Me.WV.Clone

        Return GCC

    End Function

End Class

''' <summary>
''' Physical constants for water vapour, all stored as Double attributes: molecular weight plus a
''' viscosity coefficient and intercept. Nothing in this class computes with them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorWV

    ''' <summary>
    ''' None of the three constants is range-checked here. A missing attribute in the XML leaves it
    ''' at 0.0.
    ''' </summary>
    Private MolecularWeightField As Double

    Private ViscosityCoefficientField As Double

    Private ViscosityInterceptField As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MolecularWeight() As Double
        Get
            Return Me.MolecularWeightField
        End Get
        Set(ByVal value As Double)
            Me.MolecularWeightField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityCoefficient() As Double
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityCoefficientField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityIntercept() As Double
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityInterceptField = value
        End Set
    End Property

    ''' <summary>
    ''' All three members are Doubles, so copying them by value gives a fully independent instance.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorWV

        Dim PGCCWV As New PreferenceGasCalculatorCalculatorWV

        PGCCWV.MolecularWeight = Me.MolecularWeight
        PGCCWV.ViscosityCoefficient = Me.ViscosityCoefficient
        PGCCWV.ViscosityIntercept = Me.ViscosityIntercept

        Return PGCCWV

    End Function

End Class

''' <summary>
''' Nitrogen settings. They combine the same molecular weight and viscosity constants as water
''' vapour with three nested objects: which balance-gas slots are enabled, and the inspiratory and
''' expiratory per-slot values.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorN2

    ''' <summary>
    ''' BalanceGas, Inspiratory and Expiratory are serialized as child elements, while the remaining
    ''' members are attributes of the N2 element.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorN2BalanceGas

    Private InspiratoryField As PreferenceGasCalculatorCalculatorN2Inspiratory

    Private ExpiratoryField As PreferenceGasCalculatorCalculatorN2Expiratory

    Private ParamIDField As String

    Private DisplayNameField As String

    Private MolecularWeightField As Double

    Private ViscosityCoefficientField As Double

    Private ViscosityInterceptField As Double

    ''' <summary>
    ''' The attribute properties are declared in a different order from their fields. XmlSerializer
    ''' matches attributes by name, not position, so the difference does not affect the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MolecularWeight() As Double
        Get
            Return Me.MolecularWeightField
        End Get
        Set(ByVal value As Double)
            Me.MolecularWeightField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityCoefficient() As Double
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityCoefficientField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityIntercept() As Double
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityInterceptField = value
        End Set
    End Property

    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorN2BalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorN2BalanceGas)
            Me.BalanceGasField = value
        End Set
    End Property

    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorN2Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorN2Inspiratory)
            Me.InspiratoryField = value
        End Set
    End Property

    Public Property Expiratory() As PreferenceGasCalculatorCalculatorN2Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorN2Expiratory)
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
    ''' Deep copy. BalanceGas, Expiratory and Inspiratory must all be non-null because Clone is
    ''' called on each. For example, an N2 element with no Expiratory child produces an instance
    ''' whose Clone throws on that line.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorN2

        Dim PGCCN2 As New PreferenceGasCalculatorCalculatorN2

        ' The three nested objects are cloned rather than shared. The scalar constants and strings
        ' below can be copied directly.
        PGCCN2.BalanceGas = Me.BalanceGas.Clone
        PGCCN2.Expiratory = Me.Expiratory.Clone
        PGCCN2.Inspiratory = Me.Inspiratory.Clone
        PGCCN2.DisplayName = Me.DisplayName
        PGCCN2.MolecularWeight = Me.MolecularWeight
        PGCCN2.ParamID = Me.ParamID
        PGCCN2.ViscosityCoefficient = Me.ViscosityCoefficient
        PGCCN2.ViscosityIntercept = Me.ViscosityIntercept

        Return PGCCN2

    End Function

End Class

''' <summary>
''' Thirteen on/off flags, BG1 to BG13, one per balance-gas slot. They can be read or written either
''' through the typed properties or by name through the two reflection-based indexed properties.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorN2BalanceGas

    ''' <summary>
    ''' Each flag is False until set or loaded, and a BG attribute missing from the XML also leaves
    ''' its flag False.
    ''' </summary>
    Private BG1Field As Boolean

    Private BG2Field As Boolean

    Private BG3Field As Boolean

    Private BG4Field As Boolean

    Private BG5Field As Boolean

    Private BG6Field As Boolean

    Private BG7Field As Boolean

    Private BG8Field As Boolean

    Private BG9Field As Boolean

    Private BG10Field As Boolean

    Private BG11Field As Boolean

    Private BG12Field As Boolean

    Private BG13Field As Boolean

    ''' <summary>
    ''' Default indexed property, so obj("BG4") reads BG4. It scans every public property on every
    ''' call, and has no early exit, so if more than one property matched, the last match would win.
    ''' An unknown name matches nothing and the Get returns the Boolean default, False, so a
    ''' misspelled name reads exactly like a cleared flag.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Boolean
        Get

            ' The list comes from GetType of this class, not Me.GetType, so only properties
            ' declared on or inherited by this class are searched, even for a derived instance. It
            ' also includes GetPropertyValue and SetPropertyValue themselves.
            Dim pi() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorN2BalanceGas).GetProperties()

            For Each t As System.Reflection.PropertyInfo In pi

                Dim tName = t.Name.ToString()

                ' Assigning to the property's own name sets the implicit return value and lets the
                ' loop continue. t.GetValue boxes the Boolean, and CType unboxes it; a match on a
                ' non-Boolean property would fail that conversion.
                If PropName = tName Then GetPropertyValue = CType(t.GetValue(Me, New Object() {}), Boolean)

            Next
        End Get
    End Property

    ''' <summary>
    ''' Write-only counterpart used as obj.SetPropertyValue("BG2") = True. A name that matches no
    ''' property is ignored without an error, so a typo leaves every flag unchanged.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)

            Dim pi() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorN2BalanceGas).GetProperties()

            For Each t As System.Reflection.PropertyInfo In pi

                Dim tName = t.Name.ToString()

                ' The empty Object array says the target property has no index parameters, which
                ' holds for BG1 to BG13. The value is boxed, so the target must be Boolean.
                If PropName = tName Then t.SetValue(Me, value, New Object() {})

            Next
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Boolean
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Boolean
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Boolean
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Boolean
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Boolean
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Boolean
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Boolean
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Boolean
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Boolean
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Boolean
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Boolean
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Boolean
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Boolean
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new instance and copies each flag. Booleans are value types, so the copy shares
    ''' nothing with the original.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorN2BalanceGas

        Dim PGCCN2BG As New PreferenceGasCalculatorCalculatorN2BalanceGas

        ' Listed in string-sort order (BG1, BG10 to BG13, then BG2 to BG9). Each flag is still
        ' copied exactly once, and the order has no effect.
        PGCCN2BG.BG1 = Me.BG1
        PGCCN2BG.BG10 = Me.BG10
        PGCCN2BG.BG11 = Me.BG11
        PGCCN2BG.BG12 = Me.BG12
        PGCCN2BG.BG13 = Me.BG13
        PGCCN2BG.BG2 = Me.BG2
        PGCCN2BG.BG3 = Me.BG3
        PGCCN2BG.BG4 = Me.BG4
        PGCCN2BG.BG5 = Me.BG5
        PGCCN2BG.BG6 = Me.BG6
        PGCCN2BG.BG7 = Me.BG7
        PGCCN2BG.BG8 = Me.BG8
        PGCCN2BG.BG9 = Me.BG9

        Return PGCCN2BG

    End Function

End Class

''' <summary>
''' Inspiratory-phase settings for N2. The numeric per-slot values sit in a nested Value element,
''' and the attributes carry the parameter id, datatype and display precision.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorN2Inspiratory

    ''' <summary>
    ''' Value is serialized as a child element whose attributes are BG1 to BG13.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorN2InspiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    ''' <summary>
    ''' MaxValue and MinValue are strings here, unlike the Byte bounds of the humidity parameter.
    ''' The XML text is kept as-is, and nothing here parses or compares it.
    ''' </summary>
    Private MaxValueField As String

    Private MinValueField As String

    Public Property Value() As PreferenceGasCalculatorCalculatorN2InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorN2InspiratoryValue)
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
    ''' Copies the scalar attributes directly and clones the nested Value. Value must be non-null,
    ''' or the last assignment throws.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorN2Inspiratory

        Dim PGCCN2I As New PreferenceGasCalculatorCalculatorN2Inspiratory

        PGCCN2I.Datatype = Me.Datatype
        PGCCN2I.MaxValue = Me.MaxValue
        PGCCN2I.MinValue = Me.MinValue
        PGCCN2I.NoofDecimals = Me.NoofDecimals
        PGCCN2I.NoOfIntegers = Me.NoOfIntegers
        PGCCN2I.ParamID = Me.ParamID
        ' Cloning keeps the thirteen Double slots of the copy independent. Plain assignment would
        ' make edits to one N2Inspiratory show up in the other.
        PGCCN2I.Value = Me.Value.Clone

        Return PGCCN2I

    End Function

End Class

''' <summary>
''' Thirteen Double values, one per balance-gas slot, matching the BG1 to BG13 flags of the
''' balance-gas class. They can be reached through the typed properties or by name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorN2InspiratoryValue

    ''' <summary>
    ''' Each slot starts at 0.0 and stays there if its attribute is absent from the XML.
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

    ''' <summary>
    ''' Default indexed property: obj("BG7") returns BG7. Unlike the Boolean version, it returns on
    ''' the first matching name. An unknown name falls out of the loop, and the Get returns the
    ''' Double default 0.0, which looks the same as a real zero value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Double
        Get

            Dim pi() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorN2InspiratoryValue).GetProperties()

            For Each t As System.Reflection.PropertyInfo In pi

                Dim tName = t.Name.ToString()

                ' Comparing the name with = makes the lookup depend on exact spelling, for example
                ' "BG12" rather than "bg12" under the default binary compare.
                If PropName = tName Then

                    ' The boxed value from GetValue is converted to Double. A match on a property
                    ' of another type would fail this conversion.
                    Return CType(t.GetValue(Me, New Object() {}), Double)

                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Name-based setter, used as obj.SetPropertyValue("BG3") = 21.5. An unknown name leaves every
    ''' slot unchanged and raises no error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)

            Dim pi() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorN2InspiratoryValue).GetProperties()

            For Each t As System.Reflection.PropertyInfo In pi

                Dim tName = t.Name.ToString()

                ' The empty index array is right for the BG properties, which take no parameters.
                ' The Double is boxed for SetValue and stored through the normal property setter.
                If PropName = tName Then t.SetValue(Me, value, New Object() {})

            Next
        End Set
    End Property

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
    ''' Copies all thirteen Doubles by value, in numeric order. A new BG slot must be added here and
    ''' to both reflection lookups' targets, or it will be lost on copy.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorN2InspiratoryValue

        Dim PGCCN2IV As New PreferenceGasCalculatorCalculatorN2InspiratoryValue

        PGCCN2IV.BG1 = Me.BG1
        PGCCN2IV.BG2 = Me.BG2
        PGCCN2IV.BG3 = Me.BG3
        PGCCN2IV.BG4 = Me.BG4
        PGCCN2IV.BG5 = Me.BG5
        PGCCN2IV.BG6 = Me.BG6
        PGCCN2IV.BG7 = Me.BG7
        PGCCN2IV.BG8 = Me.BG8
        PGCCN2IV.BG9 = Me.BG9
        PGCCN2IV.BG10 = Me.BG10
        PGCCN2IV.BG11 = Me.BG11
        PGCCN2IV.BG12 = Me.BG12
        PGCCN2IV.BG13 = Me.BG13

        Return PGCCN2IV

    End Function

End Class

''' <summary>
''' Expiratory-phase counterpart of the inspiratory class, with the same attributes and a nested
''' Value element holding the per-slot numbers.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorN2Expiratory

    ''' <summary>
    ''' The nested value type is a separate class from the inspiratory one, so the two phases never
    ''' share a Value object.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorN2ExpiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    ''' <summary>
    ''' Bounds are kept as raw attribute text, as in the inspiratory class, and are not compared
    ''' with the slot values here.
    ''' </summary>
    Private MaxValueField As String

    Private MinValueField As String

    Public Property Value() As PreferenceGasCalculatorCalculatorN2ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorN2ExpiratoryValue)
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
    ''' Copies scalars directly and deep-copies Value through its Clone, which requires Value to be
    ''' non-null.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorN2Expiratory

        Dim PGCCN2E As New PreferenceGasCalculatorCalculatorN2Expiratory

        PGCCN2E.Datatype = Me.Datatype
        PGCCN2E.MaxValue = Me.MaxValue
        PGCCN2E.MinValue = Me.MinValue
        PGCCN2E.NoofDecimals = Me.NoofDecimals
        PGCCN2E.NoOfIntegers = Me.NoOfIntegers
        PGCCN2E.ParamID = Me.ParamID
        ' This call relies on the expiratory value class providing its own Clone that returns its
        ' own type. Assigning Me.Value directly would share the slot values between the original
        ' and the copy.
        PGCCN2E.Value = Me.Value.Clone

        Return PGCCN2E

    End Function

End Class
