' Models the XML-serializable preferences for one custom gas entry (UserGas5) of the gas
' calculator, plus the viscosity coefficient and intercept parameter types for UserGas4. Each
' parameter class pairs a value with attribute metadata such as ParamID, UnitID, DisplayName,
' datatype, digit counts and min/max bounds. XmlSerializer writes properties marked XmlAttribute
' as attributes and the rest as child elements. Clone calls chain downward: the gas entry clones
' its gas type and molecular weight, and those clone their list array and six CG values. Several
' classes also get or set a property by its name string, such as "CG3" or "BG7", through
' reflection.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

#Region "UserGas5"

''' <summary>
''' Root object of one custom gas entry: four parameter objects serialized as child elements, plus
''' ParamID and DisplayName as attributes. AnonymousType:=True maps the class to an unnamed schema
''' type nested in its element, so the class name never appears in the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas5

    ''' <summary>
    ''' The four object fields below stay Nothing until deserialization or a caller assigns them;
    ''' Clone depends on the first two being set.
    ''' </summary>
    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas5GasType

    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas5MolecularWeight

    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficient

    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas5ViscosityIntercept

    Private paramIDField As String

    Private displayNameField As String

    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas5GasType
        Get
            Return Me.gasTypeField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas5GasType)
            Me.gasTypeField = value
        End Set
    End Property

    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas5MolecularWeight
        Get
            Return Me.molecularWeightField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas5MolecularWeight)
            Me.molecularWeightField = value
        End Set
    End Property

    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficient
        Get
            Return Me.viscosityCoefficientField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficient)
            Me.viscosityCoefficientField = value
        End Set
    End Property

    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas5ViscosityIntercept
        Get
            Return Me.viscosityInterceptField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas5ViscosityIntercept)
            Me.viscosityInterceptField = value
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

    ''' <summary>
    ''' Builds an independent copy of the entry so it can be edited without touching the original.
    ''' GasType and MolecularWeight must not be Nothing, because Clone is called on them directly
    ''' and a Nothing value raises NullReferenceException. The two viscosity parameters are copied
    ''' through Preference.CopyOf instead.
    ''' </summary>
    Public Function [Clone]() As PreferenceGasCalculatorCustomGasesUserGas5

        Dim newObj As New PreferenceGasCalculatorCustomGasesUserGas5

        With newObj
            ' ParamID and DisplayName are strings, which are immutable, so assigning the same
            ' reference gives the copy its own value in practice.
            .DisplayName = Me.DisplayName
            .GasType = Me.GasType.Clone
            .MolecularWeight = Me.MolecularWeight.Clone
            .ParamID = Me.ParamID
            ' Any Nothing handling for the viscosity parameters rests on Preference.CopyOf, not on
            ' this method.
            .ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
            .ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)
        End With

        Return newObj
    End Function

End Class

''' <summary>
''' Selectable gas-type parameter: a list of ListValue options, thirteen BG string attributes, a
''' Select value and numeric-format limits. All of these except the list are kept as plain text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas5GasType

    ''' <summary>
    ''' Holds the selectable options; Clone copies this array but not the ListValue objects in it.
    ''' </summary>
    Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas5GasTypeListValue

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

    Private noOfIntegersField As String

    Private noofDecimalsField As String

    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' Stored as text like the other limits; nothing in this class parses it or checks a name
    ''' against it.
    ''' </summary>
    Private UserGas5NameLengthField As String

    ''' <summary>
    ''' Default indexed property, so gasType("BG3") returns the BG3 string. It scans every public
    ''' property of the type and compares names with =. With no Exit For, a match is still followed
    ''' by a scan of the rest of the list. An unknown name leaves returnValue at String.Empty, so a
    ''' misspelled name looks the same as an empty attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default ReadOnly Property GetPropertyValue(ByVal PropName As String) As String
        Get
            Dim returnValue As String = String.Empty
            Dim prop As Reflection.PropertyInfo
            Dim propName1 As String

            ' GetProperties runs again on every lookup, so each call pays the full reflection
            ' cost; callers in a tight loop should read the typed property instead.
            For Each prop In GetType(PreferenceGasCalculatorCustomGasesUserGas5GasType).GetProperties
                propName1 = prop.Name.ToString

                If PropName = propName1 Then
                    ' Only the String-valued properties work here. ListValue is an array that CStr
                    ' cannot convert, which raises InvalidCastException. GetPropertyValue and
                    ' SetPropertyValue themselves are indexed, so GetValue with no index fails for
                    ' them.
                    returnValue = CStr(prop.GetValue(Me, Nothing))
                End If
            Next
            Return returnValue
        End Get
    End Property

    ''' <summary>
    ''' Name-based setter, used as gasType.SetPropertyValue("MaxValue") = "50". An unknown name
    ''' matches nothing and the call does nothing without raising an error, so typos go unnoticed.
    ''' </summary>
    WriteOnly Property SetPropertyValue(ByVal PropName As String) As String
        Set(ByVal value As String)
            Dim prop As Reflection.PropertyInfo
            Dim propName1 As String

            For Each prop In GetType(PreferenceGasCalculatorCustomGasesUserGas5GasType).GetProperties
                propName1 = prop.Name.ToString

                If PropName = propName1 Then
                    ' PropertyInfo.SetValue does not convert types. The String value fits every
                    ' String property, but naming ListValue raises ArgumentException.
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' XmlElement on an array makes each option a repeated ListValue child placed directly under
    ''' the gas-type element, with no wrapping collection element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas5GasTypeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas5GasTypeListValue())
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
    Public Property BG1() As String
        Get
            Return Me.bG1Field
        End Get
        Set(ByVal value As String)
            Me.bG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As String
        Get
            Return Me.bG2Field
        End Get
        Set(ByVal value As String)
            Me.bG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As String
        Get
            Return Me.bG3Field
        End Get
        Set(ByVal value As String)
            Me.bG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As String
        Get
            Return Me.bG4Field
        End Get
        Set(ByVal value As String)
            Me.bG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As String
        Get
            Return Me.bG5Field
        End Get
        Set(ByVal value As String)
            Me.bG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As String
        Get
            Return Me.bG6Field
        End Get
        Set(ByVal value As String)
            Me.bG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As String
        Get
            Return Me.bG7Field
        End Get
        Set(ByVal value As String)
            Me.bG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As String
        Get
            Return Me.bG8Field
        End Get
        Set(ByVal value As String)
            Me.bG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As String
        Get
            Return Me.bG9Field
        End Get
        Set(ByVal value As String)
            Me.bG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As String
        Get
            Return Me.bG10Field
        End Get
        Set(ByVal value As String)
            Me.bG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As String
        Get
            Return Me.bG11Field
        End Get
        Set(ByVal value As String)
            Me.bG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As String
        Get
            Return Me.bG12Field
        End Get
        Set(ByVal value As String)
            Me.bG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As String
        Get
            Return Me.bG13Field
        End Get
        Set(ByVal value As String)
            Me.bG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Brackets escape the VB keyword Select; the XML attribute name is still Select.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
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
    ''' Unlike the Byte-typed NoOfIntegers of the parameter classes below, this one is a String. Any
    ''' text loads without a numeric parse, and consumers must convert and validate it themselves.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As String
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As String)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As String
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As String)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UserGas5NameLength() As String
        Get
            Return Me.UserGas5NameLengthField
        End Get
        Set(ByVal value As String)
            Me.UserGas5NameLengthField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every attribute and the option list into a new gas type. The strings can be shared
    ''' because they are immutable. ListValue must not be Nothing, since its Clone is called
    ''' directly.
    ''' </summary>
    Public Function [Clone]() As PreferenceGasCalculatorCustomGasesUserGas5GasType

        Dim newObj As New PreferenceGasCalculatorCustomGasesUserGas5GasType

        With newObj
            .BG1 = Me.BG1
            .BG10 = Me.BG10
            .BG11 = Me.BG11
            .BG12 = Me.BG12
            .BG13 = Me.BG13
            .BG2 = Me.BG2
            .BG3 = Me.BG3
            .BG4 = Me.BG4
            .BG5 = Me.BG5
            .BG6 = Me.BG6
            .BG7 = Me.BG7
            .BG8 = Me.BG8
            .BG9 = Me.BG9
            .Datatype = Me.Datatype
            .DisplayName = Me.DisplayName
            ' Array.Clone is shallow: the copy gets a new array of the same ListValue objects.
            ' Replacing an element in the copy's array leaves the original alone, but changing an
            ' item's DisplayName through the copy also changes it in the original. DirectCast is
            ' needed because Array.Clone returns Object, and Option Strict forbids the implicit
            ' narrowing.
            .ListValue = DirectCast(Me.ListValue.Clone, PreferenceGasCalculatorCustomGasesUserGas5GasTypeListValue())
            .MaxValue = Me.MaxValue
            .MinValue = Me.MinValue
            .NoofDecimals = Me.NoofDecimals
            .NoOfIntegers = Me.NoOfIntegers
            .ParamID = Me.ParamID
            .Select = Me.Select
            .UserGas5NameLength = Me.UserGas5NameLength
        End With

        Return newObj
    End Function

End Class

''' <summary>
''' One selectable option, an ID and a display text, both written as attributes. The class has no
''' Clone, which is why a cloned gas type shares these instances with its source.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas5GasTypeListValue

    Private listValueIDField As String

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set(ByVal value As String)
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

End Class

''' <summary>
''' Molecular weight parameter: a nested Value element holding six CG numbers, plus unit, display
''' and numeric-format metadata as attributes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas5MolecularWeight

    ''' <summary>
    ''' Serialized as a child Value element because the property has no XmlAttribute; Clone requires
    ''' it to be set.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas5MolecularWeightValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte attributes accept only 0–255. An attribute outside that range or not numeric makes
    ''' XmlSerializer fail the whole deserialization. When the attribute is absent, the field stays
    ''' 0.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    ''' <summary>
    ''' Bounds are kept as text; neither this class nor its Value checks the CG numbers against
    ''' them.
    ''' </summary>
    Private maxValueField As String

    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas5MolecularWeightValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas5MolecularWeightValue)
            Me.valueField = value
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
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the metadata and deep-copies Value through its own Clone. Value must not be Nothing,
    ''' or the call raises NullReferenceException.
    ''' </summary>
    Public Function [Clone]() As PreferenceGasCalculatorCustomGasesUserGas5MolecularWeight
        Dim newObj As New PreferenceGasCalculatorCustomGasesUserGas5MolecularWeight

        With newObj
            .Datatype = Me.Datatype
            .DisplayName = Me.DisplayName
            .MaxValue = Me.MaxValue
            .MinValue = Me.MinValue
            .NoofDecimals = Me.NoofDecimals
            .NoOfIntegers = Me.NoOfIntegers
            .ParamID = Me.ParamID
            .UnitID = Me.UnitID
            .Value = Me.Value.Clone
        End With

        Return newObj

    End Function
End Class

''' <summary>
''' Six Double attributes CG1–CG6, plus name-based access through reflection. Because Doubles are
''' value types, cloning gives a fully independent copy.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas5MolecularWeightValue

    Private cG1Field As Double

    Private cG2Field As Double

    Private cG3Field As Double

    Private cG4Field As Double

    Private cG5Field As Double

    Private cG6Field As Double

    ''' <summary>
    ''' Default indexed property, so value("CG2") returns CG2; if CG2 holds 28.0, the result is
    ''' 28.0. Unlike the gas-type version, the loop exits at the first match. An unknown name
    ''' returns the Double default 0.0, which callers cannot tell apart from a stored zero.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim returnValue As Double
            Dim prop As Reflection.PropertyInfo
            Dim propName1 As String

            For Each prop In GetType(PreferenceGasCalculatorCustomGasesUserGas5MolecularWeightValue).GetProperties
                propName1 = prop.Name.ToString

                If PropName = propName1 Then
                    ' Meant for the CG properties. Naming an indexed property such as
                    ' GetPropertyValue fails in GetValue, because no index argument is passed.
                    returnValue = CDbl(prop.GetValue(Me, Nothing))
                    Exit For
                End If
            Next
            Return returnValue
        End Get
    End Property

    ''' <summary>
    ''' Name-based setter, used as value.SetPropertyValue("CG4") = 1.5. The boxed Double matches the
    ''' CG properties exactly, so no conversion is needed. An unknown name does nothing without
    ''' raising an error.
    ''' </summary>
    WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim prop As Reflection.PropertyInfo
            Dim propName1 As String

            For Each prop In GetType(PreferenceGasCalculatorCustomGasesUserGas5MolecularWeightValue).GetProperties
                propName1 = prop.Name.ToString

                If PropName = propName1 Then
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.cG1Field
        End Get
        Set(ByVal value As Double)
            Me.cG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.cG2Field
        End Get
        Set(ByVal value As Double)
            Me.cG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.cG3Field
        End Get
        Set(ByVal value As Double)
            Me.cG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.cG4Field
        End Get
        Set(ByVal value As Double)
            Me.cG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.cG5Field
        End Get
        Set(ByVal value As Double)
            Me.cG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG6() As Double
        Get
            Return Me.cG6Field
        End Get
        Set(ByVal value As Double)
            Me.cG6Field = value
        End Set
    End Property

    ''' <summary>
    ''' All six fields are Doubles copied by value, so later edits to either object never affect the
    ''' other.
    ''' </summary>
    Public Function [Clone]() As PreferenceGasCalculatorCustomGasesUserGas5MolecularWeightValue
        Dim newObj As New PreferenceGasCalculatorCustomGasesUserGas5MolecularWeightValue

        With newObj
            .CG1 = Me.CG1
            .CG2 = Me.CG2
            .CG3 = Me.CG3
            .CG4 = Me.CG4
            .CG5 = Me.CG5
            .CG6 = Me.CG6
        End With

        Return newObj
    End Function
End Class

#End Region

''' <summary>
''' UserGas4 viscosity coefficient parameter. Beyond the usual metadata, it carries Decimal
''' DefaultValue and SetValue attributes and a Select string. No Clone is defined for this class
''' here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficient

    Private valueField As PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficientValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' Read from the attribute text as an XML decimal; when the attribute is missing, the field
    ''' stays 0.
    ''' </summary>
    Private defaultValueField As Decimal

    Private setValueField As Decimal

    Private selectField As String

    Private datatypeField As String

    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    Private maxValueField As String

    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficientValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficientValue)
            Me.valueField = value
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
    Public Property DefaultValue() As Decimal
        Get
            Return Me.defaultValueField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultValueField = value
        End Set
    End Property

    ''' <summary>
    ''' A stored Decimal attribute; it has nothing to do with PropertyInfo.SetValue, which the
    ''' reflection setters call.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Decimal
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Decimal)
            Me.setValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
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

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

End Class

Partial Public Class PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficientValue
    ''' <summary>
    ''' Assigns a Double to a property of the coefficient's Value by name. It scans every public
    ''' property the type exposes. A match must be Double-typed, since PropertyInfo.SetValue will
    ''' not convert the boxed Double to another type and raises ArgumentException otherwise. An
    ''' unknown name does nothing without raising an error.
    ''' </summary>
    WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim prop As Reflection.PropertyInfo
            Dim propName1 As String

            For Each prop In GetType(PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficientValue).GetProperties
                propName1 = prop.Name.ToString

                If PropName = propName1 Then
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

End Class

''' <summary>
''' UserGas4 viscosity intercept parameter: a nested Value element with the same unit, display and
''' format attributes as the coefficient, but without DefaultValue, SetValue or Select.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.SerializableAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas4ViscosityIntercept

    Private valueField As PreferenceGasCalculatorCustomGasesUserGas4ViscosityInterceptValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private datatypeField As String

    ''' <summary>
    ''' As with the molecular weight, the Byte digit counts must parse as 0–255, or deserialization
    ''' fails.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    Private maxValueField As String

    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas4ViscosityInterceptValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas4ViscosityInterceptValue)
            Me.valueField = value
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
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

End Class

Partial Public Class PreferenceGasCalculatorCustomGasesUserGas4ViscosityInterceptValue
    ''' <summary>
    ''' Same reflection setter as the coefficient's, such as intercept.Value.SetPropertyValue(name)
    ''' = 0.25. The named property must be Double-typed, or PropertyInfo.SetValue raises
    ''' ArgumentException. A name with no match does nothing without raising an error. The property
    ''' list is fetched again on every call.
    ''' </summary>
    WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim prop As Reflection.PropertyInfo
            Dim propName1 As String

            For Each prop In GetType(PreferenceGasCalculatorCustomGasesUserGas4ViscosityInterceptValue).GetProperties
                propName1 = prop.Name.ToString

                If PropName = propName1 Then
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

End Class
