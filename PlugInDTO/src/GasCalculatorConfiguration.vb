' Defines XML-serializable data classes for user-defined gas settings. Each parameter class
' carries descriptive attributes (ParamID, UnitID, DisplayName, Datatype, digit counts and
' MinValue/MaxValue text) plus a Value object with six Double slots, CG1 to CG6. Properties marked
' XmlAttribute are written as XML attributes, while Value, ListValue and the UserGas6 child
' properties become nested elements. The Value classes and GasType expose a default indexer and a
' write-only SetPropertyValue that find a property by its name string through reflection, so
' callers can pick a slot with a name built at run time. The UserGas6 classes add Clone methods
' that copy scalars and rebuild child objects, with the viscosity children copied through
' Preference.CopyOf.
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficient
    
    ''' <summary>
    ''' Nested element holding the six CG slots. It stays Nothing until it is assigned or filled by
    ''' deserialization, so callers must check it before reading a slot.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficientValue
    
    Private paramIDField As String
    
    Private unitIDField As String
    
    Private displayNameField As String
    
    ''' <summary>
    ''' DefaultValue and SetValue are Decimal, while the slots in Value are Double, so moving a
    ''' number between them goes through a Decimal–Double conversion that can change its last
    ''' digits.
    ''' </summary>
    Private defaultValueField As Decimal
    
    Private setValueField As Decimal
    
    Private selectField As String
    
    Private datatypeField As String
    
    ''' <summary>
    ''' Digit counts are Byte here, so only 0–255 can be held; the GasType class keeps the same
    ''' settings as String.
    ''' </summary>
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    ''' <summary>
    ''' Limits are kept as text, not numbers, so any range check must parse them first. When the
    ''' attribute is absent from the XML, the field stays Nothing.
    ''' </summary>
    Private maxValueField As String
    
    Private minValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficientValue
        Get
            ' Returns the held reference itself, so changes made through it alter this object's
            ' slots.
            Return Me.valueField
        End Get
        Set
            ' Stores the reference without copying, so the caller and this object then share one
            ' Value instance.
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            ' Serialized as an XML attribute named ParamID, the property's own name, because the
            ' attribute sets no explicit name.
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            ' UnitID is stored as given; changing it does not convert any CG value.
            Return Me.unitIDField
        End Get
        Set
            Me.unitIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Decimal
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Decimal
        Get
            ' SetValue is a plain Decimal property, separate from the SetPropertyValue writer on
            ' the Value class, and assigning it changes no CG slot.
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            ' The brackets are needed because Select is a Visual Basic keyword; the XML attribute
            ' is still named Select.
            Return Me.selectField
        End Get
        Set
            Me.selectField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            ' Datatype is free text; nothing in this class checks that the stored numbers match
            ' it.
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            ' The setter accepts any Byte and does not compare it with MaxValue or MinValue.
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficientValue
    
    ''' <summary>
    ''' Six Double slots, each written as its own XML attribute; a slot whose attribute is missing
    ''' keeps the Double default of 0.
    ''' </summary>
    Private CG1Field As Double
    
    Private CG2Field As Double
    
    Private CG3Field As Double
    
    Private CG4Field As Double
    
    Private CG5Field As Double
    
    Private CG6Field As Double
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG1() As Double
        Get
            ' Plain field access. The indexer below reaches this same field through reflection, so
            ' both paths see one value.
            Return Me.CG1Field
        End Get
        Set
            Me.CG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set
            Me.CG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set
            Me.CG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set
            Me.CG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set
            Me.CG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set
            Me.CG6Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Default indexer: obj("CG3") scans this type's public properties and returns the first one
    ''' whose name equals PropName, converted with CDbl. If none matches, the Get ends without a
    ''' Return and yields 0, so a mistyped name such as "CG7" reads as 0 instead of raising an
    ''' error.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Runs a fresh reflection scan on every access, so each read costs a walk over all
            ' public properties of the type.
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficientValue).GetProperties
                If PropName = pi.Name.ToString Then
                    ' Return leaves the loop at the first match; for example, a CG2 holding 1.25
                    ' comes back as 1.25 after CDbl unboxes it.
                    Return CDbl(pi.GetValue(Me, Nothing))
                End If
            Next
        End Get
    End Property
    
    ''' <summary>
    ''' Write-only counterpart of the indexer: obj.SetPropertyValue("CG5") = 2.0 stores 2.0 in CG5
    ''' through reflection. An unknown name matches nothing and the assignment is dropped silently,
    ''' leaving every slot unchanged.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas5ViscosityCoefficientValue).GetProperties
                ' Unlike the getter, this loop does not exit on a match, so it keeps comparing the
                ' remaining property names after the write.
                If PropName = pi.Name.ToString Then
                    pi.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas5ViscosityIntercept
    
    ''' <summary>
    ''' Holds the intercept's six CG slots. Unlike the coefficient class, this parameter class has
    ''' no DefaultValue, SetValue or Select attributes.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas5ViscosityInterceptValue
    
    Private paramIDField As String
    
    Private unitIDField As String
    
    Private displayNameField As String
    
    Private datatypeField As String
    
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    Private maxValueField As String
    
    Private minValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas5ViscosityInterceptValue
        Get
            ' Hands out the shared Value reference, so an edit through it changes this intercept.
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set
            Me.unitIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas5ViscosityInterceptValue
    
    ''' <summary>
    ''' Same six-slot layout as the coefficient value, so the same CG names work with both indexers.
    ''' </summary>
    Private CG1Field As Double
    
    Private CG2Field As Double
    
    Private CG3Field As Double
    
    Private CG4Field As Double
    
    Private CG5Field As Double
    
    Private CG6Field As Double
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set
            Me.CG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set
            Me.CG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set
            Me.CG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set
            Me.CG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set
            Me.CG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set
            Me.CG6Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Reads a slot by name exactly as the coefficient value's indexer does: a match is returned
    ''' through CDbl, and an unknown name gives 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas5ViscosityInterceptValue).GetProperties
                If PropName = pi.Name.ToString Then
                    Return CDbl(pi.GetValue(Me, Nothing))
                End If
            Next
        End Get
    End Property
    
    ''' <summary>
    ''' Writes a slot by name; an unknown name changes nothing and raises no error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas5ViscosityInterceptValue).GetProperties
                If PropName = pi.Name.ToString Then
                    pi.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas6
    
    ''' <summary>
    ''' Gas type element with its list of choices and BG text attributes; Clone copies it with
    ''' GasType.Clone.
    ''' </summary>
    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas6GasType
    
    ''' <summary>
    ''' Molecular weight parameter; Clone copies it with its own Clone, which also copies its Value
    ''' slots.
    ''' </summary>
    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas6MolecularWeight
    
    ''' <summary>
    ''' The viscosity children are copied in Clone through Preference.CopyOf rather than through a
    ''' Clone method of their own.
    ''' </summary>
    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficient
    
    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas6ViscosityIntercept
    
    ''' <summary>
    ''' ParamID and DisplayName are the only attributes on the gas itself; all other data sits in
    ''' the four child elements.
    ''' </summary>
    Private paramIDField As String
    
    Private displayNameField As String
    
    '''<remarks/>
    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas6GasType
        Get
            ' Returns the child object itself, so edit the result of Clone when the source must
            ' stay unchanged.
            Return Me.gasTypeField
        End Get
        Set
            Me.gasTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas6MolecularWeight
        Get
            Return Me.molecularWeightField
        End Get
        Set
            Me.molecularWeightField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficient
        Get
            Return Me.viscosityCoefficientField
        End Get
        Set
            Me.viscosityCoefficientField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas6ViscosityIntercept
        Get
            Return Me.viscosityInterceptField
        End Get
        Set
            Me.viscosityInterceptField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Builds a separate UserGas6. Strings are assigned directly, which is enough because .NET
    ''' strings are immutable, and each child object is copied so edits to the copy do not reach the
    ''' source. GasType and MolecularWeight must be non-null, because Clone is called on them
    ''' directly and a Nothing child raises NullReferenceException.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas6
        Dim copy As New PreferenceGasCalculatorCustomGasesUserGas6()
        copy.DisplayName = DisplayName
        ' GasType.Clone gives a new GasType object, but, as its own Clone shows, its ListValue
        ' entries stay shared with the source.
        copy.GasType = GasType.Clone
        ' MolecularWeight.Clone also copies the nested Value, so the copy's CG slots can change on
        ' their own.
        copy.MolecularWeight = MolecularWeight.Clone
        copy.ParamID = ParamID
        ' ViscosityCoefficient and ViscosityIntercept are copied through an XML round trip, so
        ' the copy does not share those objects with the source.
        copy.ViscosityCoefficient = Preference.CopyOf(ViscosityCoefficient)
        copy.ViscosityIntercept = Preference.CopyOf(ViscosityIntercept)
        Return copy
    End Function
End Class

'''<remarks/>
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas6GasType
    
    ''' <summary>
    ''' Choices for the gas type, serialized as repeated ListValue elements. It is Nothing until set
    ''' or deserialized, and Clone requires it to be non-null.
    ''' </summary>
    Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas6GasTypeListValue
    
    Private paramIDField As String
    
    Private displayNameField As String
    
    ''' <summary>
    ''' Thirteen text attributes, BG1 to BG13, each reachable by name through the default indexer,
    ''' for example item("BG4").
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
    ''' Digit counts and limits are all String here, unlike the Byte counts in the weight and
    ''' viscosity classes, so any numeric use needs parsing.
    ''' </summary>
    Private noOfIntegersField As String
    
    Private noofDecimalsField As String
    
    Private maxValueField As String
    
    Private minValueField As String
    
    ''' <summary>
    ''' Backing field for UserGas6NameLength; its capitalized name differs from the other fields,
    ''' but it is used in the same way.
    ''' </summary>
    Private UserGas6NameLengthField As String
    
    'Default property - define a name so an index can be passed
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As String
        Get
            ' Starts as String.Empty so that a name with no match returns an empty string; for
            ' example, item("BG14") gives "".
            Dim p As String = String.Empty
            ' The loop never exits early. Property names in this type are distinct, so at most one
            ' pass assigns p and the others only compare names.
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas6GasType).GetProperties
                If PropName = pi.Name.ToString Then
                    ' CStr turns the value read by reflection into the returned text.
                    p = CStr(pi.GetValue(Me, Nothing))
                End If
            Next
            Return p
        End Get
    End Property
    
    ''' <summary>
    ''' Assigns a property by name; for example, SetPropertyValue("BG2") = "x" sets BG2. Names with
    ''' no match are ignored without error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As String
        Set(ByVal value As String)
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas6GasType).GetProperties
                If PropName = pi.Name.ToString Then
                    ' pi.SetValue passes value as a String, so the target must be one of the
                    ' String properties.
                    pi.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")>  _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas6GasTypeListValue()
        Get
            ' Returns the array itself, so element edits made through it show in this object.
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As String
        Get
            Return Me.bG1Field
        End Get
        Set
            Me.bG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As String
        Get
            Return Me.bG2Field
        End Get
        Set
            Me.bG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As String
        Get
            Return Me.bG3Field
        End Get
        Set
            Me.bG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As String
        Get
            Return Me.bG4Field
        End Get
        Set
            Me.bG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As String
        Get
            Return Me.bG5Field
        End Get
        Set
            Me.bG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As String
        Get
            Return Me.bG6Field
        End Get
        Set
            Me.bG6Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As String
        Get
            Return Me.bG7Field
        End Get
        Set
            Me.bG7Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As String
        Get
            Return Me.bG8Field
        End Get
        Set
            Me.bG8Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As String
        Get
            Return Me.bG9Field
        End Get
        Set
            Me.bG9Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As String
        Get
            Return Me.bG10Field
        End Get
        Set
            Me.bG10Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As String
        Get
            Return Me.bG11Field
        End Get
        Set
            Me.bG11Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As String
        Get
            Return Me.bG12Field
        End Get
        Set
            Me.bG12Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As String
        Get
            Return Me.bG13Field
        End Get
        Set
            Me.bG13Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set
            Me.selectField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As String
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As String
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UserGas6NameLength() As String
        Get
            Return Me.UserGas6NameLengthField
        End Get
        Set
            Me.UserGas6NameLengthField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Copies every attribute property one by one, in alphabetical order rather than declaration
    ''' order. Any property added to this class must also be listed here, or the copy leaves it
    ''' Nothing.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas6GasType
        Dim copy As New PreferenceGasCalculatorCustomGasesUserGas6GasType()
        copy.BG1 = BG1
        copy.BG10 = BG10
        copy.BG11 = BG11
        copy.BG12 = BG12
        copy.BG13 = BG13
        copy.BG2 = BG2
        copy.BG3 = BG3
        copy.BG4 = BG4
        copy.BG5 = BG5
        copy.BG6 = BG6
        copy.BG7 = BG7
        copy.BG8 = BG8
        copy.BG9 = BG9
        copy.Datatype = Datatype
        copy.DisplayName = DisplayName
        ' Array.Clone makes a new array of the same length holding the same ListValue objects.
        ' Replacing an entry in the copy's array leaves the source alone, but editing an entry's
        ' DisplayName shows in both. ListValue must not be Nothing, or this call throws
        ' NullReferenceException.
        copy.ListValue = CType(ListValue.Clone, PreferenceGasCalculatorCustomGasesUserGas6GasTypeListValue())
        copy.MaxValue = MaxValue
        copy.MinValue = MinValue
        copy.NoofDecimals = NoofDecimals
        copy.NoOfIntegers = NoOfIntegers
        copy.ParamID = ParamID
        ' Select needs no brackets here, because a keyword is allowed as a member name after a
        ' period.
        copy.Select = [Select]
        copy.UserGas6NameLength = UserGas6NameLength
        Return copy
    End Function
End Class

'''<remarks/>
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas6GasTypeListValue
    
    ''' <summary>
    ''' One choice inside GasType.ListValue, a plain pair of strings with no Clone of its own, which
    ''' is why GasType.Clone shares these objects.
    ''' </summary>
    Private listValueIDField As String
    
    Private displayNameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas6MolecularWeight
    
    ''' <summary>
    ''' Weight value slots. Clone copies them with Value.Clone, so Value must be set before cloning.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas6MolecularWeightValue
    
    Private paramIDField As String
    
    Private unitIDField As String
    
    Private displayNameField As String
    
    Private datatypeField As String
    
    ''' <summary>
    ''' Byte counts, 0–255, as in the viscosity classes.
    ''' </summary>
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    Private maxValueField As String
    
    Private minValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas6MolecularWeightValue
        Get
            ' Returns the shared Value reference; use Clone to get slots that can be edited
            ' independently.
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set
            Me.unitIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Returns a copy whose Value is a new object; scalar attributes are copied directly. As with
    ''' the GasType clone, any new property must be listed here to be carried over.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas6MolecularWeight
        Dim copy As New PreferenceGasCalculatorCustomGasesUserGas6MolecularWeight()
        copy.Datatype = Datatype
        copy.DisplayName = DisplayName
        copy.MaxValue = MaxValue
        copy.MinValue = MinValue
        copy.NoofDecimals = NoofDecimals
        copy.NoOfIntegers = NoOfIntegers
        copy.ParamID = ParamID
        copy.UnitID = UnitID
        ' Value.Clone throws NullReferenceException when Value is Nothing, so a weight read from
        ' XML without its Value element cannot be cloned.
        copy.Value = Value.Clone
        Return copy
    End Function
End Class

'''<remarks/>
<System.Serializable(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PreferenceGasCalculatorCustomGasesUserGas6MolecularWeightValue
    
    ''' <summary>
    ''' Same six slots as the viscosity values, here paired with a Clone method.
    ''' </summary>
    Private CG1Field As Double
    
    Private CG2Field As Double
    
    Private CG3Field As Double
    
    Private CG4Field As Double
    
    Private CG5Field As Double
    
    Private CG6Field As Double
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set
            Me.CG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set
            Me.CG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set
            Me.CG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set
            Me.CG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set
            Me.CG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set
            Me.CG6Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Name lookup identical to the viscosity value indexers: item("CG1") returns CG1, and an
    ''' unmatched name returns 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas6MolecularWeightValue).GetProperties
                If PropName = pi.Name.ToString Then
                    ' The first match ends the Get, and CDbl unboxes the Double read by
                    ' reflection.
                    Return CDbl(pi.GetValue(Me, Nothing))
                End If
            Next
        End Get
    End Property
    
    ''' <summary>
    ''' Same write-by-name rule as the other value classes; an unmatched name leaves all slots as
    ''' they were.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas6MolecularWeightValue).GetProperties
                If PropName = pi.Name.ToString Then
                    pi.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property
    
    ''' <summary>
    ''' Copies the six Doubles into a new instance. Because Double is a value type, the copy shares
    ''' nothing with the source; for example, setting copy.CG1 = 3 leaves the source's CG1
    ''' unchanged.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas6MolecularWeightValue
        Dim copy As New PreferenceGasCalculatorCustomGasesUserGas6MolecularWeightValue()
        copy.CG1 = CG1
        copy.CG2 = CG2
        copy.CG3 = CG3
        copy.CG4 = CG4
        copy.CG5 = CG5
        copy.CG6 = CG6
        Return copy
    End Function
End Class
