' Holds the viscosity coefficient and intercept of custom user gas 10 as XML-serializable classes.
' Each of the two wrappers carries descriptive XML attributes (ID, unit, display name, data type,
' digit counts, limits) plus a Value child element holding six Double constants CG1 to CG6. The
' two Value classes add a name-keyed default indexer and a write-only setter that find a CG
' property by reflection, so callers can address a constant by a name string such as "CG3" instead
' of naming each property in code. System.Reflection is imported for those lookups.
Imports System.Reflection

''' <summary>
''' Serializable permits runtime serialization of the fields; AnonymousType:=True makes
''' XmlSerializer treat this as an inline type of its parent element rather than a named schema
''' type; DesignerCategory("code") keeps Visual Studio from opening the class in a designer.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficient

    ''' <summary>
    ''' Not marked as an attribute, so it is written as a child element named Value; it stays
    ''' Nothing until assigned, and XmlSerializer then omits the element.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficientValue
    Private paramIDField As String
    Private unitIDField As String
    Private displayNameField As String
    ''' <summary>
    ''' DefaultValue and SetValue are Decimal, unlike the Double CG constants, so their decimal
    ''' digits survive the XML round trip exactly; both stay 0 when the attribute is absent from the
    ''' input.
    ''' </summary>
    Private defaultValueField As Decimal
    Private setValueField As Decimal
    Private selectField As String
    Private datatypeField As String
    ''' <summary>
    ''' Byte fields limit the digit counts to 0 to 255; attribute text that does not parse as an
    ''' unsigned byte makes deserialization fail.
    ''' </summary>
    Private noOfIntegersField As Byte
    Private noofDecimalsField As Byte
    ''' <summary>
    ''' The limits are kept as text, so nothing here compares them with SetValue; a caller must
    ''' parse them before any range check.
    ''' </summary>
    Private maxValueField As String
    Private minValueField As String

    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficientValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficientValue)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' ParamID and the other XmlAttribute properties are written as attributes of this wrapper's
    ''' element, each under its property name.
    ''' </summary>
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

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Decimal
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Decimal)
            Me.setValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Select is a Visual Basic keyword; the XML attribute is still named Select.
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

''' <summary>
''' Same serialization attributes as the wrapper; this class is the Value child and holds only the
''' six constants and the name-based accessors.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficientValue

    ''' <summary>
    ''' CG1 to CG6 are written as attributes of the Value element under the same names.
    ''' </summary>
    Private CG1Field As Double
    Private CG2Field As Double
    Private CG3Field As Double
    Private CG4Field As Double
    Private CG5Field As Double
    Private CG6Field As Double

    ''' <summary>
    ''' Default indexer: obj("CG3") walks every public property of this class by reflection and
    ''' returns the one whose name equals PropName, converted with CDbl. Names are compared with the
    ''' = operator, so case handling follows the project's Option Compare setting. If nothing
    ''' matches, the Get ends without a Return and yields 0.0, so obj("CG7") gives 0 rather than an
    ''' error.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' GetType of this class itself, not Me.GetType, so properties added by a derived class
            ' are never searched.
            For Each propInfo As PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficientValue).GetProperties()
                Dim currentName As String = propInfo.Name.ToString()
                If PropName = currentName Then
                    ' The empty object array passes no index arguments, which matches the
                    ' parameterless CG properties.
                    Return CDbl(propInfo.GetValue(Me, New Object() {}))
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Write-only counterpart of the indexer: obj.SetPropertyValue("CG2") = 1.5 finds CG2 by
    ''' reflection and stores 1.5 in it; an unmatched name such as "CG7" changes nothing and raises
    ''' no error. Values are read back through the default indexer, since this property has no Get.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            For Each propInfo As PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas10ViscosityCoefficientValue).GetProperties()
                Dim currentName As String = propInfo.Name.ToString()
                ' The loop does not stop at a match; it finishes scanning the remaining
                ' properties, none of which can match again because property names within the
                ' class are distinct.
                If PropName = currentName Then propInfo.SetValue(Me, value, New Object() {})
            Next
        End Set
    End Property

    ''' <summary>
    ''' Plain backing-field accessors; these are the properties the reflection loops above find by
    ''' name.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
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
''' Intercept counterpart of the coefficient wrapper: same descriptive attributes but no
''' DefaultValue, SetValue or Select, so its XML element carries none of those attributes.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas10ViscosityIntercept

    Private valueField As PreferenceGasCalculatorCustomGasesUserGas10ViscosityInterceptValue
    Private paramIDField As String
    Private unitIDField As String
    Private displayNameField As String
    Private datatypeField As String
    Private noOfIntegersField As Byte
    Private noofDecimalsField As Byte
    ''' <summary>
    ''' Limits kept as text, as in the coefficient wrapper.
    ''' </summary>
    Private maxValueField As String
    Private minValueField As String

    ''' <summary>
    ''' Child element holding the intercept's six CG constants; Nothing until assigned or read from
    ''' XML.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas10ViscosityInterceptValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10ViscosityInterceptValue)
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

<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas10ViscosityInterceptValue

    Private CG1Field As Double
    Private CG2Field As Double
    Private CG3Field As Double
    Private CG4Field As Double
    Private CG5Field As Double
    Private CG6Field As Double

    ''' <summary>
    ''' Same reflection lookup as the coefficient Value class but bound to this type: obj("CG1")
    ''' returns CG1, and an unknown name returns 0.0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Searches this class's own properties only, so a derived type's extra properties are
            ' not found.
            For Each propInfo As PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas10ViscosityInterceptValue).GetProperties()
                Dim currentName As String = propInfo.Name.ToString()
                If PropName = currentName Then
                    Return CDbl(propInfo.GetValue(Me, New Object() {}))
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' obj.SetPropertyValue("CG6") = 2.0 stores 2.0 in CG6; names that match no property are
    ''' silently ignored.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            For Each propInfo As PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas10ViscosityInterceptValue).GetProperties()
                Dim currentName As String = propInfo.Name.ToString()
                If PropName = currentName Then propInfo.SetValue(Me, value, New Object() {})
            Next
        End Set
    End Property

    ''' <summary>
    ''' CG1 to CG6 carry the same names as the coefficient constants, so the same name strings
    ''' address matching constants in both Value classes.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property
End Class
