' Defines XML-serializable settings objects for Custom3 and Custom4 gas calculator entries. Value
' classes carry thirteen Double attributes, BG1 to BG13, and the balance-gas class carries
' thirteen Boolean attributes with the same names. The wrapper classes put ParamID, Datatype,
' digit counts and string bounds around a nested Value element, and Custom4 groups a balance-gas
' object, an inspiratory wrapper and an expiratory wrapper with molecular-weight and viscosity
' strings. Code that only knows a BG name at run time reads through the default indexer,
' obj("BG4"), and writes through SetPropertyValue("BG4") = x; both search the type's public
' properties by reflection. Clone copies the scalar fields and replaces each child reference with
' the result of that child's Clone, so every child must be set before cloning.
Option Explicit On

''' <summary>
''' Custom3 InspiratoryValue Class
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom3InspiratoryValue

    ''' <summary>
    ''' BG1 through BG13 are plain Double attributes with no range check in this class, and a new
    ''' instance starts with all thirteen at 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double

    ''' <summary>
    ''' Set the value in Custom3Inspiratory class using pass the valuename
    ''' </summary>
    ''' <value>PropName is Custom3Inspiratory property name</value>
    ''' <returns>Set the value in Custom3Inspiratory</returns>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            ' Scans every public property of this type and writes value into each one whose name
            ' equals PropName, so SetPropertyValue("BG5") = 2.5 changes BG5 to 2.5 and leaves the
            ' other twelve as they were. A name that matches nothing ends the loop with no change
            ' and no error, so a misspelled name loses the write silently.
            For Each _proInfo As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom3InspiratoryValue).GetProperties
                Dim _paramName As String = _proInfo.Name.ToString()
                ' The Visual Basic = operator compares the strings here, so its case sensitivity
                ' follows the project's Option Compare setting.
                If PropName = _paramName Then
                    ' Passing Nothing as the index argument suits the non-indexed BG properties;
                    ' the Double is boxed for the reflection call.
                    _proInfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property


    ''' <summary>
    ''' Get the value from Custom3Inspiratory class using pass the valuename
    ''' </summary>
    ''' <value>PropName is Custom3Inspiratory property name</value>
    ''' <returns>Get the value</returns>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' As the Default member it lets callers write obj("BG3"), and each read repeats the
            ' same linear reflection scan over all public properties.
            For Each _proInfo As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom3InspiratoryValue).GetProperties
                Dim _paramName As String = _proInfo.Name.ToString()
                ' Returns on the first match. If no property matches, the getter ends without a
                ' Return and Visual Basic yields the Double default, so obj("XYZ") gives 0 and
                ' cannot be told apart from a stored 0.
                If PropName = _paramName Then
                    Return CType(_proInfo.GetValue(Me, Nothing), Double)
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' This is used to clone object
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom3InspiratoryValue
        ' Builds a new instance and copies all thirteen numbers. Doubles are value types, so later
        ' edits to either object do not reach the other.
        Dim valueCustom3Inspiratory As New PreferenceGasCalculatorCalculatorCustom3InspiratoryValue

        valueCustom3Inspiratory.BG1 = Me.BG1
        valueCustom3Inspiratory.BG2 = Me.BG2
        valueCustom3Inspiratory.BG3 = Me.BG3
        valueCustom3Inspiratory.BG4 = Me.BG4
        valueCustom3Inspiratory.BG5 = Me.BG5
        valueCustom3Inspiratory.BG6 = Me.BG6
        valueCustom3Inspiratory.BG7 = Me.BG7
        valueCustom3Inspiratory.BG8 = Me.BG8
        valueCustom3Inspiratory.BG9 = Me.BG9
        valueCustom3Inspiratory.BG10 = Me.BG10
        valueCustom3Inspiratory.BG11 = Me.BG11
        valueCustom3Inspiratory.BG12 = Me.BG12
        valueCustom3Inspiratory.BG13 = Me.BG13
        Return valueCustom3Inspiratory
    End Function

End Class

''' <summary>
''' Custom3Expiratory class
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorCustom3Expiratory

    ''' <summary>
    ''' Value has no XmlAttribute, so it is written as a child element holding the thirteen BG
    ''' numbers, while the six members below are attributes of this element.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom3ExpiratoryValue

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String

    ''' <summary>
    ''' NoOfIntegers and NoofDecimals are Bytes and can only hold 0 to 255.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte

    ''' <summary>
    ''' MaxValue and MinValue are kept as text. Nothing in this class parses them or checks the BG
    ''' numbers against them.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String

    ''' <summary>
    ''' This is used to clone object
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom3Expiratory
        ' Copies the metadata first: strings are immutable, so sharing them is harmless, and Bytes
        ' are copied by value.
        Dim gasExpiratory As New PreferenceGasCalculatorCalculatorCustom3Expiratory

        gasExpiratory.Datatype = Me.Datatype
        gasExpiratory.MaxValue = Me.MaxValue
        gasExpiratory.MinValue = Me.MinValue
        gasExpiratory.NoofDecimals = Me.NoofDecimals
        gasExpiratory.NoOfIntegers = Me.NoOfIntegers
        gasExpiratory.ParamID = Me.ParamID
        ' Replaces Value with its own Clone, a fresh Custom3ExpiratoryValue, so editing the copy's
        ' numbers leaves the source untouched. If Value is Nothing, this line throws a
        ' NullReferenceException.
        gasExpiratory.Value = Me.Value.Clone

        Return gasExpiratory
    End Function

End Class

''' <summary>
''' Custom3Expiratory ValueClass
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCalculatorCustom3ExpiratoryValue

    ''' <summary>
    ''' Same thirteen-Double layout as the Custom3 inspiratory value class, with each BG number
    ''' written as an XML attribute of the Value element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double

    ''' <summary>
    ''' Set the value in Custom3Expiratory class using pass the valuename
    ''' </summary>
    ''' <value>PropName is Custom3Expiratory property name</value>
    ''' <returns>Set the value in Custom3Expiratory</returns>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            ' Writes value into the property named by PropName, for example
            ' SetPropertyValue("BG13") = 1.2 sets BG13 to 1.2. An unknown name changes nothing.
            For Each _proInfo As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom3ExpiratoryValue).GetProperties
                Dim _paramName As String = _proInfo.Name.ToString()
                If PropName = _paramName Then
                    _proInfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property


    ''' <summary>
    ''' Get the value from Custom3Expiratory class using pass the valuename
    ''' </summary>
    ''' <value>PropName is Custom3Expiratory property name</value>
    ''' <returns>Get the value</returns>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            For Each _proInfo As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom3ExpiratoryValue).GetProperties
                Dim _paramName As String = _proInfo.Name.ToString()
                ' Returns on the first match. An unknown name makes the getter fall through to the
                ' Double default, 0.
                If PropName = _paramName Then
                    Return CType(_proInfo.GetValue(Me, Nothing), Double)
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' This is used to clone object
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom3ExpiratoryValue
        ' Builds a new value object with all thirteen Doubles copied. This makes the Custom3
        ' expiratory wrapper's Clone a full copy.
        Dim valueCustom3Expiratory As New PreferenceGasCalculatorCalculatorCustom3ExpiratoryValue

        valueCustom3Expiratory.BG1 = Me.BG1
        valueCustom3Expiratory.BG2 = Me.BG2
        valueCustom3Expiratory.BG3 = Me.BG3
        valueCustom3Expiratory.BG4 = Me.BG4
        valueCustom3Expiratory.BG5 = Me.BG5
        valueCustom3Expiratory.BG6 = Me.BG6
        valueCustom3Expiratory.BG7 = Me.BG7
        valueCustom3Expiratory.BG8 = Me.BG8
        valueCustom3Expiratory.BG9 = Me.BG9
        valueCustom3Expiratory.BG10 = Me.BG10
        valueCustom3Expiratory.BG11 = Me.BG11
        valueCustom3Expiratory.BG12 = Me.BG12
        valueCustom3Expiratory.BG13 = Me.BG13
        Return valueCustom3Expiratory
    End Function

End Class

''' <summary>
''' Holds one Custom4 entry. The molecular-weight and viscosity figures are stored as strings, and
''' the three child objects come from the classes below.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorCustom4
    ''' <summary>
    ''' MolecularWeight, ViscosityCoefficient and ViscosityIntercept are plain strings; no parsing
    ''' or numeric validation happens here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MolecularWeight() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityCoefficient() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityIntercept() As String

    ''' <summary>
    ''' BalanceGas, Inspiratory and Expiratory have no XmlAttribute, so XmlSerializer writes them as
    ''' child elements. Clone requires all three to be set.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom4BalanceGas
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom4Inspiratory
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom4Expiratory

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String


    ''' <summary>
    ''' This is used to clone object
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom4
        ' Clones the three children first and then copies the five string attributes. The order
        ' carries no dependency, because each assignment writes a different property.
        Dim gasCustom4 As New PreferenceGasCalculatorCalculatorCustom4

        ' If BalanceGas, Expiratory or Inspiratory is Nothing, the call throws a
        ' NullReferenceException at that child, and the string fields are never copied.
        gasCustom4.BalanceGas = Me.BalanceGas.Clone
        gasCustom4.Expiratory = Me.Expiratory.Clone
        gasCustom4.Inspiratory = Me.Inspiratory.Clone

        gasCustom4.DisplayName = Me.DisplayName
        gasCustom4.MolecularWeight = Me.MolecularWeight
        gasCustom4.ParamID = Me.ParamID
        gasCustom4.ViscosityCoefficient = Me.ViscosityCoefficient
        gasCustom4.ViscosityIntercept = Me.ViscosityIntercept

        Return gasCustom4
    End Function
End Class

''' <summary>
''' Balance gas selected list in Custom4
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCalculatorCustom4BalanceGas
    ''' <summary>
    ''' BG1 through BG13 here are Boolean attributes, and a new instance has all thirteen False.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Boolean

    ''' <summary>
    ''' Set the value in Custom4BalanceGas class using pass the valuename
    ''' </summary>
    ''' <value>PropName is Custom4 balancegas property name</value>
    ''' <returns>Set the value in Custom4BalanceGas</returns>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            ' Uses the same reflection scan as the numeric classes, but value is a Boolean:
            ' SetPropertyValue("BG2") = True sets BG2 and nothing else, and an unknown name is
            ' ignored.
            For Each _proInfo As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom4BalanceGas).GetProperties
                Dim _paramName As String = _proInfo.Name.ToString()
                If PropName = _paramName Then
                    _proInfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property


    ''' <summary>
    ''' Get the value from Custom4BalanceGas class using pass the valuename
    ''' </summary>
    ''' <value>PropName is Custom4 balancegas property name</value>
    ''' <returns>Get the value</returns>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            For Each _proInfo As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom4BalanceGas).GetProperties
                Dim _paramName As String = _proInfo.Name.ToString()
                ' An unknown name returns False, the Boolean default, which reads the same as a
                ' flag that is off.
                If PropName = _paramName Then
                    Return CType(_proInfo.GetValue(Me, Nothing), Boolean)
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' This is used to clone object
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom4BalanceGas
        ' Copies the flags in the order BG1, BG10 to BG13, then BG2 to BG9. The order does not
        ' matter because each line writes a separate property, but all thirteen must stay listed
        ' here for the copy to be complete.
        Dim customGas As New PreferenceGasCalculatorCalculatorCustom4BalanceGas

        customGas.BG1 = Me.BG1
        customGas.BG10 = Me.BG10
        customGas.BG11 = Me.BG11
        customGas.BG12 = Me.BG12
        customGas.BG13 = Me.BG13
        customGas.BG2 = Me.BG2
        customGas.BG3 = Me.BG3
        customGas.BG4 = Me.BG4
        customGas.BG5 = Me.BG5
        customGas.BG6 = Me.BG6
        customGas.BG7 = Me.BG7
        customGas.BG8 = Me.BG8
        customGas.BG9 = Me.BG9
        Return customGas
    End Function

End Class

''' <summary>
''' Custom4 Inspiratory class
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorCustom4Inspiratory

    ''' <summary>
    ''' Value is a child element holding the Custom4 inspiratory BG numbers. The six attributes
    ''' below have the same names and types as in the expiratory wrappers.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom4InspiratoryValue

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String


    ''' <summary>
    ''' This is used to clone object
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom4Inspiratory
        ' Copies the metadata and then the nested value. Only Value needs its own Clone, because
        ' the other members are strings and Bytes.
        Dim gasInspiratory As New PreferenceGasCalculatorCalculatorCustom4Inspiratory

        gasInspiratory.Datatype = Me.Datatype
        gasInspiratory.MaxValue = Me.MaxValue
        gasInspiratory.MinValue = Me.MinValue
        gasInspiratory.NoofDecimals = Me.NoofDecimals
        gasInspiratory.NoOfIntegers = Me.NoOfIntegers
        gasInspiratory.ParamID = Me.ParamID
        ' Custom4InspiratoryValue.Clone returns a new object, so the copy's numbers are
        ' independent of the source. A Nothing Value makes this line throw.
        gasInspiratory.Value = Me.Value.Clone

        Return gasInspiratory
    End Function

End Class

''' <summary>
''' Custom4 InspiratoryValue Class
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCalculatorCustom4InspiratoryValue

    ''' <summary>
    ''' Thirteen Double attributes, each defaulting to 0 until set or read from XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double

    ''' <summary>
    ''' Set the value in Custom4Inspiratory class using pass the valuename
    ''' </summary>
    ''' <value>PropName is Custom4Inspiratory property name</value>
    ''' <returns>Set the value in Custom4Inspiratory</returns>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            ' Sets the property whose name equals PropName by reflection. An unmatched name ends
            ' the loop with no change.
            For Each _proInfo As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom4InspiratoryValue).GetProperties
                Dim _paramName As String = _proInfo.Name.ToString()
                If PropName = _paramName Then
                    _proInfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property


    ''' <summary>
    ''' Get the value from Custom4Inspiratory class using pass the valuename
    ''' </summary>
    ''' <value>PropName is Custom4Inspiratory property name</value>
    ''' <returns>Get the value</returns>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            For Each _proInfo As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom4InspiratoryValue).GetProperties
                Dim _paramName As String = _proInfo.Name.ToString()
                ' Returns the boxed property value converted back to Double. If nothing matches,
                ' execution leaves the getter without a Return and the result is 0.
                If PropName = _paramName Then
                    Return CType(_proInfo.GetValue(Me, Nothing), Double)
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' This is used to clone object
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom4InspiratoryValue
        ' Creates a fresh value object and copies all thirteen numbers. Custom4Inspiratory.Clone
        ' relies on this so that its copy shares no Value object with the source.
        Dim valueCustom4Inspirtory As New PreferenceGasCalculatorCalculatorCustom4InspiratoryValue

        valueCustom4Inspirtory.BG1 = Me.BG1
        valueCustom4Inspirtory.BG2 = Me.BG2
        valueCustom4Inspirtory.BG3 = Me.BG3
        valueCustom4Inspirtory.BG4 = Me.BG4
        valueCustom4Inspirtory.BG5 = Me.BG5
        valueCustom4Inspirtory.BG6 = Me.BG6
        valueCustom4Inspirtory.BG7 = Me.BG7
        valueCustom4Inspirtory.BG8 = Me.BG8
        valueCustom4Inspirtory.BG9 = Me.BG9
        valueCustom4Inspirtory.BG10 = Me.BG10
        valueCustom4Inspirtory.BG11 = Me.BG11
        valueCustom4Inspirtory.BG12 = Me.BG12
        valueCustom4Inspirtory.BG13 = Me.BG13
        Return valueCustom4Inspirtory
    End Function

End Class


''' <summary>
''' Custom4Expiratory class
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorCustom4Expiratory

    ''' <summary>
    ''' Value is typed as Custom4ExpiratoryValue and is written as a child element, beside the
    ''' attributes that follow.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom4ExpiratoryValue

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String

    ''' <summary>
    ''' This is used to clone object
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom4Expiratory
        ' Copies the metadata fields directly, because strings and Bytes need no deeper copy.
        Dim gasExpiratory As New PreferenceGasCalculatorCalculatorCustom4Expiratory

        gasExpiratory.Datatype = Me.Datatype
        gasExpiratory.MaxValue = Me.MaxValue
        gasExpiratory.MinValue = Me.MinValue
        gasExpiratory.NoofDecimals = Me.NoofDecimals
        gasExpiratory.NoOfIntegers = Me.NoOfIntegers
        gasExpiratory.ParamID = Me.ParamID
        ' Assigns the result of Value.Clone instead of the original reference. As in the other
        ' wrappers, a Nothing Value makes this line throw, so Custom4.Clone fails through here as
        ' well.
        gasExpiratory.Value = Me.Value.Clone

        Return gasExpiratory
    End Function

End Class
