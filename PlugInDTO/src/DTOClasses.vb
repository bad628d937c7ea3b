' Defines XML-serializable data classes, marked as generated from an XSD schema, for
' gas-calculator preference settings: a blend gas with its list of choices, a set of ten custom
' user-gas slots, and the numbered per-gas values these carry. Nested objects mirror the XML, with
' plain scalar properties written as attributes and object or array properties written as child
' elements. Several classes pair a default indexer with a SetPropertyValue property, so callers
' can read or write a numbered property such as BG3 or CG2 by passing its name as a string,
' through reflection. Clone methods copy a settings tree: PreferenceGasCalculatorCustomGases calls
' Clone on each slot, and UserGas1 in turn copies its GasType, MolecularWeight and viscosity
' parts.
Imports System.Xml

''' <summary>
''' Holds thirteen Double values, BG1 through BG13, written as XML attributes of a single element.
''' They can be read or written by fixed name or by a runtime string name through the indexer and
''' SetPropertyValue.
''' </summary>
<Serializable()> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
<ComponentModel.DesignerCategory("code")> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratoryValue

    ''' <summary>
    ''' Backing fields for BG1–BG13. Being Double value types, they default to 0 and are never null.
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
    ''' Default indexer, so obj("BG3") works the same as obj.BG3. It scans the public properties by
    ''' reflection, compares each name with PropName and returns the first match. A name that
    ''' matches nothing, for example "BG14", makes the getter end without a Return, so Visual Basic
    ''' yields the Double default of 0. A caller therefore cannot tell a missing name from a stored
    ''' zero.
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Overloads Default ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim pi As Reflection.PropertyInfo
            Dim strPropName As String
            Dim val As Double
            ' Lists the properties of this exact class, not of Me.GetType, so properties that a
            ' subclass adds are never found here. SetPropertyValue below does see them.
            For Each pi In GetType(PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratoryValue).GetProperties()
                strPropName = pi.Name.ToString
                ' Compares with the = operator, so the project's Option Compare setting decides
                ' whether "bg3" matches "BG3".
                If PropName = strPropName Then
                    ' GetValue returns an Object, which CType unboxes to Double. A matched
                    ' property must be readable without index arguments and convertible to Double,
                    ' otherwise the call throws.
                    val = CType(pi.GetValue(Me, Nothing), Double)
                    Return val
                End If

            Next
        End Get
    End Property

    ''' <summary>
    ''' Write-only counterpart of the indexer: obj.SetPropertyValue("BG7") = 2.5 stores 2.5 into BG7
    ''' through that property's setter. If no property carries the given name, the assignment does
    ''' nothing and raises no error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim pi As Reflection.PropertyInfo
            Dim strPropName As String
            ' Uses the runtime type, so a property declared on a subclass can also be set by name.
            For Each pi In Me.GetType.GetProperties()
                strPropName = pi.Name.ToString
                If PropName = strPropName Then
                    ' PropertyInfo.SetValue does not convert types. The named property must be
                    ' writable and take a Double, or an ArgumentException is thrown.
                    pi.SetValue(Me, value, Nothing)
                    ' Stops after the first match, so at most one property is written.
                    Exit For
                End If

            Next
        End Set
    End Property

    ''' <summary>
    ''' Marked as an XmlAttribute, so XmlSerializer writes it as BG1="..." on the owning element and
    ''' formats the Double in culture-invariant form. BG2 through BG13 below follow the same
    ''' pattern.
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Property BG1() As Double
        Get
            Return BG1Field
        End Get
        Set(ByVal value As Double)
            BG1Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG2() As Double
        Get
            Return BG2Field
        End Get
        Set(ByVal value As Double)
            BG2Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG3() As Double
        Get
            Return BG3Field
        End Get
        Set(ByVal value As Double)
            BG3Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG4() As Double
        Get
            Return BG4Field
        End Get
        Set(ByVal value As Double)
            BG4Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG5() As Double
        Get
            Return BG5Field
        End Get
        Set(ByVal value As Double)
            BG5Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG6() As Double
        Get
            Return BG6Field
        End Get
        Set(ByVal value As Double)
            BG6Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG7() As Double
        Get
            Return BG7Field
        End Get
        Set(ByVal value As Double)
            BG7Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG8() As Double
        Get
            Return BG8Field
        End Get
        Set(ByVal value As Double)
            BG8Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG9() As Double
        Get
            Return BG9Field
        End Get
        Set(ByVal value As Double)
            BG9Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG10() As Double
        Get
            Return BG10Field
        End Get
        Set(ByVal value As Double)
            BG10Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG11() As Double
        Get
            Return BG11Field
        End Get
        Set(ByVal value As Double)
            BG11Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG12() As Double
        Get
            Return BG12Field
        End Get
        Set(ByVal value As Double)
            BG12Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG13() As Double
        Get
            Return BG13Field
        End Get
        Set(ByVal value As Double)
            BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new instance and copies all thirteen values one by one. Doubles are copied by
    ''' value, so later changes to the clone never reach the original. For example, setting
    ''' clone.BG1 = 4 leaves the source BG1 unchanged.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratoryValue

        Dim obj As New PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratoryValue
        obj.BG1 = BG1
        obj.BG2 = BG2
        obj.BG3 = BG3
        obj.BG4 = BG4
        obj.BG5 = BG5
        obj.BG6 = BG6
        obj.BG7 = BG7
        obj.BG8 = BG8
        obj.BG9 = BG9
        obj.BG10 = BG10
        obj.BG11 = BG11
        obj.BG12 = BG12
        obj.BG13 = BG13

        Return obj

    End Function


End Class


''' <summary>
''' Describes one blend-gas setting: its identifier, display text, default and current value as
''' strings, a data type name, a name-length setting, and the ListValue entries a user can pick
''' from.
''' </summary>
<Serializable()> _
<ComponentModel.DesignerCategory("code")> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorBlendGas

    ''' <summary>
    ''' Written as repeated ListValue child elements directly under this element, with no wrapping
    ''' element, because the property carries XmlElement rather than XmlArray. Stays Nothing until
    ''' it is assigned or deserialized.
    ''' </summary>
    Private ListValueField() As PreferenceGasCalculatorCalculatorBlendGasListValue
    Private ParamIDField As String
    Private DisplayNameField As String
    ''' <summary>
    ''' DefaultValue and SetValue are kept as plain strings; nothing in this class parses or checks
    ''' them against Datatype.
    ''' </summary>
    Private DefaultValueField As String
    Private SetValueField As String
    Private DatatypeField As String
    Private BlendGasNameLengthField As String

    <Xml.Serialization.XmlElement("ListValue")> _
    Public Property ListValue() As PreferenceGasCalculatorCalculatorBlendGasListValue()
        Get
            Return ListValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorBlendGasListValue())
            ListValueField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return ParamIDField
        End Get
        Set(ByVal value As String)
            ParamIDField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return DisplayNameField
        End Get
        Set(ByVal value As String)
            DisplayNameField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property DefaultValue() As String
        Get
            Return DefaultValueField
        End Get
        Set(ByVal value As String)
            DefaultValueField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property SetValue() As String
        Get
            Return SetValueField
        End Get
        Set(ByVal value As String)
            SetValueField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return DatatypeField
        End Get
        Set(ByVal value As String)
            DatatypeField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BlendGasNameLength() As String
        Get
            Return BlendGasNameLengthField
        End Get
        Set(ByVal value As String)
            BlendGasNameLengthField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every string property and rebuilds ListValue as a new array of new elements, so the
    ''' clone shares no list objects with the source. ListValue must be set first, because its
    ''' Length is read without a Nothing check.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorBlendGas

        Dim obj As New PreferenceGasCalculatorCalculatorBlendGas
        obj.BlendGasNameLength = BlendGasNameLength
        obj.Datatype = Datatype
        obj.DefaultValue = DefaultValue
        obj.DisplayName = DisplayName
        ' VB array bounds are upper indices, hence Length - 1. A source of 3 entries gives lst(2),
        ' with slots 0..2. An empty source gives lst(-1), an empty array, and the loop below then
        ' runs zero times.
        Dim lst(ListValue.Length - 1) As PreferenceGasCalculatorCalculatorBlendGasListValue
        For j As Integer = 0 To ListValue.Length - 1
            ' Each entry is copied through CloneList, so changing a DisplayName in the clone
            ' leaves the source entry unchanged. Every element must be non-Nothing.
            lst(j) = ListValue(j).CloneList()
        Next
        obj.ListValue = lst
        obj.ParamID = ParamID
        obj.SetValue = SetValue

        Return obj

    End Function

End Class

''' <summary>
''' One selectable choice of a blend gas, pairing an identifier with its display text. Both are
''' written as XML attributes.
''' </summary>
<Serializable()> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
<ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCalculatorBlendGasListValue

    Private ListValueIDField As String
    Private DisplayNameField As String

    <Xml.Serialization.XmlAttribute()> _
    Public Property ListValueID() As String
        Get
            Return ListValueIDField
        End Get
        Set(ByVal value As String)
            ListValueIDField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return DisplayNameField
        End Get
        Set(ByVal value As String)
            DisplayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new instance with the same two string references. Strings are immutable, so the
    ''' copy behaves independently.
    ''' </summary>
    Public Function CloneList() As PreferenceGasCalculatorCalculatorBlendGasListValue

        Dim obj As New PreferenceGasCalculatorCalculatorBlendGasListValue
        obj.DisplayName = DisplayName
        obj.ListValueID = ListValueID

        Return obj

    End Function

End Class

''' <summary>
''' The only class here marked XmlRoot. With no ElementName given, XmlSerializer uses the class name
''' as the root element name, and IsNullable:=False means no xsi:nil root is written for a Nothing
''' object.
''' </summary>
<Serializable()> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
<Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
<ComponentModel.DesignerCategory("code")> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGases

    ''' <summary>
    ''' Ten fixed user-gas slots, each of its own generated type rather than an array, so each slot
    ''' is reached through its own named property.
    ''' </summary>
    Private userGas1Field As PreferenceGasCalculatorCustomGasesUserGas1
    Private userGas2Field As PreferenceGasCalculatorCustomGasesUserGas2
    Private userGas3Field As PreferenceGasCalculatorCustomGasesUserGas3
    Private userGas4Field As PreferenceGasCalculatorCustomGasesUserGas4
    Private userGas5Field As PreferenceGasCalculatorCustomGasesUserGas5
    Private userGas6Field As PreferenceGasCalculatorCustomGasesUserGas6
    Private userGas7Field As PreferenceGasCalculatorCustomGasesUserGas7
    Private userGas8Field As PreferenceGasCalculatorCustomGasesUserGas8
    Private userGas9Field As PreferenceGasCalculatorCustomGasesUserGas9
    Private userGas10Field As PreferenceGasCalculatorCustomGasesUserGas10
    Private DisplayNameField As String

    ''' <summary>
    ''' Has no XML attribute marking, so XmlSerializer writes it as a child element named UserGas1.
    ''' The same holds for UserGas2–UserGas10 below; a slot left as Nothing is omitted.
    ''' </summary>
    Public Property UserGas1() As PreferenceGasCalculatorCustomGasesUserGas1
        Get
            Return userGas1Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas1)
            userGas1Field = value
        End Set
    End Property

    Public Property UserGas2() As PreferenceGasCalculatorCustomGasesUserGas2
        Get
            Return userGas2Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas2)
            userGas2Field = value
        End Set
    End Property

    Public Property UserGas3() As PreferenceGasCalculatorCustomGasesUserGas3
        Get
            Return userGas3Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas3)
            userGas3Field = value
        End Set
    End Property

    Public Property UserGas4() As PreferenceGasCalculatorCustomGasesUserGas4
        Get
            Return userGas4Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas4)
            userGas4Field = value
        End Set
    End Property

    Public Property UserGas5() As PreferenceGasCalculatorCustomGasesUserGas5
        Get
            Return userGas5Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas5)
            userGas5Field = value
        End Set
    End Property

    Public Property UserGas6() As PreferenceGasCalculatorCustomGasesUserGas6
        Get
            Return userGas6Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas6)
            userGas6Field = value
        End Set
    End Property

    Public Property UserGas7() As PreferenceGasCalculatorCustomGasesUserGas7
        Get
            Return userGas7Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7)
            userGas7Field = value
        End Set
    End Property

    Public Property UserGas8() As PreferenceGasCalculatorCustomGasesUserGas8
        Get
            Return userGas8Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas8)
            userGas8Field = value
        End Set
    End Property

    Public Property UserGas9() As PreferenceGasCalculatorCustomGasesUserGas9
        Get
            Return userGas9Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas9)
            userGas9Field = value
        End Set
    End Property

    Public Property UserGas10() As PreferenceGasCalculatorCustomGasesUserGas10
        Get
            Return userGas10Field
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas10)
            userGas10Field = value
        End Set
    End Property

    ''' <summary>
    ''' The only scalar in this class, written as an attribute on the root element.
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return DisplayNameField
        End Get
        Set(ByVal value As String)
            DisplayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Calls Clone on each of the ten slots in turn and copies DisplayName. Every slot must hold an
    ''' object, since each Clone call is made on the property value directly.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGases

        Dim obj As New PreferenceGasCalculatorCustomGases
        obj.UserGas1 = UserGas1.Clone
        obj.UserGas2 = UserGas2.Clone
        obj.UserGas3 = UserGas3.Clone
        obj.UserGas4 = UserGas4.Clone
        obj.UserGas5 = UserGas5.Clone
        obj.UserGas6 = UserGas6.Clone
        obj.UserGas7 = UserGas7.Clone
        obj.UserGas8 = UserGas8.Clone
        obj.UserGas9 = UserGas9.Clone
        obj.UserGas10 = UserGas10.Clone
        obj.DisplayName = DisplayName
        Return obj

    End Function
End Class


''' <summary>
''' Groups the settings of the first custom gas: its type selection, molecular weight, two viscosity
''' parts, and its own identifier and display name.
''' </summary>
<Serializable()> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
<ComponentModel.DesignerCategory("code")> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas1

    ''' <summary>
    ''' The four object fields become child elements. ParamID and DisplayName are attributes of the
    ''' UserGas1 element.
    ''' </summary>
    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas1GasType
    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas1MolecularWeight
    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficient
    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas1ViscosityIntercept
    Private paramIDField As String
    Private displayNameField As String

    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas1GasType
        Get
            Return gasTypeField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas1GasType)
            gasTypeField = value
        End Set
    End Property

    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas1MolecularWeight
        Get
            Return molecularWeightField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas1MolecularWeight)
            molecularWeightField = value
        End Set
    End Property

    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficient
        Get
            Return viscosityCoefficientField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficient)
            viscosityCoefficientField = value
        End Set
    End Property

    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas1ViscosityIntercept
        Get
            Return viscosityInterceptField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas1ViscosityIntercept)
            viscosityInterceptField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return paramIDField
        End Get
        Set(ByVal value As String)
            paramIDField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return displayNameField
        End Get
        Set(ByVal value As String)
            displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the two strings directly, delegates GasType and MolecularWeight to their own Clone
    ''' methods, and routes both viscosity objects through Preference.CopyOf. GasType and
    ''' MolecularWeight must be non-Nothing here.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas1
        Dim obj As New PreferenceGasCalculatorCustomGasesUserGas1
        obj.DisplayName = DisplayName
        obj.GasType = GasType.Clone
        ' MolecularWeight.Clone reuses its Value object, so the new UserGas1 and this one end up
        ' sharing one MolecularWeightValue instance.
        obj.MolecularWeight = MolecularWeight.Clone
        obj.ParamID = ParamID
        obj.ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
        obj.ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)
        Return obj
    End Function

End Class

''' <summary>
''' Type-selection setting for the first custom gas. Unlike MolecularWeight, every scalar here is a
''' String, including the numeric-looking limits and digit counts, so any parsing is left to
''' callers. Its BG1–BG13 strings parallel the Double BG values of the expiratory-value class.
''' </summary>
<Serializable()> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<ComponentModel.DesignerCategory("code")> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas1GasType

    Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas1GasTypeListValue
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
    Private UserGas1NameLengthField As String

    ''' <summary>
    ''' Default indexer that returns the named property as a String. Unlike the Double versions, it
    ''' does not stop at a match: it walks every property, so the last match wins. When nothing
    ''' matches, it returns String.Empty instead of Nothing.
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Overloads Default ReadOnly Property GetPropertyValue(ByVal PropName As String) As String
        Get
            Dim pi As Reflection.PropertyInfo
            Dim strPropName As String
            Dim val As String = String.Empty
            ' Lists only this class's own properties; ones declared by a subclass are not seen.
            For Each pi In GetType(PreferenceGasCalculatorCustomGasesUserGas1GasType).GetProperties()
                strPropName = pi.Name.ToString
                If PropName = strPropName Then
                    ' CType to String converts the boxed value. A property that holds Nothing
                    ' yields Nothing, so the indexer can return Nothing for a matched but unset
                    ' property. Matching ListValue, an array, cannot be converted and throws.
                    val = CType(pi.GetValue(Me, Nothing), String)
                End If

            Next
            ' Reached on every call, whether or not a name matched.
            Return val

        End Get
    End Property

    ''' <summary>
    ''' Sets the named property through reflection and stops at the first match. Unknown names are
    ''' ignored without error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As String
        Set(ByVal value As String)
            Dim pi As Reflection.PropertyInfo
            Dim strPropName As String
            For Each pi In Me.GetType.GetProperties()
                strPropName = pi.Name.ToString
                If PropName = strPropName Then
                    ' The target must be a writable String property. Passing "ListValue" would
                    ' throw, because a String cannot be assigned to that array property.
                    pi.SetValue(Me, value, Nothing)
                    Exit For
                End If

            Next
        End Set
    End Property

    ''' <summary>
    ''' Repeated ListValue child elements with no wrapper element, as in the blend-gas class.
    ''' </summary>
    <Xml.Serialization.XmlElement("ListValue")> _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas1GasTypeListValue()
        Get
            Return listValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas1GasTypeListValue())
            listValueField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return paramIDField
        End Get
        Set(ByVal value As String)
            paramIDField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return displayNameField
        End Get
        Set(ByVal value As String)
            displayNameField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG1() As String
        Get
            Return bG1Field
        End Get
        Set(ByVal value As String)
            bG1Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG2() As String
        Get
            Return bG2Field
        End Get
        Set(ByVal value As String)
            bG2Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG3() As String
        Get
            Return bG3Field
        End Get
        Set(ByVal value As String)
            bG3Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG4() As String
        Get
            Return bG4Field
        End Get
        Set(ByVal value As String)
            bG4Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG5() As String
        Get
            Return bG5Field
        End Get
        Set(ByVal value As String)
            bG5Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG6() As String
        Get
            Return bG6Field
        End Get
        Set(ByVal value As String)
            bG6Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG7() As String
        Get
            Return bG7Field
        End Get
        Set(ByVal value As String)
            bG7Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG8() As String
        Get
            Return bG8Field
        End Get
        Set(ByVal value As String)
            bG8Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG9() As String
        Get
            Return bG9Field
        End Get
        Set(ByVal value As String)
            bG9Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG10() As String
        Get
            Return bG10Field
        End Get
        Set(ByVal value As String)
            bG10Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG11() As String
        Get
            Return bG11Field
        End Get
        Set(ByVal value As String)
            bG11Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG12() As String
        Get
            Return bG12Field
        End Get
        Set(ByVal value As String)
            bG12Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property BG13() As String
        Get
            Return bG13Field
        End Get
        Set(ByVal value As String)
            bG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Brackets escape the Visual Basic keyword Select; the XML attribute and the reflection name
    ''' are still plain "Select".
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Property [Select]() As String
        Get
            Return selectField
        End Get
        Set(ByVal value As String)
            selectField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return datatypeField
        End Get
        Set(ByVal value As String)
            datatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text here, while MolecularWeight keeps its NoOfIntegers and NoofDecimals as Byte.
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Property NoOfIntegers() As String
        Get
            Return noOfIntegersField
        End Get
        Set(ByVal value As String)
            noOfIntegersField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property NoofDecimals() As String
        Get
            Return noofDecimalsField
        End Get
        Set(ByVal value As String)
            noofDecimalsField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return maxValueField
        End Get
        Set(ByVal value As String)
            maxValueField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return minValueField
        End Get
        Set(ByVal value As String)
            minValueField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property UserGas1NameLength() As String
        Get
            Return UserGas1NameLengthField
        End Get
        Set(ByVal value As String)
            UserGas1NameLengthField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every string property by reference, which behaves independently because strings are
    ''' immutable. ListValue must be non-Nothing, since Clone is called on it directly.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas1GasType

        Dim obj As New PreferenceGasCalculatorCustomGasesUserGas1GasType
        obj.BG1 = BG1
        obj.BG10 = BG10
        obj.BG11 = BG11
        obj.BG12 = BG12
        obj.BG13 = BG13
        obj.BG2 = BG2
        obj.BG3 = BG3
        obj.BG4 = BG4
        obj.BG5 = BG5
        obj.BG6 = BG6
        obj.BG7 = BG7
        obj.BG8 = BG8
        obj.BG9 = BG9
        obj.Datatype = Datatype
        obj.DisplayName = DisplayName
        ' Array.Clone makes a shallow copy: the new array is separate, but its elements are the
        ' same ListValue objects, so editing an element's DisplayName through the clone also
        ' changes the source.
        obj.ListValue = ListValue.Clone()
        obj.MaxValue = MaxValue
        obj.MinValue = MinValue
        obj.NoofDecimals = NoofDecimals
        obj.NoOfIntegers = NoOfIntegers
        obj.ParamID = ParamID
        obj.Select = [Select]
        obj.UserGas1NameLength = UserGas1NameLength
        Return obj

    End Function
End Class


''' <summary>
''' One selectable gas-type entry. It has no copy method of its own, so its instances are shared by
''' the shallow array copy in GasType.Clone.
''' </summary>
<Serializable()> _
<ComponentModel.DesignerCategory("code")> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCustomGasesUserGas1GasTypeListValue

    Private listValueIDField As String
    Private displayNameField As String

    <Xml.Serialization.XmlAttribute()> _
    Public Property ListValueID() As String
        Get
            Return listValueIDField
        End Get
        Set(ByVal value As String)
            listValueIDField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return displayNameField
        End Get
        Set(ByVal value As String)
            displayNameField = value
        End Set
    End Property

End Class

''' <summary>
''' Molecular-weight setting of the first custom gas: a Value child element with the numbers, plus
''' attributes for identifier, unit, display text, data type, digit counts and limits.
''' </summary>
<Serializable()> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
<ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas1MolecularWeight

    Private valueField As PreferenceGasCalculatorCustomGasesUserGas1MolecularWeightValue
    Private paramIDField As String
    Private unitIDField As String
    Private displayNameField As String
    Private datatypeField As String
    ''' <summary>
    ''' Byte-typed digit counts hold 0 to 255. XmlSerializer fails to read an attribute whose text
    ''' is outside that range or is not an integer.
    ''' </summary>
    Private noOfIntegersField As Byte
    Private noofDecimalsField As Byte
    ''' <summary>
    ''' MaxValue and MinValue are strings, unlike the digit counts, so no range check happens when
    ''' they are read.
    ''' </summary>
    Private maxValueField As String
    Private minValueField As String

    ''' <summary>
    ''' Not an attribute, so it is written as a child element named Value holding the CG attributes.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas1MolecularWeightValue
        Get
            Return valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas1MolecularWeightValue)
            valueField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return paramIDField
        End Get
        Set(ByVal value As String)
            paramIDField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property UnitID() As String
        Get
            Return unitIDField
        End Get
        Set(ByVal value As String)
            unitIDField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return displayNameField
        End Get
        Set(ByVal value As String)
            displayNameField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return datatypeField
        End Get
        Set(ByVal value As String)
            datatypeField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            noOfIntegersField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            noofDecimalsField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return maxValueField
        End Get
        Set(ByVal value As String)
            maxValueField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return minValueField
        End Get
        Set(ByVal value As String)
            minValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every attribute value, with the Bytes and strings copied independently. The Value
    ''' reference is assigned rather than cloned.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas1MolecularWeight

        Dim obj As New PreferenceGasCalculatorCustomGasesUserGas1MolecularWeight
        obj.Datatype = Datatype
        obj.DisplayName = DisplayName
        obj.MaxValue = MaxValue
        obj.MinValue = MinValue
        obj.NoofDecimals = NoofDecimals
        obj.NoOfIntegers = NoOfIntegers
        obj.ParamID = ParamID
        obj.UnitID = UnitID
        ' After this line both objects point to the same MolecularWeightValue. Setting CG2 on the
        ' clone's Value also changes what the source reports.
        obj.Value = Value
        Return obj

    End Function

End Class

''' <summary>
''' Six Double values, CG1 to CG6, written as attributes of the Value element. They can be accessed
''' by name in the same way as the BG values.
''' </summary>
<Serializable()> _
<CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<Xml.Serialization.XmlType(AnonymousType:=True)> _
<ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas1MolecularWeightValue

    ''' <summary>
    ''' Value-type backing fields defaulting to 0, so an attribute missing from the XML reads back
    ''' as 0.
    ''' </summary>
    Private CG1Field As Double
    Private CG2Field As Double
    Private CG3Field As Double
    Private CG4Field As Double
    Private CG5Field As Double
    Private CG6Field As Double

    ''' <summary>
    ''' Default indexer returning the first property whose name equals PropName. For example,
    ''' obj("CG4") returns CG4Field, and an unknown name such as "CG7" falls off the end and yields
    ''' 0.
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Overloads Default ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim pi As Reflection.PropertyInfo
            Dim strPropName As String
            Dim val As Double
            ' Restricted to this exact class, like the other getters; the setter below uses the
            ' runtime type.
            For Each pi In GetType(PreferenceGasCalculatorCustomGasesUserGas1MolecularWeightValue).GetProperties()
                strPropName = pi.Name.ToString
                If PropName = strPropName Then
                    val = CType(pi.GetValue(Me, Nothing), Double)
                    ' Returns on the first match, so later properties are not examined.
                    Return val
                End If

            Next
        End Get
    End Property

    ''' <summary>
    ''' Writes a Double into the named property through reflection. It is silent when no name
    ''' matches and throws when the match is not a writable Double property.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim pi As Reflection.PropertyInfo
            Dim strPropName As String
            For Each pi In Me.GetType.GetProperties()
                strPropName = pi.Name.ToString
                If PropName = strPropName Then
                    ' Single write and then Exit For, so at most one CG value changes per
                    ' assignment.
                    pi.SetValue(Me, value, Nothing)
                    Exit For
                End If

            Next
        End Set
    End Property

    ''' <summary>
    ''' Written as CG1="..." on the Value element. CG2 through CG6 follow the same pattern.
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Property CG1() As Double
        Get
            Return CG1Field
        End Get
        Set(ByVal value As Double)
            CG1Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property CG2() As Double
        Get
            Return CG2Field
        End Get
        Set(ByVal value As Double)
            CG2Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property CG3() As Double
        Get
            Return CG3Field
        End Get
        Set(ByVal value As Double)
            CG3Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property CG4() As Double
        Get
            Return CG4Field
        End Get
        Set(ByVal value As Double)
            CG4Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property CG5() As Double
        Get
            Return CG5Field
        End Get
        Set(ByVal value As Double)
            CG5Field = value
        End Set
    End Property

    <Xml.Serialization.XmlAttribute()> _
    Public Property CG6() As Double
        Get
            Return CG6Field
        End Get
        Set(ByVal value As Double)
            CG6Field = value
        End Set
    End Property

End Class
