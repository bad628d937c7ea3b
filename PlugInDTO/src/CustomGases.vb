' Defines the serializable data objects that hold custom-gas preference settings: the viscosity
' coefficient and intercept for user gas 7, and the full user gas 8 entry with its gas type,
' molecular weight and viscosity parts. XmlSerializer maps each object to an element; properties
' marked XmlAttribute become attributes, and unmarked object properties such as Value become
' nested child elements. Each numeric Value class holds six Double slots named CG1 to CG6 and also
' exposes them by name through a reflection-based GetPropertyValue indexer. Clone on the user gas
' 8 types builds a new graph from the current one, so edits to the copy leave the source's scalar
' settings alone.
Option Explicit On
Imports System.Xml.Serialization
#Region "User Gas 7"

''' <summary>
''' Describes the viscosity coefficient parameter of user gas 7: display and validation metadata as
''' XML attributes, plus one nested Value element that carries the six numeric CG slots.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficient
    ''' <summary>
    ''' Held by reference; it is Nothing until a caller or the deserializer assigns a Value object,
    ''' so code reading CG slots through it must handle that case.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficientValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' DefaultValue and SetValue are Decimal attributes on the coefficient only; the intercept
    ''' class below has neither, so code treating both parameters alike cannot rely on them.
    ''' </summary>
    Private defaultValueField As Decimal

    Private setValueField As Decimal

    Private selectField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte limits the serialized digit count to 0 through 255; a larger number in the XML fails to
    ''' deserialize rather than being clipped.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    ''' <summary>
    ''' Limits are kept as text and nothing in this class parses or enforces them against the CG
    ''' values.
    ''' </summary>
    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' No XmlAttribute here, so the serializer writes this object as a child element named Value
    ''' instead of an attribute.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficientValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficientValue)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' ParamID is written as an XML attribute of the same name, and the other attribute-marked
    ''' properties follow the same pattern.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property SetValue() As Decimal
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Decimal)
            Me.setValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Select is a Visual Basic keyword, so the property name is bracketed; the XML attribute is
    ''' still named Select.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property
End Class

''' <summary>
''' Describes the viscosity intercept parameter of user gas 7; it carries the same metadata as the
''' coefficient without DefaultValue, SetValue or Select, and nests its own Value type with six CG
''' slots.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7ViscosityIntercept
    ''' <summary>
    ''' Starts as Nothing until assigned or deserialized from a child Value element.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas7ViscosityInterceptValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private datatypeField As String

    ''' <summary>
    ''' Digit counts are Byte here as in the coefficient, while the user gas 8 gas type keeps the
    ''' same settings as String.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' Written as a nested element rather than an attribute because it has no XmlAttribute marker.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas7ViscosityInterceptValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7ViscosityInterceptValue)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds the six coefficient values CG1 to CG6 as Doubles, each written as an attribute of the
''' Value element.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficientValue
    Private CG1Field As Double

    Private CG2Field As Double

    Private CG3Field As Double

    Private CG4Field As Double

    Private CG5Field As Double

    Private CG6Field As Double

    ''' <summary>
    ''' Get and Set Property Value as per parameter name.
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Stays 0 when no property matches, so an unknown name such as "CG7" reads as 0
            ' instead of raising an error.
            Dim Value As Double
            ' Reflection runs over this exact type, so the indexer sees the CG properties plus the
            ' indexer itself.
            Dim t As Type = GetType(PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficientValue)
            ' Each call scans the public property list from the start; with six CG entries the
            ' cost is small but repeats on every read.
            For Each pi As System.Reflection.PropertyInfo In t.GetProperties
                ' Property names are unique, so at most one entry matches the requested name.
                If PropName = pi.Name.ToString Then
                    ' GetValue returns Object, and the assignment converts it to Double; CG1 to
                    ' CG6 are the only parameterless Double properties, so those names yield
                    ' stored values.
                    Value = pi.GetValue(Me, Nothing)
                    ' Leaving at the first match skips the remaining properties.
                    Exit For
                End If
            Next
            ' Example: after CG3 is set to 2.5, GetPropertyValue("CG3") returns 2.5, while "CG9"
            ' returns 0.
            Return Value

        End Get
        Set(ByVal value As Double)
            ' The setter resolves the name through the same reflection scan as the getter, so
            ' reads and writes accept the same names.
            Dim t As Type = GetType(PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficientValue)
            Dim pi As System.Reflection.PropertyInfo
            For Each pi In t.GetProperties
                If PropName = pi.Name.ToString Then
                    ' Routes through the CG property setter, so GetPropertyValue("CG2") = 1.5
                    ' leaves CG2 reading 1.5; an unmatched name changes nothing and raises no
                    ' error.
                    pi.SetValue(Me, value, Nothing)
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' CG1 through CG6 are plain storage slots; nothing here checks their range or relation to
    ''' MinValue and MaxValue.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property
End Class

''' <summary>
''' Holds the six intercept values CG1 to CG6 for user gas 7, with the same by-name access as the
''' coefficient values.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7ViscosityInterceptValue
    Private CG1Field As Double

    Private CG2Field As Double

    Private CG3Field As Double

    Private CG4Field As Double

    Private CG5Field As Double

    Private CG6Field As Double

    ''' <summary>
    ''' Get and Set Property Value as per parameter name.
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property GetPropertyValue(ByVal PropName As String) As Double

        Get
            ' Default 0 is returned if the loop finds no property with the requested name.
            Dim Value As Double
            ' Looks up this intercept type, not the coefficient type, so only this class's members
            ' are candidates.
            Dim t As Type = GetType(PreferenceGasCalculatorCustomGasesUserGas7ViscosityInterceptValue)
            For Each pi As System.Reflection.PropertyInfo In t.GetProperties
                If PropName = pi.Name.ToString Then
                    ' The Object from GetValue is converted to Double on assignment; the CG slots
                    ' supply real values.
                    Value = pi.GetValue(Me, Nothing)
                    ' Stops at the first match; with unique names this only saves iterations.
                    Exit For
                End If
            Next
            ' Example: for an intercept with CG5 = 0.02, GetPropertyValue("CG5") returns 0.02.
            Return Value

        End Get
        Set(ByVal value As Double)
            ' Writes go through the same name scan, so any name the getter resolves can also be
            ' written.
            Dim t As Type = GetType(PreferenceGasCalculatorCustomGasesUserGas7ViscosityInterceptValue)
            Dim pi As System.Reflection.PropertyInfo
            For Each pi In t.GetProperties
                If PropName = pi.Name.ToString Then
                    ' Delegates to the CG setter; an unknown name leaves every slot unchanged.
                    pi.SetValue(Me, value, Nothing)
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Each CG slot is serialized as an attribute of the intercept's Value element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property
End Class

#End Region

#Region "User Gas 8"

''' <summary>
''' Aggregates one complete user gas 8 definition: gas type choice, molecular weight and viscosity
''' parameters as child elements, with ParamID and DisplayName as attributes.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategory("code"), _
 System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas8
    ''' <summary>
    ''' The four object fields below start as Nothing; Clone dereferences GasType and
    ''' MolecularWeight, so both must be set before cloning.
    ''' </summary>
    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas8GasType

    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas8MolecularWeight

    ''' <summary>
    ''' Viscosity parts for user gas 8 use their own types, which are copied through
    ''' Preference.CopyOf rather than a Clone method.
    ''' </summary>
    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas8ViscosityCoefficient

    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas8ViscosityIntercept

    ''' <summary>
    ''' ParamID and DisplayName are the only attributes on this element; everything else is nested.
    ''' </summary>
    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Serialized as a GasType child element because it has no XmlAttribute marker, like the three
    ''' object properties after it.
    ''' </summary>
    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas8GasType
        Get
            Return Me.gasTypeField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas8GasType)
            Me.gasTypeField = value
        End Set
    End Property

    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas8MolecularWeight
        Get
            Return Me.molecularWeightField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas8MolecularWeight)
            Me.molecularWeightField = value
        End Set
    End Property

    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas8ViscosityCoefficient
        Get
            Return Me.viscosityCoefficientField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas8ViscosityCoefficient)
            Me.viscosityCoefficientField = value
        End Set
    End Property

    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas8ViscosityIntercept
        Get
            Return Me.viscosityInterceptField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas8ViscosityIntercept)
            Me.viscosityInterceptField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Builds an independent user gas 8 entry from this one, for example so a caller can edit a
    ''' copy and keep the original until the change is accepted.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas8
        ' A fresh object, so replacing a child on the copy never affects this instance's
        ' references.
        Dim newGas As New PreferenceGasCalculatorCustomGasesUserGas8
        ' Strings are immutable, so sharing the same DisplayName and ParamID values between copies
        ' is harmless.
        newGas.DisplayName = Me.DisplayName
        ' GasType.Clone copies its scalar settings but shares the ListValue items; it throws if
        ' GasType is Nothing.
        newGas.GasType = Me.GasType.Clone
        ' MolecularWeight.Clone also clones its Value, so the copy's CG numbers can change without
        ' touching this instance; a Nothing MolecularWeight throws here.
        newGas.MolecularWeight = Me.MolecularWeight.Clone
        newGas.ParamID = Me.ParamID
        ' Viscosity parts go through the shared Preference.CopyOf helper since their types define
        ' no Clone.
        newGas.ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
        newGas.ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)
        ' The caller receives a new object and this instance is left unchanged.
        Return newGas
    End Function

End Class
#End Region

#Region "User Gas 8: Gas Type"

''' <summary>
''' Describes the gas type selection for user gas 8: a list of selectable options as repeated
''' ListValue elements, thirteen BG text slots, and display and validation metadata, all as text
''' attributes.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategory("code"), _
 System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas8GasType
    ''' <summary>
    ''' Array of options; Nothing when the XML has no ListValue elements, which makes Clone fail on
    ''' its ListValue.Clone step.
    ''' </summary>
    Private listValueField As PreferenceGasCalculatorCustomGasesUserGas8GasTypeListValue()

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' BG1 through BG13 are stored as strings and written as attributes; no code here interprets
    ''' them.
    ''' </summary>
    Private bG1Field As String

    Private bG2Field As String

    Private bG3Field As String

    Private bG4Field As String

    Private bG5Field As String

    Private bG6Field As String

    Private bG7Field As String

    Private bG8Field As String

    Private bG9Field As String

    Private bG10Field As String

    Private bG11Field As String

    Private bG12Field As String

    Private bG13Field As String

    Private selectField As String

    Private datatypeField As String

    ''' <summary>
    ''' Unlike the Byte digit counts in the other parameter classes, these are strings, so no
    ''' numeric range is checked on read.
    ''' </summary>
    Private noOfIntegersField As String

    Private noofDecimalsField As String

    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' Stored as text like the other metadata; it is written as attribute UserGas8NameLength and
    ''' nothing here applies it to DisplayName.
    ''' </summary>
    Private UserGas8NameLengthField As String

    ''' <summary>
    ''' Reads or writes one of this type's string properties chosen by name through reflection.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property GetPropertyValue(ByVal PropName As String) As String
        Get
            ' Starts as String.Empty, so an unknown name returns an empty string instead of
            ' Nothing.
            Dim Value As String = String.Empty
            Dim t As Type = GetType(PreferenceGasCalculatorCustomGasesUserGas8GasType)
            ' Scans every public property; without an early exit the loop runs the full list on
            ' each call.
            For Each pi As System.Reflection.PropertyInfo In t.GetProperties
                If PropName = pi.Name.ToString Then
                    ' Because names are unique, this assignment happens at most once and the final
                    ' value is that single match.
                    Value = pi.GetValue(Me, Nothing)
                End If
            Next
            ' Example: with BG4 = "X", GetPropertyValue("BG4") returns "X", while "BG14" returns
            ' an empty string.
            Return Value
        End Get
        Set(ByVal value As String)
            ' The same type is reflected for writes, so the readable names and writable names
            ' coincide.
            Dim t As Type = GetType(PreferenceGasCalculatorCustomGasesUserGas8GasType)
            Dim pi As System.Reflection.PropertyInfo
            For Each pi In t.GetProperties
                If PropName = pi.Name.ToString Then
                    ' Writes through the property setter; an unmatched name causes no change and
                    ' no error.
                    pi.SetValue(Me, value, Nothing)
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Each array item becomes its own element named ListValue directly inside the GasType element,
    ''' with no wrapping array element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas8GasTypeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas8GasTypeListValue())
            ' Stores the caller's array reference itself, so later edits to that array show
            ' through this property.
            listValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    ''' <summary>
    ''' DisplayName here labels the gas type parameter itself, separate from the display names of
    ''' its options.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG1() As String
        Get
            Return Me.bG1Field
        End Get
        Set(ByVal value As String)
            Me.bG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG2() As String
        Get
            Return Me.bG2Field
        End Get
        Set(ByVal value As String)
            Me.bG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG3() As String
        Get
            Return Me.bG3Field
        End Get
        Set(ByVal value As String)
            Me.bG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG4() As String
        Get
            Return Me.bG4Field
        End Get
        Set(ByVal value As String)
            Me.bG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG5() As String
        Get
            Return Me.bG5Field
        End Get
        Set(ByVal value As String)
            Me.bG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG6() As String
        Get
            Return Me.bG6Field
        End Get
        Set(ByVal value As String)
            Me.bG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG7() As String
        Get
            Return Me.bG7Field
        End Get
        Set(ByVal value As String)
            Me.bG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG8() As String
        Get
            Return Me.bG8Field
        End Get
        Set(ByVal value As String)
            Me.bG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG9() As String
        Get
            Return Me.bG9Field
        End Get
        Set(ByVal value As String)
            Me.bG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG10() As String
        Get
            Return Me.bG10Field
        End Get
        Set(ByVal value As String)
            Me.bG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG11() As String
        Get
            Return Me.bG11Field
        End Get
        Set(ByVal value As String)
            Me.bG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG12() As String
        Get
            Return Me.bG12Field
        End Get
        Set(ByVal value As String)
            Me.bG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property BG13() As String
        Get
            Return Me.bG13Field
        End Get
        Set(ByVal value As String)
            Me.bG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Select is reserved in Visual Basic; the attribute name stays Select.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NoOfIntegers() As String
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As String)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NoofDecimals() As String
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As String)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Serialized as attribute UserGas8NameLength using the property name as written.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property UserGas8NameLength() As String
        Get
            Return Me.UserGas8NameLengthField
        End Get
        Set(ByVal value As String)
            Me.UserGas8NameLengthField = value
        End Set
    End Property

    ''' <summary>
    ''' Create new instance of type from current instance values
    ''' </summary>
    ''' <returns>PreferenceGasCalculatorCustomGasesUserGas8GasType</returns>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas8GasType
        ' Every scalar property is copied onto a new instance; the assignment order has no effect
        ' since the setters only store values.
        Dim newBCU As New PreferenceGasCalculatorCustomGasesUserGas8GasType
        ' String copies share the same immutable string, so later assignment on either object does
        ' not affect the other.
        newBCU.BG1 = Me.BG1
        newBCU.BG10 = Me.BG10
        newBCU.BG11 = Me.BG11
        newBCU.BG12 = Me.BG12
        newBCU.BG13 = Me.BG13
        newBCU.BG2 = Me.BG2
        newBCU.BG3 = Me.BG3
        newBCU.BG4 = Me.BG4
        newBCU.BG5 = Me.BG5
        newBCU.BG6 = Me.BG6
        newBCU.BG7 = Me.BG7
        newBCU.BG8 = Me.BG8
        newBCU.BG9 = Me.BG9
        newBCU.Datatype = Me.Datatype
        newBCU.DisplayName = Me.DisplayName
        ' Array Clone is shallow: the copy gets a new array holding the same ListValue objects, so
        ' editing an item's DisplayName changes both gases, while replacing an array slot does
        ' not.
        newBCU.ListValue = ListValue.Clone
        newBCU.MaxValue = Me.MaxValue
        newBCU.MinValue = Me.MinValue
        newBCU.NoofDecimals = Me.NoofDecimals
        newBCU.NoOfIntegers = Me.NoOfIntegers
        newBCU.ParamID = Me.ParamID
        ' Select is bracket-free after the dot because member access accepts the keyword as a
        ' name.
        newBCU.Select = Me.Select
        newBCU.UserGas8NameLength = Me.UserGas8NameLength
        ' The new object shares only the ListValue items with this instance.
        Return newBCU
    End Function
End Class

''' <summary>
''' One selectable option of the gas type list, holding an identifier and a label as two attributes.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas8GasTypeListValue

    ''' <summary>
    ''' Option identifier, written as attribute ListValueID.
    ''' </summary>
    Private listValueIDField As String

    ''' <summary>
    ''' Label for the option, written as attribute DisplayName.
    ''' </summary>
    Private displayNameField As String

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set(ByVal value As String)
            Me.listValueIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class
#End Region

#Region "User Gas 8: Molecular Weight"

''' <summary>
''' Describes the molecular weight parameter of user gas 8: unit and validation metadata as
''' attributes and a nested Value holding the six CG numbers.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas8MolecularWeight
    ''' <summary>
    ''' Nothing until set or deserialized; Clone calls Value.Clone and needs it present.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte caps the digit counts at 255, the same as in the user gas 7 parameters.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' Written as a child element named Value because the XmlAttribute marker is absent.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Create new instance of type from current instance values
    ''' </summary>
    ''' <returns>PreferenceGasCalculatorCustomGasesUserGas8MolecularWeight</returns>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas8MolecularWeight
        ' Builds the copy by assigning each metadata property, then a deep copy of the Value.
        Dim newBCU As New PreferenceGasCalculatorCustomGasesUserGas8MolecularWeight
        newBCU.Datatype = Me.Datatype
        newBCU.DisplayName = Me.DisplayName
        newBCU.MaxValue = Me.MaxValue
        newBCU.MinValue = Me.MinValue
        ' Byte values copy by value, so later changes on either side stay separate.
        newBCU.NoofDecimals = Me.NoofDecimals
        newBCU.NoOfIntegers = Me.NoOfIntegers
        newBCU.ParamID = Me.ParamID
        newBCU.UnitID = Me.UnitID
        ' Value.Clone produces new CG storage, so numbers changed on the copy never reach this
        ' instance; a Nothing Value throws.
        newBCU.Value = Value.Clone
        ' Only immutable strings are shared with the original.
        Return newBCU
    End Function
End Class

''' <summary>
''' Holds the six molecular weight numbers CG1 to CG6 and lets callers address them by name or copy
''' them with Clone.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue

    Private CG1Field As Double

    Private CG2Field As Double

    Private CG3Field As Double

    Private CG4Field As Double

    Private CG5Field As Double

    Private CG6Field As Double

    ''' <summary>
    ''' Get and Set Property Value as per parameter name.
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Stays 0 when no property carries the requested name.
            Dim Value As Double
            ' Reflects on this molecular weight value type, so only its own properties can match.
            Dim t As Type = GetType(PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue)
            ' The getter exits on its first match, as in the user gas 7 value classes.
            For Each pi As System.Reflection.PropertyInfo In t.GetProperties
                If PropName = pi.Name.ToString Then
                    ' GetValue gives Object, converted to Double here; CG names yield the stored
                    ' numbers.
                    Value = pi.GetValue(Me, Nothing)
                    Exit For
                End If
            Next
            ' Example: with CG1 = 28.01, GetPropertyValue("CG1") returns 28.01.
            Return Value

        End Get
        Set(ByVal value As Double)
            ' Writes resolve names the same way as reads.
            Dim t As Type = GetType(PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue)
            Dim pi As System.Reflection.PropertyInfo
            ' This loop does not exit early and keeps scanning after a match; with unique names
            ' only one property is set.
            For Each pi In t.GetProperties
                If PropName = pi.Name.ToString Then
                    ' Sets the named CG slot through its setter; an unknown name leaves all six
                    ' slots unchanged.
                    pi.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Each CG slot is written as an attribute of the molecular weight Value element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property

    ''' <summary>
    ''' Create new instance of type from current instance values
    ''' </summary>
    ''' <returns>PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue</returns>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue
        ' A new Value object, so the clone owns separate storage for all six numbers.
        Dim newBCU As New PreferenceGasCalculatorCustomGasesUserGas8MolecularWeightValue
        ' Doubles copy by value, so each slot of the copy is independent of this instance.
        newBCU.CG1 = Me.CG1
        newBCU.CG2 = Me.CG2
        newBCU.CG3 = Me.CG3
        newBCU.CG4 = Me.CG4
        newBCU.CG5 = Me.CG5
        newBCU.CG6 = Me.CG6
        ' Returns a copy with identical CG1 to CG6 and no shared state.
        Return newBCU
    End Function
End Class

#End Region
