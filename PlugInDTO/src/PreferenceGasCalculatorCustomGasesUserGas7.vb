''' <summary>
''' Models user gas 7's settings as a tree of XML-serializable records. The tree holds a gas-type
''' record with a list of ID and name entries, a molecular weight whose numbers sit in a CG1 to CG6
''' value object, and the viscosity coefficient and intercept records, all under one element that
''' also carries an ID and display name. Each record exposes plain property pass-throughs for
''' XmlSerializer, and the gas-type and value records add name-based reflection accessors. Clone on
''' the top record calls Clone on the gas type and the molecular weight, which in turn clones its
''' value object. It hands the two viscosity records to Preference.CopyOf.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7
    Inherits Object

    ''' <summary>
    ''' Written as a GasType child element, as are the molecular weight and both viscosity records
    ''' below, because none of these properties carries an XmlAttribute marking. Clone dereferences
    ''' this field and the molecular weight directly, so both must be set before it is called.
    ''' </summary>
    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas7GasType

    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas7MolecularWeight

    ''' <summary>
    ''' Typed as the UserGas7 viscosity classes, so the UserGas6 classes above cannot be assigned
    ''' here. Clone copies both viscosity records through Preference.CopyOf rather than a Clone
    ''' method of their own.
    ''' </summary>
    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficient

    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas7ViscosityIntercept

    ''' <summary>
    ''' ParamID and DisplayName are the only XML attributes of the gas element itself. The other
    ''' four properties become nested elements.
    ''' </summary>
    Private paramIDField As String

    Private displayNameField As String

    '''<remarks/>
    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas7GasType
        Get
            Return Me.gasTypeField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7GasType)
            Me.gasTypeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas7MolecularWeight
        Get
            Return Me.molecularWeightField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7MolecularWeight)
            Me.molecularWeightField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficient
        Get
            Return Me.viscosityCoefficientField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7ViscosityCoefficient)
            Me.viscosityCoefficientField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas7ViscosityIntercept
        Get
            Return Me.viscosityInterceptField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7ViscosityIntercept)
            Me.viscosityInterceptField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    '''<remarks/>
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
    ''' Builds a new UserGas7 and fills it member by member, so later edits to the copy's molecular
    ''' weight numbers or gas-type strings do not reach the original. A Nothing GasType or
    ''' MolecularWeight makes this throw NullReferenceException before any copy is returned.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas7
        Dim UserGas7Clone As New PreferenceGasCalculatorCustomGasesUserGas7
        ' Strings are immutable, so sharing the reference gives the copy an independent value in
        ' effect.
        UserGas7Clone.DisplayName = Me.DisplayName
        ' Calls the GasType Clone below, which copies the ListValue array itself but shares the
        ' entries inside it with the original.
        UserGas7Clone.GasType = Me.GasType.Clone
        UserGas7Clone.MolecularWeight = Me.MolecularWeight.Clone
        UserGas7Clone.ParamID = Me.ParamID
        ' Unlike the two Clone calls above, both viscosity records are copied through
        ' Preference.CopyOf, so any change to how they are copied belongs there.
        UserGas7Clone.ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
        UserGas7Clone.ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)

        Return UserGas7Clone
    End Function
End Class

''' <summary>
''' Holds the gas-type setting: a ListValue array plus an identifier, a display name, thirteen BG
''' attributes and formatting attributes. The array is written as repeated ListValue child elements
''' with no wrapper element. Every attribute here, including the digit counts and limits, is a
''' String, so no numeric parsing happens when this element is read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7GasType
    Inherits Object

    ''' <summary>
    ''' Clone calls Clone on this array, so it must not be Nothing when a gas type is cloned.
    ''' </summary>
    Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas7GasTypeListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' The thirteen BG attributes are stored and copied as plain strings; nothing here reads or
    ''' interprets them.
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
    ''' Unlike the Byte digit counts of the molecular weight record, these are strings. Any text,
    ''' including non-numeric text, is accepted on deserialization.
    ''' </summary>
    Private noOfIntegersField As String

    Private noofDecimalsField As String

    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' Serialized as the UserGas7NameLength attribute. It is kept as text and not checked here
    ''' against the length of any name.
    ''' </summary>
    Private UserGas7NameLengthField As String

    '''<remarks/>
    <System.Runtime.CompilerServices.IndexerName("GetPropertyValue")> _
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As String
        Get
            ' Starts as String.Empty, which is what an unmatched name returns. For example,
            ' GetPropertyValue("BG14") gives an empty string, while BG3 gives whatever BG3 holds.
            Dim Value As String = String.Empty
            ' Scans every public property on each call and, unlike the Double accessors, does not
            ' stop at a match. Since names are unique within this type, the result comes from the
            ' single matching property.
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas7GasType).GetProperties()
                Dim sPropName As String = pi.Name.ToString
                If PropName = sPropName Then
                    ' The Object from GetValue is converted to String. Naming ListValue while it
                    ' holds an array, or naming either parameterized property, throws instead of
                    ' returning.
                    Value = pi.GetValue(Me, New Object() {})
                End If
            Next
            Return Value
        End Get
    End Property

    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As String
        Set(ByVal value As String)
            ' Assigns the string only to the property with the matching name. An unknown name
            ' changes nothing and raises no error.
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas7GasType).GetProperties()
                Dim sPropName As String = pi.Name.ToString
                If PropName = sPropName Then
                    ' Naming ListValue throws, because a String cannot be stored in the array
                    ' property. Naming GetPropertyValue throws because it is read-only.
                    pi.SetValue(Me, value, New Object() {})
                End If
            Next
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")> _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas7GasTypeListValue()
        Get
            Return Me.listValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7GasTypeListValue())
            Me.listValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As String
        Get
            Return Me.bG1Field
        End Get
        Set(ByVal value As String)
            Me.bG1Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As String
        Get
            Return Me.bG2Field
        End Get
        Set(ByVal value As String)
            Me.bG2Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As String
        Get
            Return Me.bG3Field
        End Get
        Set(ByVal value As String)
            Me.bG3Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As String
        Get
            Return Me.bG4Field
        End Get
        Set(ByVal value As String)
            Me.bG4Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As String
        Get
            Return Me.bG5Field
        End Get
        Set(ByVal value As String)
            Me.bG5Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As String
        Get
            Return Me.bG6Field
        End Get
        Set(ByVal value As String)
            Me.bG6Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As String
        Get
            Return Me.bG7Field
        End Get
        Set(ByVal value As String)
            Me.bG7Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As String
        Get
            Return Me.bG8Field
        End Get
        Set(ByVal value As String)
            Me.bG8Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As String
        Get
            Return Me.bG9Field
        End Get
        Set(ByVal value As String)
            Me.bG9Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As String
        Get
            Return Me.bG10Field
        End Get
        Set(ByVal value As String)
            Me.bG10Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As String
        Get
            Return Me.bG11Field
        End Get
        Set(ByVal value As String)
            Me.bG11Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As String
        Get
            Return Me.bG12Field
        End Get
        Set(ByVal value As String)
            Me.bG12Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As String
        Get
            Return Me.bG13Field
        End Get
        Set(ByVal value As String)
            Me.bG13Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set(ByVal value As String)
            Me.selectField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As String
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As String)
            Me.noOfIntegersField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As String
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As String)
            Me.noofDecimalsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UserGas7NameLength() As String
        Get
            Return Me.UserGas7NameLengthField
        End Get
        Set(ByVal value As String)
            Me.UserGas7NameLengthField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every property of this record into a new instance. The string members end up
    ''' independent because strings are immutable, but the ListValue entries are shared. Array.Clone
    ''' makes a new array holding the same ListValue objects, so editing an entry's DisplayName
    ''' through the copy also changes the original.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas7GasType
        Dim UserGas7GasTypeClone As New PreferenceGasCalculatorCustomGasesUserGas7GasType
        ' Properties are assigned in name order rather than declaration order. The order carries
        ' no meaning, because each assignment only sets a field.
        UserGas7GasTypeClone.BG1 = Me.BG1
        UserGas7GasTypeClone.BG10 = Me.BG10
        UserGas7GasTypeClone.BG11 = Me.BG11
        UserGas7GasTypeClone.BG12 = Me.BG12
        UserGas7GasTypeClone.BG13 = Me.BG13
        UserGas7GasTypeClone.BG2 = Me.BG2
        UserGas7GasTypeClone.BG3 = Me.BG3
        UserGas7GasTypeClone.BG4 = Me.BG4
        UserGas7GasTypeClone.BG5 = Me.BG5
        UserGas7GasTypeClone.BG6 = Me.BG6
        UserGas7GasTypeClone.BG7 = Me.BG7
        UserGas7GasTypeClone.BG8 = Me.BG8
        UserGas7GasTypeClone.BG9 = Me.BG9
        UserGas7GasTypeClone.Datatype = Me.Datatype
        UserGas7GasTypeClone.DisplayName = Me.DisplayName
        ' Array.Clone returns Object, hence the DirectCast back to the array type. A Nothing
        ' ListValue makes this line throw NullReferenceException.
        UserGas7GasTypeClone.ListValue = DirectCast((Me.ListValue.Clone), PlugInDTO.PreferenceGasCalculatorCustomGasesUserGas7GasTypeListValue())
        UserGas7GasTypeClone.MaxValue = Me.MaxValue
        UserGas7GasTypeClone.MinValue = Me.MinValue
        UserGas7GasTypeClone.NoofDecimals = Me.NoofDecimals
        UserGas7GasTypeClone.NoOfIntegers = Me.NoOfIntegers
        UserGas7GasTypeClone.ParamID = Me.ParamID
        UserGas7GasTypeClone.Select = Me.Select
        UserGas7GasTypeClone.UserGas7NameLength = Me.UserGas7NameLength
        Return UserGas7GasTypeClone
    End Function
End Class

''' <summary>
''' One entry of the gas-type list: an ID and a display name, both written as attributes. It has no
''' Clone of its own, and GasType.Clone shares these objects between copies.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7GasTypeListValue
    Inherits Object

    Private listValueIDField As String

    Private displayNameField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set(ByVal value As String)
            Me.listValueIDField = value
        End Set
    End Property

    '''<remarks/>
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
''' Molecular weight setting. The numbers sit in a nested Value element, while the identifier, unit,
''' label, data type, Byte digit counts and string limits are attributes, none of them validated
''' here. Clone gives a fully separate copy, because it also clones Value and every other member is
''' a string or a Byte.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7MolecularWeight
    Inherits Object

    ''' <summary>
    ''' Clone calls Value.Clone, so this must be set before cloning or a NullReferenceException
    ''' results.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas7MolecularWeightValue

    Private paramIDField As String

    Private unitIDField As String

    Private displayNameField As String

    Private datatypeField As String

    ''' <summary>
    ''' Byte, so deserialization accepts only whole numbers from 0 to 255 in the two digit-count
    ''' attributes.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    Private maxValueField As String

    Private minValueField As String

    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas7MolecularWeightValue
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCustomGasesUserGas7MolecularWeightValue)
            Me.valueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(ByVal value As String)
            Me.unitIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As String)
            Me.maxValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As String)
            Me.minValueField = value
        End Set
    End Property

    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas7MolecularWeight
        Dim UserGas7MolecularWeightClone As New PreferenceGasCalculatorCustomGasesUserGas7MolecularWeight
        UserGas7MolecularWeightClone.Datatype = Me.Datatype
        UserGas7MolecularWeightClone.DisplayName = Me.DisplayName
        UserGas7MolecularWeightClone.MaxValue = Me.MaxValue
        UserGas7MolecularWeightClone.MinValue = Me.MinValue
        UserGas7MolecularWeightClone.NoofDecimals = Me.NoofDecimals
        UserGas7MolecularWeightClone.NoOfIntegers = Me.NoOfIntegers
        UserGas7MolecularWeightClone.ParamID = Me.ParamID
        UserGas7MolecularWeightClone.UnitID = Me.UnitID
        ' The only member that needs its own Clone call, because it is the only reference to a
        ' mutable object. Copying the reference would let both records share the same CG values.
        UserGas7MolecularWeightClone.Value = Me.Value.Clone

        Return UserGas7MolecularWeightClone
    End Function
End Class

''' <summary>
''' The six molecular-weight numbers as Double attributes, with name-based reflection accessors and
''' a Clone. GetPropertyValue here returns at the first match and yields 0 for an unknown name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas7MolecularWeightValue
    Inherits Object

    Private CG1Field As Double

    Private CG2Field As Double

    Private CG3Field As Double

    Private CG4Field As Double

    Private CG5Field As Double

    Private CG6Field As Double

    '''<remarks/>
    <System.Runtime.CompilerServices.IndexerName("GetPropertyValue")> _
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim Value As Double
            ' Same scan as in the viscosity value records. When the loop ends without a match the
            ' getter yields 0, so GetPropertyValue("CG7") reads as 0.
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas7MolecularWeightValue).GetProperties()
                Dim sPropName As String = pi.Name.ToString
                If PropName = sPropName Then
                    ' Naming GetPropertyValue or SetPropertyValue throws here, because the first
                    ' needs an index argument and the second has no getter.
                    Value = pi.GetValue(Me, New Object() {})
                    Return Value
                End If
            Next
        End Get
    End Property

    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            ' Unknown names are skipped silently. The loop keeps scanning after a match, though
            ' only one property can match.
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas7MolecularWeightValue).GetProperties()
                Dim sPropName As String = pi.Name.ToString
                If PropName = sPropName Then
                    pi.SetValue(Me, value, New Object() {})
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' As XML attributes, each Double is written as text and read back with XmlSerializer's
    ''' culture-invariant number format.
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

   ''' <summary>
   ''' Copies the six Doubles into a new instance. Double is a value type, so the copy shares
   ''' nothing with the original and later edits to either stay separate.
   ''' </summary>
   Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas7MolecularWeightValue
      Dim UserGas7MolecularWeightValueClone As New PreferenceGasCalculatorCustomGasesUserGas7MolecularWeightValue
      UserGas7MolecularWeightValueClone.CG1 = Me.CG1
      UserGas7MolecularWeightValueClone.CG2 = Me.CG2
      UserGas7MolecularWeightValueClone.CG3 = Me.CG3
      UserGas7MolecularWeightValueClone.CG4 = Me.CG4
      UserGas7MolecularWeightValueClone.CG5 = Me.CG5
      UserGas7MolecularWeightValueClone.CG6 = Me.CG6

      Return UserGas7MolecularWeightValueClone
   End Function
End Class
