' Define the XML-bound data classes for the user gas 9 viscosity settings and for the whole user
' gas 10 entry of a gas calculator preference tree. Each numeric setting pairs a wrapper class
' with a Value child element. The wrapper's XML attributes carry IDs, unit, display name, data
' type, digit counts and limits, and the Value element holds six Double attributes, CG1 to CG6.
' The Value classes and the user gas 10 gas type let callers read and write one of their
' properties by name through reflection. User gas 10 is copied with Clone, which works down the
' tree: the gas type and molecular weight copy themselves, the molecular weight copies its Value,
' and both viscosity parts go through Preference.CopyOf.
Imports System.Xml.Serialization

''' <summary>
''' Wrapper for the user gas 9 viscosity coefficient. Every property except Value maps to an XML
''' attribute of the same name. Value has no attribute, so XmlSerializer writes it as a child
''' element named Value. Unlike the intercept wrapper below, this class also carries DefaultValue,
''' SetValue and Select.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficient

    ''' <summary>
    ''' Nothing until it is assigned or read from XML. When it is Nothing, XmlSerializer writes no
    ''' Value element, so code reading the CG numbers must check for Nothing first.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficientValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Decimal rather than the Double used for the CG numbers, so the attribute text is parsed as
    ''' xs:decimal. A missing attribute leaves the field at 0.
    ''' </summary>
    Private defaultValueField As Decimal

    ''' <summary>
    ''' Like DefaultValue, this stays 0 when the attribute is absent, so an absent attribute cannot
    ''' be told apart from an explicit 0.
    ''' </summary>
    Private setValueField As Decimal

    Private selectField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte, so the attribute must hold a whole number from 0 to 255. Anything else, such as 300 or
    ''' 2.5, makes deserialization fail for the whole document.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    ''' <summary>
    ''' The limits are stored as text, not numbers. Any comparison with the Double CG values needs a
    ''' parse first, and text that is not a number is accepted here unchecked.
    ''' </summary>
    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' Holds the object reference itself. Assigning an existing Value object shares its CG numbers
    ''' with every other holder of that object instead of copying them.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficientValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficientValue)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Decimal
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Decimal)
            Me.setValueField = value
        End Set
    End Property

    ''' <summary>
    ''' The brackets let the VB keyword Select serve as a property name; the XML attribute is still
    ''' named Select.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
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
''' Six Double numbers for the coefficient, each stored as an XML attribute. Besides the typed
''' properties, they can be reached by name through GetPropertyValue and SetPropertyValue, which
''' suits callers that build the name at run time, e.g. "CG" &amp; 3 giving "CG3".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficientValue

    ''' <summary>
    ''' Each CG field is a Double that starts at 0, so a missing attribute reads as 0 rather than as
    ''' absent.
    ''' </summary>
    Private CG1Field As Double

    Private CG2Field As Double

    Private CG3Field As Double

    Private CG4Field As Double

    Private CG5Field As Double

    Private CG6Field As Double

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property

    ''' <summary>
    ''' Finds the public property of this type whose name equals PropName and returns its value as a
    ''' Double. The property list is fetched again by reflection on every read. If no name matches,
    ''' the Get ends without a Return and yields the Double default, 0, so a misspelled name looks
    ''' the same as a stored 0. Only CG1 to CG6 are usable keys: the two name-keyed properties need
    ''' an index argument, and GetValue is called without one.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), System.Runtime.CompilerServices.IndexerName("GetPropertyValue")> _
    Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double

        Get
            Dim PropValue As Double
            Dim PropertyList() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficientValue).GetProperties()
            For Each p As System.Reflection.PropertyInfo In PropertyList
                Dim Pname As String = p.Name.ToString
                If (PropName = Pname) Then
                    ' CType unboxes the Object that reflection returns; for the six CG properties
                    ' the boxed value is already a Double.
                    PropValue = CType(p.GetValue(Me, Nothing), Double)
                    Return PropValue
                End If
            Next
        End Get

    End Property

    ''' <summary>
    ''' Write-only counterpart: obj.SetPropertyValue("CG4") = 1.5 sets CG4 to 1.5. The loop keeps
    ''' scanning after a hit, but property names are unique, so at most one property is set. An
    ''' unknown name sets nothing and raises no error, so a typo leaves the old value in place.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double

        Set(ByVal value As Double)
            Dim PropertyList() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficientValue).GetProperties()
            For Each p As System.Reflection.PropertyInfo In PropertyList
                Dim Pname As String = p.Name.ToString
                If (PropName = Pname) Then
                    ' Goes through the CG property setter, not the field, so the assignment
                    ' follows the same path as a direct CG4 = value.
                    p.SetValue(Me, value, Nothing)
                End If
            Next
        End Set

    End Property
End Class

''' <summary>
''' Wrapper for the user gas 9 viscosity intercept. It has the same layout as the coefficient
''' wrapper but no DefaultValue, SetValue or Select. XmlSerializer skips unknown attributes by
''' default, so XML that carries those attributes on this element loses them on load.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas9ViscosityIntercept

    ''' <summary>
    ''' As with the coefficient, Nothing here means no Value element is written and there are no CG
    ''' numbers to read.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas9ViscosityInterceptValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte-typed like the coefficient's digit counts, so values outside 0 to 255 fail to load.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    Private maxValueField As String

    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas9ViscosityInterceptValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas9ViscosityInterceptValue)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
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
''' Intercept counterpart of the coefficient value class. It has six Double attributes and the same
''' name-keyed access, but reflects over its own type, so only this class's CG properties are found.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas9ViscosityInterceptValue

    Private CG1Field As Double

    Private CG2Field As Double

    Private CG3Field As Double

    Private CG4Field As Double

    Private CG5Field As Double

    Private CG6Field As Double

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property

    ''' <summary>
    ''' Same lookup as the coefficient value: an unknown name gives 0, and each read pays for a
    ''' fresh GetProperties call and a linear scan of the results.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), System.Runtime.CompilerServices.IndexerName("GetPropertyValue")> _
    Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double

        Get
            Dim PropValue As Double
            Dim PropertyList() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCustomGasesUserGas9ViscosityInterceptValue).GetProperties()
            For Each p As System.Reflection.PropertyInfo In PropertyList
                Dim Pname As String = p.Name.ToString
                If (PropName = Pname) Then
                    PropValue = CType(p.GetValue(Me, Nothing), Double)
                    Return PropValue
                End If
            Next
        End Get

    End Property

    ''' <summary>
    ''' Unknown names are ignored without error. For example, SetPropertyValue("CG7") = 2 changes
    ''' nothing, since only CG1 to CG6 exist.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double

        Set(ByVal value As Double)
            Dim PropertyList() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCustomGasesUserGas9ViscosityInterceptValue).GetProperties()
            For Each p As System.Reflection.PropertyInfo In PropertyList
                Dim Pname As String = p.Name.ToString
                If (PropName = Pname) Then
                    p.SetValue(Me, value, Nothing)
                End If
            Next
        End Set

    End Property
End Class

''' <summary>
''' Complete user gas 10 entry. The gas type, molecular weight and both viscosity settings are child
''' elements, and ParamID and DisplayName are attributes. The children are held by reference, so
''' assigning one instance's child to another makes them share it; Clone gives separate copies.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas10

    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas10GasType

    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas10MolecularWeight

    ''' <summary>
    ''' The gas 10 viscosity types are distinct classes from the gas 9 ones above, so a gas 9
    ''' coefficient or intercept object cannot be assigned here.
    ''' </summary>
    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficient

    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas10ViscosityIntercept

    Private paramIDField As String

    Private displayNameField As String

    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas10GasType
        Get
            Return Me.gasTypeField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10GasType)
            Me.gasTypeField = value
        End Set
    End Property

    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas10MolecularWeight
        Get
            Return Me.molecularWeightField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10MolecularWeight)
            Me.molecularWeightField = value
        End Set
    End Property

    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficient
        Get
            Return Me.viscosityCoefficientField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficient)
            Me.viscosityCoefficientField = value
        End Set
    End Property

    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas10ViscosityIntercept
        Get
            Return Me.viscosityInterceptField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10ViscosityIntercept)
            Me.viscosityInterceptField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns an independent copy. GasType and MolecularWeight get their own copies, built by
    ''' their own Clone methods. Both must be set, or calling Clone on Nothing
    ''' throws NullReferenceException.
    ''' </summary>
    Public Overloads Function Clone() As PreferenceGasCalculatorCustomGasesUserGas10
        ' Clone starts from an empty object and copies members one by one. Any member added to the
        ' class must also be listed here, or the copy leaves it Nothing.
        Dim lvObj As New PreferenceGasCalculatorCustomGasesUserGas10
        ' Strings are immutable, so sharing the DisplayName and ParamID references is enough for
        ' an independent copy.
        lvObj.DisplayName = [DisplayName]
        lvObj.GasType = GasType.Clone()
        lvObj.MolecularWeight = MolecularWeight.Clone()
        lvObj.ParamID = ParamID
        ' ViscosityCoefficient and ViscosityIntercept are copied through an XML round trip, so an
        ' edit made through one instance does not show in the other.
        lvObj.ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
        lvObj.ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)
        Return lvObj
    End Function
End Class

''' <summary>
''' Gas type selection for user gas 10: an array of ListValue choices plus string attributes BG1 to
''' BG13, display metadata and UserGas10NameLength. Every attribute here is a String, including
''' NoOfIntegers and NoofDecimals, which are Byte in the other wrappers. So the same attribute text
''' is checked as a number there but accepted as is here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas10GasType

    ''' <summary>
    ''' The array of choices. Clone calls ListValue.Clone without a check, so it must not be Nothing
    ''' when a copy is made.
    ''' </summary>
    Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas10GasTypeListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' BG1 to BG13 are plain strings with no checks. They can also be reached by name through
    ''' GetPropertyValue, e.g. "BG" &amp; n for n from 1 to 13.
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

    Private noOfIntegersField As String

    Private noofDecimalsField As String

    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' Kept as text, so a caller that uses it as a length must parse it and handle text that is not
    ''' a number.
    ''' </summary>
    Private UserGas10NameLengthField As String

    ''' <summary>
    ''' XmlElement with the name ListValue puts each choice directly inside the gas type element as
    ''' a repeated ListValue element, with no wrapping element around the array.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas10GasTypeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10GasTypeListValue())
            Me.listValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As String
        Get
            Return Me.bG1Field
        End Get
        Set(ByVal value As String)
            Me.bG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As String
        Get
            Return Me.bG2Field
        End Get
        Set(ByVal value As String)
            Me.bG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As String
        Get
            Return Me.bG3Field
        End Get
        Set(ByVal value As String)
            Me.bG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As String
        Get
            Return Me.bG4Field
        End Get
        Set(ByVal value As String)
            Me.bG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As String
        Get
            Return Me.bG5Field
        End Get
        Set(ByVal value As String)
            Me.bG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As String
        Get
            Return Me.bG6Field
        End Get
        Set(ByVal value As String)
            Me.bG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As String
        Get
            Return Me.bG7Field
        End Get
        Set(ByVal value As String)
            Me.bG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As String
        Get
            Return Me.bG8Field
        End Get
        Set(ByVal value As String)
            Me.bG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As String
        Get
            Return Me.bG9Field
        End Get
        Set(ByVal value As String)
            Me.bG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As String
        Get
            Return Me.bG10Field
        End Get
        Set(ByVal value As String)
            Me.bG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As String
        Get
            Return Me.bG11Field
        End Get
        Set(ByVal value As String)
            Me.bG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As String
        Get
            Return Me.bG12Field
        End Get
        Set(ByVal value As String)
            Me.bG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As String
        Get
            Return Me.bG13Field
        End Get
        Set(ByVal value As String)
            Me.bG13Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As String
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As String)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As String
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As String)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UserGas10NameLength() As String
        Get
            Return Me.UserGas10NameLengthField
        End Get
        Set(ByVal value As String)
            Me.UserGas10NameLengthField = value
        End Set
    End Property

    ''' <summary>
    ''' String version of the name lookup. Unlike the CG classes, it scans every property without
    ''' stopping and returns PropValue at the end. Only string properties work: naming ListValue
    ''' makes CType try to turn an array into a String, which throws InvalidCastException. A string
    ''' property that is Nothing returns Nothing, not String.Empty.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), System.Runtime.CompilerServices.IndexerName("GetPropertyValue")> _
    Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As String

        Get
            ' This initial String.Empty is what a caller gets back when no property name matches.
            Dim PropValue As String = String.Empty
            Dim PropertyList() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCustomGasesUserGas10GasType).GetProperties()
            For Each p As System.Reflection.PropertyInfo In PropertyList
                Dim Pname As String = p.Name.ToString

                If (PropName = Pname) Then
                    PropValue = CType(p.GetValue(Me, Nothing), String)
                End If

            Next

            Return PropValue
        End Get

    End Property

    ''' <summary>
    ''' Assigns a String to the named property: SetPropertyValue("BG5") = "x" sets BG5 and leaves
    ''' the rest unchanged. Unknown names are ignored. Naming ListValue makes PropertyInfo.SetValue
    ''' throw ArgumentException, because a String cannot be stored in the array property.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As String

        Set(ByVal value As String)
            Dim PropertyList() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCustomGasesUserGas10GasType).GetProperties()
            For Each p As System.Reflection.PropertyInfo In PropertyList
                Dim Pname As String = p.Name.ToString
                If (PropName = Pname) Then
                    p.SetValue(Me, value, Nothing)
                End If
            Next
        End Set

    End Property

    ''' <summary>
    ''' Copies the gas type into a new object. Strings and String-typed counts are shared
    ''' references, which is enough because strings are immutable; ListValue needs separate
    ''' handling, shown below.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas10GasType
        Dim lvObj As New PreferenceGasCalculatorCustomGasesUserGas10GasType
        lvObj.BG1 = Me.BG1
        lvObj.BG10 = Me.BG10
        lvObj.BG11 = Me.BG11
        lvObj.BG12 = Me.BG12
        lvObj.BG13 = Me.BG13
        lvObj.BG2 = Me.BG2
        lvObj.BG3 = Me.BG3
        lvObj.BG4 = Me.BG4
        lvObj.BG5 = Me.BG5
        lvObj.BG6 = Me.BG6
        lvObj.BG7 = Me.BG7
        lvObj.BG8 = Me.BG8
        lvObj.BG9 = Me.BG9
        lvObj.Datatype = Me.Datatype
        lvObj.DisplayName = Me.DisplayName
        ' Array.Clone makes a new array holding the same ListValue objects. Replacing or
        ' reordering entries in the copy leaves the original alone, but editing an entry's
        ' DisplayName changes it in both. This line throws NullReferenceException if ListValue is
        ' Nothing.
        lvObj.ListValue = CType(Me.ListValue.Clone(), PreferenceGasCalculatorCustomGasesUserGas10GasTypeListValue())
        lvObj.MaxValue = MaxValue
        lvObj.MinValue = MinValue
        lvObj.NoofDecimals = NoofDecimals
        lvObj.NoOfIntegers = NoOfIntegers
        lvObj.ParamID = ParamID
        lvObj.Select = Me.Select
        lvObj.UserGas10NameLength = UserGas10NameLength
        Return lvObj
    End Function
End Class

''' <summary>
''' One selectable choice of the gas type: an ID and display text, both XML attributes. The parent's
''' Clone shares these objects between the original and the copy.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas10GasTypeListValue

    Private listValueIDField As String

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set(ByVal value As String)
            Me.listValueIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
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
''' Molecular weight setting for user gas 10. It has the same attributes as the viscosity intercept
''' wrapper, plus a Clone method used by the user gas 10 Clone.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas10MolecularWeight

    Private valueField As PreferenceGasCalculatorCustomGasesUserGas10MolecularWeightValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte here, as in the other numeric wrappers, so this element rejects digit counts outside 0
    ''' to 255 while the gas type accepts any text for them.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    Private maxValueField As String

    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas10MolecularWeightValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10MolecularWeightValue)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the metadata and makes a separate copy of Value through its own Clone, so the copy's
    ''' CG numbers can change without touching the original. Value must be set, or Me.Value.Clone()
    ''' throws NullReferenceException. Every user gas 10 Clone passes through here.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas10MolecularWeight
        Dim lvObj As New PreferenceGasCalculatorCustomGasesUserGas10MolecularWeight
        ' Strings are shared as immutable references and the Byte counts are copied by value, so
        ' only Value needs a separate copy.
        lvObj.Datatype = Me.Datatype
        lvObj.DisplayName = Me.DisplayName
        lvObj.MaxValue = Me.MaxValue
        lvObj.MinValue = Me.MinValue
        lvObj.NoofDecimals = Me.NoofDecimals
        lvObj.NoOfIntegers = Me.NoOfIntegers
        lvObj.ParamID = Me.ParamID
        lvObj.UnitID = Me.UnitID
        lvObj.Value = Me.Value.Clone()
        Return lvObj
    End Function
End Class

''' <summary>
''' Six Double attributes for the molecular weight, with the same name-keyed access as the gas 9
''' value classes and a Clone that copies all six numbers.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas10MolecularWeightValue

    Private CG1Field As Double

    Private CG2Field As Double

    Private CG3Field As Double

    Private CG4Field As Double

    Private CG5Field As Double

    Private CG6Field As Double

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property

    ''' <summary>
    ''' Same lookup as the gas 9 value classes. For example, after SetPropertyValue("CG1") = 28.0,
    ''' GetPropertyValue("CG1") returns 28.0, while a name that matches no property returns 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), System.Runtime.CompilerServices.IndexerName("GetPropertyValue")> _
    Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double

        Get
            Dim PropValue As Double
            Dim PropertyList() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCustomGasesUserGas10MolecularWeightValue).GetProperties()
            For Each p As System.Reflection.PropertyInfo In PropertyList
                Dim Pname As String = p.Name.ToString
                If (PropName = Pname) Then
                    PropValue = CType(p.GetValue(Me, Nothing), Double)
                    Return PropValue
                End If
            Next
        End Get

    End Property

    ''' <summary>
    ''' Unknown names are ignored without error, as in the other value classes, so a misspelled name
    ''' leaves every CG value as it was.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double

        Set(ByVal value As Double)
            Dim PropertyList() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCustomGasesUserGas10MolecularWeightValue).GetProperties()
            For Each p As System.Reflection.PropertyInfo In PropertyList
                Dim Pname As String = p.Name.ToString
                If (PropName = Pname) Then
                    p.SetValue(Me, value, Nothing)
                End If
            Next
        End Set

    End Property

    ''' <summary>
    ''' Copies the six Doubles by value, so the result shares nothing with the original. This is the
    ''' innermost step of the user gas 10 Clone. The CG properties are copied by name one at a time,
    ''' so a new CG property must be added here as well.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas10MolecularWeightValue
        Dim lvObj As New PreferenceGasCalculatorCustomGasesUserGas10MolecularWeightValue
        lvObj.CG1 = Me.CG1
        lvObj.CG2 = Me.CG2
        lvObj.CG3 = Me.CG3
        lvObj.CG4 = Me.CG4
        lvObj.CG5 = Me.CG5
        lvObj.CG6 = Me.CG6
        Return lvObj
    End Function
End Class
