' Maps one part of an XML preference document onto classes that XmlSerializer can read and write.
' Each numeric parameter element carries descriptive and formatting attributes, plus a child Value
' element that holds six Double slots, CG1 to CG6. A gas-type element carries thirteen string
' slots, BG1 to BG13, and a repeated list of options. The Value classes and the gas-type class can
' read and write a slot by its name through reflection, so callers can loop over "CG1".."CG6" or
' "BG1".."BG13" instead of naming each property. The second user gas's Clone calls GasType.Clone
' and MolecularWeight.Clone, which in turn calls Value.Clone, and copies its two viscosity
' parameters through Preference.CopyOf.
Imports System.Xml.Serialization
Imports System.Reflection

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficient
    
    ''' <summary>
    ''' The child Value element holds the numbers. It has no XmlAttribute, so it is written as a
    ''' nested element named Value. It stays Nothing until it is assigned or read from XML.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficientValue
    
    ''' <summary>
    ''' ParamID, UnitID and DisplayName below become attributes of this element. XmlSerializer
    ''' writes no attribute for a string that is Nothing.
    ''' </summary>
    Private paramIDField As String
    
    Private unitIDField As String
    
    Private displayNameField As String
    
    ''' <summary>
    ''' DefaultValue and SetValue are Decimal attributes, and the intercept class has neither. When
    ''' the attribute is absent from the XML, the field keeps its default of 0.
    ''' </summary>
    Private defaultValueField As Decimal
    
    Private setValueField As Decimal
    
    ''' <summary>
    ''' Select is kept as free text, and nothing in this class interprets it.
    ''' </summary>
    Private selectField As String
    
    Private datatypeField As String
    
    ''' <summary>
    ''' NoOfIntegers and NoofDecimals are Byte, so they only hold 0 to 255. Attribute text that is
    ''' out of that range or not an integer makes deserialization fail.
    ''' </summary>
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    ''' <summary>
    ''' MaxValue and MinValue are held as text. This class never parses them or checks DefaultValue,
    ''' SetValue or the CG values against them.
    ''' </summary>
    Private maxValueField As String
    
    Private minValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficientValue
        Get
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
            ' The brackets around Select escape the Visual Basic keyword. The serialized attribute
            ' name is still Select.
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficientValue
    
    ''' <summary>
    ''' Six Double slots are written as attributes CG1 to CG6 on the Value element. An absent
    ''' attribute leaves its slot at 0.
    ''' </summary>
    Private CG1Field As Double
    
    Private CG2Field As Double
    
    Private CG3Field As Double
    
    Private CG4Field As Double
    
    Private CG5Field As Double
    
    Private CG6Field As Double

    ''' <summary>
    ''' This is the default property, so callers can write v("CG3") instead of v.CG3. It scans the
    ''' type's public properties, compares each name with PropName using =, and returns the first
    ''' match converted to Double. If no name matches, the Get ends without a Return and yields 0.
    ''' Example: with CG3 = 1.5, v("CG3") gives 1.5 and v("CG9") gives 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Double
        Get
            Dim objPropInfo As PropertyInfo
            Dim PropNameOBJ As String
            Dim returnvalue As Double
            ' The property list is fetched by reflection on every call. Each lookup therefore
            ' walks the whole property list until it finds a match.
            For Each objPropInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficientValue).GetProperties
                PropNameOBJ = objPropInfo.Name.ToString()
                If PropName = PropNameOBJ Then
                    ' The matching property is read with no index arguments. CType then turns the
                    ' boxed result into a Double.
                    returnvalue = CType(objPropInfo.GetValue(Me, Nothing), Double)
                    Return returnvalue
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' This is the write counterpart of the indexer. v.SetPropertyValue("CG2") = 4.25 assigns 4.25
    ''' to CG2. A name that matches no property leaves every slot unchanged and raises no error.
    ''' </summary>
    Public WriteOnly Property [SetPropertyValue](ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim objPropInfo As PropertyInfo
            Dim PropNameOBJ As String
            For Each objPropInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas1ViscosityCoefficientValue).GetProperties
                PropNameOBJ = objPropInfo.Name.ToString()
                If PropName = PropNameOBJ Then
                    ' SetValue goes through the property's own setter, so the assignment lands in
                    ' the matching CG field.
                    objPropInfo.SetValue(Me, value, Nothing)
                End If
            Next

        End Set
    End Property
    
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
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas1ViscosityIntercept
    
    ''' <summary>
    ''' The layout matches the coefficient class above, except that this class has no DefaultValue,
    ''' SetValue or Select members. Attributes with those names on this element are therefore not
    ''' mapped to anything.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas1ViscosityInterceptValue
    
    Private paramIDField As String
    
    Private unitIDField As String
    
    Private displayNameField As String
    
    Private datatypeField As String
    
    ''' <summary>
    ''' These are Byte again, with the same 0 to 255 limit on the XML text as in the coefficient
    ''' class.
    ''' </summary>
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    ''' <summary>
    ''' The limits are kept as unparsed strings here too.
    ''' </summary>
    Private maxValueField As String
    
    Private minValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas1ViscosityInterceptValue
        Get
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas1ViscosityInterceptValue
    
    ''' <summary>
    ''' These are the same six Double slots as the coefficient's Value. Each is 0 when its attribute
    ''' is missing.
    ''' </summary>
    Private CG1Field As Double
    
    Private CG2Field As Double
    
    Private CG3Field As Double
    
    Private CG4Field As Double
    
    Private CG5Field As Double
    
    Private CG6Field As Double

    ''' <summary>
    ''' This is a name lookup by reflection, the same as in the coefficient Value class. It returns
    ''' the matching CG value, or 0 when no property has that name.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Double
        Get
            Dim objPropInfo As PropertyInfo
            Dim PropNameOBJ As String
            Dim returnvalue As Double
            For Each objPropInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas1ViscosityInterceptValue).GetProperties
                PropNameOBJ = objPropInfo.Name.ToString()
                If PropName = PropNameOBJ Then
                    returnvalue = CType(objPropInfo.GetValue(Me, Nothing), Double)
                    Return returnvalue
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' This sets the property whose name equals PropName. With an unknown name it does nothing.
    ''' </summary>
    Public WriteOnly Property [SetPropertyValue](ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim objPropInfo As PropertyInfo
            Dim PropNameOBJ As String
            For Each objPropInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas1ViscosityInterceptValue).GetProperties
                PropNameOBJ = objPropInfo.Name.ToString()
                If PropName = PropNameOBJ Then
                    objPropInfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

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
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas2
    
    ''' <summary>
    ''' The four child objects are written as nested elements, in the order of their properties.
    ''' Clone below expects each of them to be set.
    ''' </summary>
    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas2GasType
    
    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas2MolecularWeight
    
    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficient
    
    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas2ViscosityIntercept
    
    ''' <summary>
    ''' ParamID and DisplayName are attributes on the user-gas element itself.
    ''' </summary>
    Private paramIDField As String
    
    Private displayNameField As String

    ''' <summary>
    ''' Copies the second user gas. DisplayName and ParamID are copied, and GasType and
    ''' MolecularWeight are deep-copied through their own Clone methods. ViscosityCoefficient and
    ''' ViscosityIntercept are copied through an XML round trip, so changing a CG value through
    ''' one does not show up in the other.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas2
        Dim UserGas2 As New PreferenceGasCalculatorCustomGasesUserGas2
        UserGas2.DisplayName = Me.DisplayName
        ' If GasType or MolecularWeight is Nothing, calling Clone on it throws
        ' NullReferenceException before the new object is returned.
        UserGas2.GasType = Me.GasType.Clone()
        ' MolecularWeight.Clone also clones its Value, so the copy's CG numbers can change without
        ' touching the original's.
        UserGas2.MolecularWeight = Me.MolecularWeight.Clone()
        UserGas2.ParamID = Me.ParamID
        ' ViscosityCoefficient and ViscosityIntercept are copied through an XML round trip, so the
        ' copy gets its own objects.
        UserGas2.ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
        UserGas2.ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)
        ' The returned object shares no mutable parts with Me except the ListValue entries inside
        ' GasType. Array.Clone copies those entries by reference.
        Return UserGas2
    End Function

    '''<remarks/>
    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas2GasType
        Get
            Return Me.gasTypeField
        End Get
        Set
            Me.gasTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas2MolecularWeight
        Get
            Return Me.molecularWeightField
        End Get
        Set
            Me.molecularWeightField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas2ViscosityCoefficient
        Get
            Return Me.viscosityCoefficientField
        End Get
        Set
            Me.viscosityCoefficientField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas2ViscosityIntercept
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
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas2GasType

    ''' <summary>
    ''' Each array entry is one option, with an ID and a label. XmlElement("ListValue") writes them
    ''' as repeated ListValue children with no wrapping element. An array with no entries writes no
    ''' ListValue elements.
    ''' </summary>
    Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas2GasTypeListValue

    Private paramIDField As String

    Private displayNameField As String

    ''' <summary>
    ''' BG1 to BG13 are thirteen string attribute slots. They are stored as raw text and never
    ''' parsed here.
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
    ''' NoOfIntegers and NoofDecimals are strings in this class, unlike the Byte properties
    ''' elsewhere. Any text in the XML deserializes without a range check.
    ''' </summary>
    Private noOfIntegersField As String

    Private noofDecimalsField As String

    Private maxValueField As String

    Private minValueField As String

    ''' <summary>
    ''' This field backs the UserGas2NameLength attribute. It is a string, so no length rule is
    ''' applied to DisplayName or any other value here.
    ''' </summary>
    Private UserGas2NameLengthField As String

    ''' <summary>
    ''' This is the default property, so gt("BG4") reads BG4. Unlike the Double lookups, it scans
    ''' every property without stopping early and returns String.Empty when no name matches. A
    ''' property that matches but is unset gives Nothing, not String.Empty. Example: with BG4 = "7",
    ''' gt("BG4") gives "7" and gt("BG99") gives "".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property [GetPropertyValue](ByVal PropName As String) As String
        Get
            Dim objPropInfo As PropertyInfo
            Dim PropNameOBJ As String
            Dim returnstring As String = String.Empty
            For Each objPropInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas2GasType).GetProperties
                PropNameOBJ = objPropInfo.Name.ToString()
                If PropName = PropNameOBJ Then
                    ' CType turns the boxed property value back into a String. A Nothing value
                    ' stays Nothing.
                    returnstring = CType(objPropInfo.GetValue(Me, Nothing), String)
                End If
            Next
            Return returnstring
        End Get
    End Property

    ''' <summary>
    ''' gt.SetPropertyValue("BG2") = "x" assigns "x" to BG2. Every property whose name matches is
    ''' set, and an unknown name changes nothing.
    ''' </summary>
    Public WriteOnly Property [SetPropertyValue](ByVal PropName As String) As String
        Set(ByVal value As String)
            Dim objPropInfo As PropertyInfo
            Dim PropNameOBJ As String
            For Each objPropInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas2GasType).GetProperties
                PropNameOBJ = objPropInfo.Name.ToString()
                If PropName = PropNameOBJ Then
                    ' The value is passed as a String, which matches the String type of the BG and
                    ' other attribute properties.
                    objPropInfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' This builds a new gas type with each attribute copied from Me. Strings are immutable, so
    ''' copying their references gives the copy values that cannot be changed through the original.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas2GasType
        Dim GasType As New PreferenceGasCalculatorCustomGasesUserGas2GasType

        GasType.BG1 = Me.BG1
        GasType.BG10 = Me.BG10
        GasType.BG11 = Me.BG11
        GasType.BG12 = Me.BG12
        GasType.BG13 = Me.BG13
        GasType.BG2 = Me.BG2
        GasType.BG3 = Me.BG3
        GasType.BG4 = Me.BG4
        GasType.BG5 = Me.BG5
        GasType.BG6 = Me.BG6
        GasType.BG7 = Me.BG7
        GasType.BG8 = Me.BG8
        GasType.BG9 = Me.BG9
        GasType.Datatype = Me.Datatype
        GasType.DisplayName = Me.DisplayName
        ' Array.Clone makes a new array that holds the same ListValue objects. Replacing an
        ' element in the copy does not affect Me, but changing an element's DisplayName shows up
        ' in both. If ListValue is Nothing, this line throws NullReferenceException.
        GasType.ListValue = DirectCast(Me.ListValue.Clone(), PreferenceGasCalculatorCustomGasesUserGas2GasTypeListValue())
        GasType.MaxValue = Me.MaxValue
        GasType.MinValue = Me.MinValue
        GasType.NoofDecimals = Me.NoofDecimals
        GasType.NoOfIntegers = Me.NoOfIntegers
        GasType.ParamID = Me.ParamID
        GasType.Select = Me.Select
        ' UserGas2NameLength is copied along with the other attributes, so the copy keeps the same
        ' stored length text.
        GasType.UserGas2NameLength = Me.UserGas2NameLength


        ' The copy is complete once every attribute has been assigned, with ListValue as the only
        ' member that is not fully separate from Me.
        Return GasType

    End Function
    '''<remarks/> 
    <System.Xml.Serialization.XmlElementAttribute("ListValue")>  _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas2GasTypeListValue()
        Get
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
    Public Property UserGas2NameLength() As String
        Get
            Return Me.UserGas2NameLengthField
        End Get
        Set(ByVal value As String)
            Me.UserGas2NameLengthField = value
        End Set
    End Property


End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas2GasTypeListValue
    
    ''' <summary>
    ''' Each option has an ID and a display label, both written as attributes. This class has no
    ''' Clone, so copies of an array of options share these objects.
    ''' </summary>
    Private listValueIDField As String
    
    Private displayNameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListValueID() As String
        Get
            ' Returns the option's ID, which is Nothing when the ListValue element carried no
            ' ListValueID attribute.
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas2MolecularWeight
    
    ''' <summary>
    ''' The layout matches the viscosity intercept: a child Value element plus descriptive and
    ''' formatting attributes.
    ''' </summary>
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas2MolecularWeightValue
    
    Private paramIDField As String
    
    Private unitIDField As String
    
    Private displayNameField As String
    
    Private datatypeField As String
    
    ''' <summary>
    ''' These are Byte, so the XML text must be an integer from 0 to 255 to deserialize.
    ''' </summary>
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    Private maxValueField As String
    
    Private minValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas2MolecularWeightValue
        Get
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
    ''' This copies every attribute; the Byte values are copied as values. Value is copied through
    ''' its own Clone, so the CG slots are separate objects. If Value is Nothing, Me.Value.Clone()
    ''' throws NullReferenceException.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas2MolecularWeight
        Dim molecularweight As New PreferenceGasCalculatorCustomGasesUserGas2MolecularWeight

        molecularweight.Datatype = Me.Datatype
        molecularweight.DisplayName = Me.DisplayName
        molecularweight.MaxValue = Me.MaxValue
        molecularweight.MinValue = Me.MinValue
        molecularweight.NoofDecimals = Me.NoofDecimals
        molecularweight.NoOfIntegers = Me.NoOfIntegers
        molecularweight.ParamID = Me.ParamID
        molecularweight.UnitID = Me.UnitID
        ' This is the only nested object in this class, so after this line nothing is shared with
        ' Me.
        molecularweight.Value = Me.Value.Clone()
        Return molecularweight
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas2MolecularWeightValue
    
    ''' <summary>
    ''' These are six Double slots written as attributes of the Value element. Each is 0 when its
    ''' attribute is absent.
    ''' </summary>
    Private CG1Field As Double
    
    Private CG2Field As Double
    
    Private CG3Field As Double
    
    Private CG4Field As Double
    
    Private CG5Field As Double
    
    Private CG6Field As Double

    ''' <summary>
    ''' This is a name lookup by reflection, as in the other Value classes. mw.Value("CG1") returns
    ''' CG1, and an unknown name gives 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Double
        Get
            Dim objPropInfo As PropertyInfo
            Dim PropNameOBJ As String
            Dim returnvalue As Double
            For Each objPropInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas2MolecularWeightValue).GetProperties
                PropNameOBJ = objPropInfo.Name.ToString()
                If PropName = PropNameOBJ Then
                    returnvalue = CType(objPropInfo.GetValue(Me, Nothing), Double)
                    Return returnvalue
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' This assigns to the CG property whose name matches. An unmatched name leaves the object as
    ''' it was.
    ''' </summary>
    Public WriteOnly Property [SetPropertyValue](ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim objPropInfo As PropertyInfo
            Dim PropNameOBJ As String
            For Each objPropInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas2MolecularWeightValue).GetProperties
                PropNameOBJ = objPropInfo.Name.ToString()
                If PropName = PropNameOBJ Then
                    objPropInfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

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
    ''' Doubles are value types, so copying CG1 to CG6 one by one gives a fully independent copy.
    ''' This is the last step of the MolecularWeight.Clone chain.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas2MolecularWeightValue
        Dim Value As New PreferenceGasCalculatorCustomGasesUserGas2MolecularWeightValue
        Value.CG1 = Me.CG1
        Value.CG2 = Me.CG2
        Value.CG3 = Me.CG3
        Value.CG4 = Me.CG4
        Value.CG5 = Me.CG5
        Value.CG6 = Me.CG6
        Return Value
    End Function

End Class
