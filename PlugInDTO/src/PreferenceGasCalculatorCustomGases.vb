' Plain data types that XmlSerializer maps onto the custom-gas part of the gas-calculator
' preferences: the viscosity coefficient and intercept of user gas 2, and user gas 3 with its gas
' type, list entries and molecular weight. Each parameter class writes its descriptive data
' (ParamID, UnitID, DisplayName, Datatype, digit counts, limits) as XML attributes. Where the
' parameter is numeric, a nested Value object holds six Double attributes, CG1 to CG6. The Value
' classes and the gas-type class also offer a default property and a write-only property that read
' or write one member chosen by its name through reflection. Clone methods on the user-gas-3
' classes build new instances and clone the nested GasType and MolecularWeight objects instead of
' sharing them; the gas type's list entries are the one part still shared.
Imports System.Xml
Imports System.Xml.Serialization
''' <summary>
''' Viscosity coefficient parameter of user gas 2. Value has no XmlAttribute, so it is written as a
''' child element, while every other property becomes an attribute of the same element.
''' AnonymousType:=True tells XmlSerializer that the type has no named schema type of its own.
''' </summary>
<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
 XmlType(AnonymousType:=True), _
 System.ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficient

    ''' <summary>
    ''' Nothing on a new instance until it is assigned or deserialized, so code that reads CG values
    ''' through it must check it first.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficientValue
    Private paramIDField As String
    Private unitIDField As String
    Private displayNameField As String
    ''' <summary>
    ''' DefaultValue and SetValue are Decimal, so the serializer always writes them (0 when never
    ''' set) and rejects attribute text that is not a decimal number when reading.
    ''' </summary>
    Private defaultValueField As Decimal
    Private setValueField As Decimal
    Private selectField As String
    Private datatypeField As String
    ''' <summary>
    ''' The digit counts are Byte here, which limits them to 0..255 and makes them fail to
    ''' deserialize from non-numeric text. MaxValue and MinValue stay String, so they are kept as
    ''' text with no range check in this class.
    ''' </summary>
    Private noOfIntegersField As Byte
    Private noofDecimalsField As Byte
    Private maxValueField As String
    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficientValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficientValue)
            Me.valueField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultValueField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property SetValue() As Decimal
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Decimal)
            Me.setValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Brackets are needed because Select is a Visual Basic keyword; the XML attribute is still
    ''' named Select.
    ''' </summary>
    <XmlAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <XmlAttribute()> _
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
''' Six numbers of the user-gas-2 coefficient, with accessors that also let code pick one of them
''' from a string such as "CG3".
''' </summary>
<System.Serializable(), _
 XmlType(AnonymousType:=True), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficientValue

    ''' <summary>
    ''' Each field starts at 0.0, so an element that lacks a CGn attribute deserializes with 0 for
    ''' that value.
    ''' </summary>
    Private CG1Field As Double
    Private CG2Field As Double
    Private CG3Field As Double
    Private CG4Field As Double
    Private CG5Field As Double
    Private CG6Field As Double

    ''' <summary>
    ''' Default property, used as obj("CG3"): it walks this type's public properties and, when a
    ''' name equals PropName, reads that property and converts it with CDbl. For example, with CG3 =
    ''' 0.25, obj("CG3") returns 0.25, while obj("CG7") matches nothing and returns 0. PropName
    ''' should name one of CG1..CG6, because the scan also finds this property and SetPropertyValue,
    ''' and reading either through GetValue with no index arguments throws.
    ''' </summary>
    <XmlAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim dblValue As Double
            Dim objPropertyInfo As System.Reflection.PropertyInfo
            Dim strName As String
            Dim dblResult As Double
            ' GetProperties() returns the public properties in no guaranteed order. Order does not
            ' matter here because at most one property can carry a given name.
            For Each objPropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficientValue).GetProperties()
                strName = objPropertyInfo.Name.ToString()
                If PropName = strName Then
                    dblResult = CDbl(objPropertyInfo.GetValue(Me, New Object() {}))
                    dblValue = dblResult
                    ' The scan stops as soon as the single match has been read.
                    Exit For
                End If
            Next
            ' dblValue keeps its default 0 when nothing matched, so an unknown name cannot be told
            ' apart from a stored zero.
            Return dblValue
        End Get
    End Property

    ''' <summary>
    ''' Write-only counterpart, used as obj.SetPropertyValue("CG2") = 1.5. It scans the properties
    ''' and assigns through PropertyInfo.SetValue when a name matches. An unknown name leaves the
    ''' object unchanged and raises no error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim objPropertyInfo As System.Reflection.PropertyInfo
            Dim strName As String
            For Each objPropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficientValue).GetProperties()
                strName = objPropertyInfo.Name.ToString()
                ' There is no Exit For, so the scan continues after the match, but only one
                ' property has the name, so at most one assignment happens. Naming the read-only
                ' default property makes SetValue throw, because that property has no setter.
                If PropName = strName Then objPropertyInfo.SetValue(Me, value, New Object() {})
            Next
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <XmlAttribute()> _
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
''' Viscosity intercept parameter of user gas 2. It has the same attribute layout as the coefficient
''' class but lacks DefaultValue, SetValue and Select, so those attributes are neither written nor
''' read for this element.
''' </summary>
<System.Serializable(), _
 XmlType(AnonymousType:=True), _
 System.ComponentModel.DesignerCategory("code"), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas2ViscosityIntercept

    ''' <summary>
    ''' Child element with CG1..CG6. Its type is separate from the coefficient's value class despite
    ''' having the same members, so an object of one cannot be assigned where the other is expected.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas2ViscosityInterceptValue
    Private paramIDField As String
    Private unitIDField As String
    Private displayNameField As String
    Private datatypeField As String
    Private noOfIntegersField As Byte
    Private noofDecimalsField As Byte
    Private maxValueField As String
    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas2ViscosityInterceptValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas2ViscosityInterceptValue)
            Me.valueField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <XmlAttribute()> _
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
''' Six-number holder for the intercept. Its name-based accessors reflect over this type's own
''' properties and otherwise behave as in the coefficient value class.
''' </summary>
<System.Serializable(), _
 XmlType(AnonymousType:=True), _
 System.ComponentModel.DesignerCategory("code"), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas2ViscosityInterceptValue

    Private CG1Field As Double
    Private CG2Field As Double
    Private CG3Field As Double
    Private CG4Field As Double
    Private CG5Field As Double
    Private CG6Field As Double

    ''' <summary>
    ''' A matching name returns that property through CDbl and stops the scan; a name that matches
    ''' nothing returns 0.
    ''' </summary>
    <XmlAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim dblValue As Double
            Dim objPropertyInfo As System.Reflection.PropertyInfo
            Dim strName As String
            Dim dblResult As Double
            For Each objPropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas2ViscosityInterceptValue).GetProperties()
                strName = objPropertyInfo.Name.ToString()
                If PropName = strName Then
                    dblResult = CDbl(objPropertyInfo.GetValue(Me, New Object() {}))
                    dblValue = dblResult
                    Exit For
                End If
            Next
            Return dblValue
        End Get
    End Property

    ''' <summary>
    ''' Assigns to the property whose name equals PropName. For example, SetPropertyValue("CG6") = 3
    ''' sets CG6 to 3, and a misspelt name is silently ignored.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim objPropertyInfo As System.Reflection.PropertyInfo
            Dim strName As String
            For Each objPropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas2ViscosityInterceptValue).GetProperties()
                strName = objPropertyInfo.Name.ToString()
                If PropName = strName Then objPropertyInfo.SetValue(Me, value, New Object() {})
            Next
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <XmlAttribute()> _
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
''' Third user gas: gas type, molecular weight, viscosity coefficient and viscosity intercept as
''' child elements, plus Clone to copy the whole gas.
''' </summary>
<System.Serializable(), _
 XmlType(AnonymousType:=True), _
 System.ComponentModel.DesignerCategory("code"), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas3

    ''' <summary>
    ''' All four child objects are Nothing on a new instance. Clone calls methods on GasType and
    ''' MolecularWeight directly, so both must be set before cloning.
    ''' </summary>
    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas3GasType
    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeight
    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas3ViscosityCoefficient
    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas3ViscosityIntercept
    ''' <summary>
    ''' ParamID and DisplayName are the only attributes on the user-gas element itself; everything
    ''' else sits in the four child elements.
    ''' </summary>
    Private paramIDField As String
    Private displayNameField As String

    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas3GasType
        Get
            Return Me.gasTypeField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas3GasType)
            Me.gasTypeField = value
        End Set
    End Property

    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeight
        Get
            Return Me.molecularWeightField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeight)
            Me.molecularWeightField = value
        End Set
    End Property

    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas3ViscosityCoefficient
        Get
            Return Me.viscosityCoefficientField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas3ViscosityCoefficient)
            Me.viscosityCoefficientField = value
        End Set
    End Property

    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas3ViscosityIntercept
        Get
            Return Me.viscosityInterceptField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas3ViscosityIntercept)
            Me.viscosityInterceptField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the copy member by member. Strings are immutable, so sharing them is enough. GasType
    ''' and MolecularWeight are copied through their own Clone methods, and the two viscosity
    ''' objects are passed to Preference.CopyOf. If GasType or MolecularWeight is Nothing, a
    ''' NullReferenceException is thrown and no copy is returned.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas3
        Dim objPreferenceGasCalculatorCustomGasesUserGas3 As PreferenceGasCalculatorCustomGasesUserGas3
        objPreferenceGasCalculatorCustomGasesUserGas3 = New PreferenceGasCalculatorCustomGasesUserGas3
        objPreferenceGasCalculatorCustomGasesUserGas3.DisplayName = Me.DisplayName
        ' The cloned gas type gets its own ListValue array, but the entries in that array are the
        ' same objects as in the source.
        objPreferenceGasCalculatorCustomGasesUserGas3.GasType = Me.GasType.Clone
        objPreferenceGasCalculatorCustomGasesUserGas3.MolecularWeight = Me.MolecularWeight.Clone
        objPreferenceGasCalculatorCustomGasesUserGas3.ParamID = Me.ParamID
        objPreferenceGasCalculatorCustomGasesUserGas3.ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
        objPreferenceGasCalculatorCustomGasesUserGas3.ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)
        Return objPreferenceGasCalculatorCustomGasesUserGas3
    End Function
End Class

''' <summary>
''' Gas type parameter of user gas 3. Its ListValue entries are ListValueID/DisplayName pairs, and
''' BG1..BG13 are thirteen string attributes. Digit counts and limits are strings in this class,
''' unlike the Byte counts of the numeric parameter classes.
''' </summary>
<System.Serializable(), _
 XmlType(AnonymousType:=True), _
 System.ComponentModel.DesignerCategory("code"), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas3GasType

    ''' <summary>
    ''' Nothing on a new instance. When deserialized, it is filled from the repeated ListValue
    ''' elements.
    ''' </summary>
    Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas3GasTypeListValue
    Private paramIDField As String
    Private displayNameField As String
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
    ''' NoOfIntegers and NoofDecimals are String here, so any text is accepted when reading, and
    ''' callers must convert them before using them as numbers.
    ''' </summary>
    Private noOfIntegersField As String
    Private noofDecimalsField As String
    Private maxValueField As String
    Private minValueField As String
    Private UserGas3NameLengthField As String

    ''' <summary>
    ''' String version of the name lookup: obj("BG4") returns BG4 through CStr, and an unknown name
    ''' returns String.Empty. Unlike the Double versions it does not stop at the match, so every
    ''' property is always scanned. Naming ListValue makes CStr fail, because an array cannot be
    ''' converted to a string.
    ''' </summary>
    <XmlAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As String
        Get
            Dim strValue As String = String.Empty
            Dim objPropertyInfo As System.Reflection.PropertyInfo
            Dim strName As String
            For Each objPropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas3GasType).GetProperties()
                strName = objPropertyInfo.Name.ToString()
                ' Only one property can match, so strValue is assigned at most once per call.
                If PropName = strName Then strValue = CStr(objPropertyInfo.GetValue(Me, New Object() {}))
            Next
            Return strValue
        End Get
    End Property

    ''' <summary>
    ''' Sets a string property chosen by name; for example, SetPropertyValue("BG2") = "x" writes
    ''' BG2. Because the value is a String, naming ListValue makes SetValue throw on the type
    ''' mismatch, and an unknown name changes nothing.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As String
        Set(ByVal value As String)
            Dim objPropertyInfo As System.Reflection.PropertyInfo
            Dim strName As String
            For Each objPropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas3GasType).GetProperties()
                strName = objPropertyInfo.Name.ToString()
                If PropName = strName Then objPropertyInfo.SetValue(Me, value, New Object() {})
            Next
        End Set
    End Property

    ''' <summary>
    ''' XmlElement("ListValue") on an array writes each entry as its own ListValue element directly
    ''' inside the gas-type element, with no wrapping element around them.
    ''' </summary>
    <XmlElement("ListValue")> _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas3GasTypeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas3GasTypeListValue())
            Me.listValueField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG1() As String
        Get
            Return Me.bG1Field
        End Get
        Set(ByVal value As String)
            Me.bG1Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG2() As String
        Get
            Return Me.bG2Field
        End Get
        Set(ByVal value As String)
            Me.bG2Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG3() As String
        Get
            Return Me.bG3Field
        End Get
        Set(ByVal value As String)
            Me.bG3Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG4() As String
        Get
            Return Me.bG4Field
        End Get
        Set(ByVal value As String)
            Me.bG4Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG5() As String
        Get
            Return Me.bG5Field
        End Get
        Set(ByVal value As String)
            Me.bG5Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG6() As String
        Get
            Return Me.bG6Field
        End Get
        Set(ByVal value As String)
            Me.bG6Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG7() As String
        Get
            Return Me.bG7Field
        End Get
        Set(ByVal value As String)
            Me.bG7Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG8() As String
        Get
            Return Me.bG8Field
        End Get
        Set(ByVal value As String)
            Me.bG8Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG9() As String
        Get
            Return Me.bG9Field
        End Get
        Set(ByVal value As String)
            Me.bG9Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG10() As String
        Get
            Return Me.bG10Field
        End Get
        Set(ByVal value As String)
            Me.bG10Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG11() As String
        Get
            Return Me.bG11Field
        End Get
        Set(ByVal value As String)
            Me.bG11Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG12() As String
        Get
            Return Me.bG12Field
        End Get
        Set(ByVal value As String)
            Me.bG12Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property BG13() As String
        Get
            Return Me.bG13Field
        End Get
        Set(ByVal value As String)
            Me.bG13Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property NoOfIntegers() As String
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As String)
            Me.noOfIntegersField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property NoofDecimals() As String
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As String)
            Me.noofDecimalsField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlAttribute gives no explicit name, so the attribute is written and read under the property
    ''' name UserGas3NameLength.
    ''' </summary>
    <XmlAttribute()> _
    Public Property UserGas3NameLength() As String
        Get
            Return Me.UserGas3NameLengthField
        End Get
        Set(ByVal value As String)
            Me.UserGas3NameLengthField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every one of the 23 fields into a new instance. ListValue must not be Nothing,
    ''' because its Clone is called unconditionally.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas3GasType
        Dim objPreferenceGasCalculatorCustomGasesUserGas3GasType As PreferenceGasCalculatorCustomGasesUserGas3GasType
        objPreferenceGasCalculatorCustomGasesUserGas3GasType = New PreferenceGasCalculatorCustomGasesUserGas3GasType
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG1 = Me.BG1
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG10 = Me.BG10
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG11 = Me.BG11
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG12 = Me.BG12
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG13 = Me.BG13
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG2 = Me.BG2
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG3 = Me.BG3
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG4 = Me.BG4
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG5 = Me.BG5
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG6 = Me.BG6
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG7 = Me.BG7
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG8 = Me.BG8
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.BG9 = Me.BG9
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.Datatype = Me.Datatype
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.DisplayName = Me.DisplayName
        ' Array.Clone returns Object, hence the DirectCast. It makes a shallow copy: replacing an
        ' element in one array does not affect the other, but both arrays refer to the same
        ' ListValue objects, so changing an entry's DisplayName shows in both.
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.ListValue = DirectCast(Me.ListValue.Clone, PreferenceGasCalculatorCustomGasesUserGas3GasTypeListValue())
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.MaxValue = Me.MaxValue
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.MinValue = Me.MinValue
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.NoofDecimals = Me.NoofDecimals
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.NoOfIntegers = Me.NoOfIntegers
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.ParamID = Me.ParamID
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.Select = Me.Select
        ' The order of the assignments above does not matter, because each setter only stores its
        ' field.
        objPreferenceGasCalculatorCustomGasesUserGas3GasType.UserGas3NameLength = Me.UserGas3NameLength
        Return objPreferenceGasCalculatorCustomGasesUserGas3GasType
    End Function
End Class

''' <summary>
''' One gas-type list entry: an identifier and its display text, both attributes of a ListValue
''' element. It has no Clone, so a GasType and its clone share these entry objects.
''' </summary>
<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
 XmlType(AnonymousType:=True), _
 System.ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas3GasTypeListValue

    Private listValueIDField As String
    Private displayNameField As String

    <XmlAttribute()> _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set(ByVal value As String)
            Me.listValueIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

''' <summary>
''' Molecular weight parameter of user gas 3: metadata attributes plus a Value child element with
''' CG1..CG6, and a Clone that copies all of it.
''' </summary>
<System.Serializable(), _
 System.ComponentModel.DesignerCategory("code"), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038"), _
 XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas3MolecularWeight

    ''' <summary>
    ''' Must not be Nothing when Clone runs, because Clone calls Value.Clone() on it directly.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue
    Private paramIDField As String
    Private unitIDField As String
    Private displayNameField As String
    Private datatypeField As String
    ''' <summary>
    ''' Byte digit counts, as in the viscosity classes, so the XML must contain numbers from 0 to
    ''' 255 here.
    ''' </summary>
    Private noOfIntegersField As Byte
    Private noofDecimalsField As Byte
    Private maxValueField As String
    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue)
            Me.valueField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all nine members into a new instance. Strings and bytes are copied directly, and
    ''' Value is replaced by its own clone, so the two objects do not share CG numbers.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeight
        Dim objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeight
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight = New PreferenceGasCalculatorCustomGasesUserGas3MolecularWeight
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.Datatype = Me.Datatype
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.DisplayName = Me.DisplayName
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.MaxValue = Me.MaxValue
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.MinValue = Me.MinValue
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.NoofDecimals = Me.NoofDecimals
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.NoOfIntegers = Me.NoOfIntegers
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.ParamID = Me.ParamID
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.UnitID = Me.UnitID
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight.Value = Me.Value.Clone()
        Return objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeight
    End Function
End Class

''' <summary>
''' Six Double values of the molecular weight, with the same name-based accessors as the viscosity
''' value classes plus a Clone method.
''' </summary>
<System.Serializable(), _
 XmlType(AnonymousType:=True), _
 System.ComponentModel.DesignerCategory("code"), _
 System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue

    Private CG1Field As Double
    Private CG2Field As Double
    Private CG3Field As Double
    Private CG4Field As Double
    Private CG5Field As Double
    Private CG6Field As Double

    ''' <summary>
    ''' Returns the property named by PropName through CDbl; for example, with CG1 = 4.5, obj("CG1")
    ''' gives 4.5, and any name outside the type's properties gives 0.
    ''' </summary>
    <XmlAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim dblValue As Double
            Dim objPropertyInfo As System.Reflection.PropertyInfo
            Dim strName As String
            Dim dblResult As Double
            For Each objPropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue).GetProperties()
                strName = objPropertyInfo.Name.ToString()
                If PropName = strName Then
                    dblResult = CDbl(objPropertyInfo.GetValue(Me, New Object() {}))
                    dblValue = dblResult
                    Exit For
                End If
            Next
            Return dblValue
        End Get
    End Property

    ''' <summary>
    ''' Writes the matching CG property. There is no Exit For, but at most one property matches, and
    ''' an unmatched name is ignored.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim objPropertyInfo As System.Reflection.PropertyInfo
            Dim strName As String
            For Each objPropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue).GetProperties()
                strName = objPropertyInfo.Name.ToString()
                If PropName = strName Then objPropertyInfo.SetValue(Me, value, New Object() {})
            Next
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the six Doubles into a new object. Double is a value type, so the copy shares nothing
    ''' with the source. For example, if the source has CG1 = 2 and the clone's CG1 is later set to
    ''' 5, the source still holds 2.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue
        Dim objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue As PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue = New PreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue.CG1 = Me.CG1
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue.CG2 = Me.CG2
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue.CG3 = Me.CG3
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue.CG4 = Me.CG4
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue.CG5 = Me.CG5
        objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue.CG6 = Me.CG6

        ' The returned object is fully independent, so MolecularWeight.Clone can store it without
        ' affecting the source weight.
        Return objPreferenceGasCalculatorCustomGasesUserGas3MolecularWeightValue
    End Function
End Class
