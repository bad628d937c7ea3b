' Defines XML-serializable data holders for configurable gas calculator entries. A container class
' carries identifying and numeric text as XML attributes and owns a BalanceGas object plus
' Inspiratory and Expiratory objects. The Inspiratory and Expiratory objects each own a Value
' object with thirteen Double slots, BG1 to BG13, alongside formatting and limit metadata.
' XmlSerializer maps properties marked XmlAttribute to attributes and unmarked object properties
' to nested elements, so the object tree follows the XML nesting. The slot classes also expose a
' string-keyed indexer and a SetPropertyValue counterpart that find a slot by reflection, so a
' caller can address it by a name such as "BG7". Every class has a Clone that copies its scalars
' and recursively clones the child objects it owns, so an edited copy leaves the original
' untouched.
Option Strict Off
Option Explicit On

'''<remarks/>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PreferenceGasCalculatorCalculatorCustom8ExpiratoryValue
    
    ''' <summary>
    ''' Backing store for BG1; the thirteen BGn fields start at 0.0 until set directly, through the
    ''' indexer, or by deserialization.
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Default indexer, so obj("BG3") works as well as obj.BG3. It finds the property whose
            ' name matches PropName and reads it by reflection.
            Dim aProperty As System.Reflection.PropertyInfo
            ' GetProperties is called again on every access, and the scan is linear over the
            ' public properties, including the indexer itself. Repeated name lookups in a loop
            ' therefore cost more than calling the typed property directly.
            For Each aProperty In GetType(PreferenceGasCalculatorCalculatorCustom8ExpiratoryValue).GetProperties
                Dim sel As String = aProperty.Name.ToString
                ' The match uses Visual Basic's = on strings, so it needs the exact property name,
                ' such as "BG10". Whether letter case matters follows the project's Option Compare
                ' setting.
                If PropName = sel Then
                    ' The empty index array reads a plain property. GetValue returns Object, and
                    ' assigning it to a Double without a cast depends on Option Strict Off at the
                    ' top of the file.
                    Dim value As Double = aProperty.GetValue(Me, New Object() {})
                    ' Returns on the first match. If no name matches, the Get falls off its end
                    ' and Visual Basic yields Double's default. For example, obj("BG14") reads as
                    ' 0.0 rather than raising an error.
                    Return value
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Write-only partner of the indexer. For example, obj.SetPropertyValue("BG5") = 2.5 stores 2.5
    ''' through the BG5 setter. An unknown name leaves every slot unchanged and raises nothing.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim aProperty As System.Reflection.PropertyInfo
            For Each aProperty In GetType(PreferenceGasCalculatorCalculatorCustom8ExpiratoryValue).GetProperties
                Dim sel As String = aProperty.Name.ToString
                ' The loop has no Exit For, so it keeps scanning after a hit. Property names are
                ' unique within the type, so at most one SetValue call happens per assignment.
                If PropName = sel Then
                    aProperty.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As Double
        Get
            ' Plain pass-through accessor. Like the other BGn properties, it applies no range or
            ' sign check, so any Double, including NaN, is stored as given.
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Produces an independent copy. All thirteen slots are Double value types, so editing the
    ''' clone's BG1 leaves this object's BG1 unchanged.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom8ExpiratoryValue

        Dim NewClone As New PreferenceGasCalculatorCalculatorCustom8ExpiratoryValue

        ' Each assignment goes through the public setters. A setter that later gains validation
        ' would apply to cloned values as well.
        NewClone.BG1 = BG1
        NewClone.BG2 = BG2
        NewClone.BG3 = BG3
        NewClone.BG4 = BG4
        NewClone.BG5 = BG5
        NewClone.BG6 = BG6
        NewClone.BG7 = BG7
        NewClone.BG8 = BG8
        NewClone.BG9 = BG9
        NewClone.BG10 = BG10
        NewClone.BG11 = BG11
        NewClone.BG12 = BG12
        NewClone.BG13 = BG13


        Return NewClone
    End Function


End Class

'''<remarks/>
<System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Public Class PreferenceGasCalculatorCalculatorCustom9
    
    ''' <summary>
    ''' The three child references start as Nothing. Clone dereferences all three, so they must be
    ''' filled, by code or by deserializing an XML with those child elements, before Clone is
    ''' called.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorCustom9BalanceGas
    
    Private InspiratoryField As PreferenceGasCalculatorCalculatorCustom9Inspiratory
    
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCustom9Expiratory
    
    ''' <summary>
    ''' Attribute-mapped identifier. It is copied into clones as is, so a clone shares the same
    ''' ParamID unless the caller changes it.
    ''' </summary>
    Private ParamIDField As String

    Private DisplayNameField As String

    ''' <summary>
    ''' Molecular weight is kept as text from the XML attribute. Nothing in this class parses or
    ''' checks it as a number, so any conversion and its failure handling happen in the callers.
    ''' </summary>
    Private MolecularWeightField As String

    ''' <summary>
    ''' Like ViscosityIntercept below, this is stored as an unparsed string attribute.
    ''' </summary>
    Private ViscosityCoefficientField As String

    Private ViscosityInterceptField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MolecularWeight() As String
        Get
            Return Me.MolecularWeightField
        End Get
        Set
            Me.MolecularWeightField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityCoefficient() As String
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set
            Me.ViscosityCoefficientField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityIntercept() As String
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set
            Me.ViscosityInterceptField = value
        End Set
    End Property

    '''<remarks/>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom9BalanceGas
        Get
            ' BalanceGas, Inspiratory and Expiratory carry no XmlAttribute marker, so
            ' XmlSerializer writes each of them as a nested child element rather than an
            ' attribute.
            Return Me.BalanceGasField
        End Get
        Set
            Me.BalanceGasField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom9Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set
            Me.InspiratoryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom9Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set
            Me.ExpiratoryField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Deep copy: the three owned children are cloned through their own Clone methods, and the
    ''' string attributes are copied by reference.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom9

        Dim NewClone As New PreferenceGasCalculatorCalculatorCustom9

        ' If BalanceGas, Expiratory or Inspiratory is Nothing, the matching line throws
        ' NullReferenceException and no clone is returned.
        NewClone.BalanceGas = BalanceGas.Clone
        NewClone.Expiratory = Expiratory.Clone
        NewClone.Inspiratory = Inspiratory.Clone
        ' Sharing the string references is enough for an independent copy, because .NET strings
        ' are immutable. Reassigning a string on the clone never changes the original.
        NewClone.DisplayName = DisplayName
        NewClone.MolecularWeight = MolecularWeight
        NewClone.ParamID = ParamID
        NewClone.ViscosityCoefficient = ViscosityCoefficient
        NewClone.ViscosityIntercept = ViscosityIntercept

        Return NewClone
    End Function

End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Public Class PreferenceGasCalculatorCalculatorCustom9BalanceGas
    
    ''' <summary>
    ''' One Boolean per BGn name, using the same thirteen names as the Double slots in the value
    ''' classes. All of them start False.
    ''' </summary>
    Private BG1Field As Boolean
    
    Private BG2Field As Boolean
    
    Private BG3Field As Boolean
    
    Private BG4Field As Boolean
    
    Private BG5Field As Boolean
    
    Private BG6Field As Boolean
    
    Private BG7Field As Boolean
    
    Private BG8Field As Boolean
    
    Private BG9Field As Boolean
    
    Private BG10Field As Boolean
    
    Private BG11Field As Boolean
    
    Private BG12Field As Boolean
    
    Private BG13Field As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            ' Same reflection lookup as in the Double slot classes, typed to Boolean. For example,
            ' obj("BG2") returns BG2, and a name that matches nothing yields False.
            Dim aProperty As System.Reflection.PropertyInfo
            For Each aProperty In GetType(PreferenceGasCalculatorCalculatorCustom9BalanceGas).GetProperties
                Dim sel As String = aProperty.Name.ToString
                If PropName = sel Then
                    ' The implicit conversion from the Object that GetValue returns to Boolean
                    ' relies on Option Strict Off.
                    Dim value As Boolean = aProperty.GetValue(Me, New Object() {})
                    Return value
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' For example, obj.SetPropertyValue("BG4") = True sets BG4. A misspelled name changes no flag
    ''' and reports nothing.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            Dim aProperty As System.Reflection.PropertyInfo
            For Each aProperty In GetType(PreferenceGasCalculatorCalculatorCustom9BalanceGas).GetProperties
                Dim sel As String = aProperty.Name.ToString
                ' There is no early exit, but property names are unique, so at most one flag is
                ' written per call.
                If PropName = sel Then
                    aProperty.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As Boolean
        Get
            ' Plain accessor with no side effects. Setting one BGn flag never changes another.
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As Boolean
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As Boolean
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As Boolean
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As Boolean
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As Boolean
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As Boolean
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As Boolean
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As Boolean
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As Boolean
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As Boolean
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As Boolean
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As Boolean
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all thirteen flags. The assignment order, BG1 then BG10 to BG13 then BG2 to BG9, has
    ''' no effect because each line writes a separate field.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom9BalanceGas

        Dim NewClone As New PreferenceGasCalculatorCalculatorCustom9BalanceGas

        NewClone.BG1 = BG1
        NewClone.BG10 = BG10
        NewClone.BG11 = BG11
        NewClone.BG12 = BG12
        NewClone.BG13 = BG13
        NewClone.BG2 = BG2
        NewClone.BG3 = BG3
        NewClone.BG4 = BG4
        NewClone.BG5 = BG5
        NewClone.BG6 = BG6
        NewClone.BG7 = BG7
        NewClone.BG8 = BG8
        NewClone.BG9 = BG9

        Return NewClone
    End Function


End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Public Class PreferenceGasCalculatorCalculatorCustom9Inspiratory
    
    ''' <summary>
    ''' This owned child holds the thirteen Double slots and is written as a nested element. It
    ''' starts as Nothing, and Clone requires it to be set.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorCustom9InspiratoryValue
    
    Private ParamIDField As String
    
    ''' <summary>
    ''' Data type label stored as free text from the XML attribute. This class does not interpret
    ''' it.
    ''' </summary>
    Private DatatypeField As String
    
    ''' <summary>
    ''' Byte limits the value to 0–255. XmlSerializer cannot read an attribute outside that range
    ''' into this field.
    ''' </summary>
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Bounds are kept as strings and are not compared with the slots in Value here. Any range
    ''' enforcement happens in the code that reads these properties.
    ''' </summary>
    Private MaxValueField As String
    
    Private MinValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom9InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the metadata fields first and then deep-clones Value. The clone gets its own slot
    ''' object, so edits to its BGn values do not reach the original.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom9Inspiratory

        Dim NewClone As New PreferenceGasCalculatorCalculatorCustom9Inspiratory

        NewClone.Datatype = Datatype
        NewClone.MaxValue = MaxValue
        NewClone.MinValue = MinValue
        NewClone.NoofDecimals = NoofDecimals
        NewClone.NoOfIntegers = NoOfIntegers
        NewClone.ParamID = ParamID
        ' Throws NullReferenceException when Value is Nothing, for example after deserializing XML
        ' that lacks the Value child element.
        NewClone.Value = Value.Clone

        Return NewClone
    End Function

End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Public Class PreferenceGasCalculatorCalculatorCustom9InspiratoryValue
    
    ''' <summary>
    ''' Slot storage for the Inspiratory side. It has the same layout as the Expiratory value
    ''' classes, so one BGn name addresses the matching slot in each.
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Lookup by name through reflection. For example, value("BG11") returns BG11Field, and
            ' an unmatched name returns 0.0.
            Dim aProperty As System.Reflection.PropertyInfo
            For Each aProperty In GetType(PreferenceGasCalculatorCalculatorCustom9InspiratoryValue).GetProperties
                Dim sel As String = aProperty.Name.ToString
                If PropName = sel Then
                    ' Depends on Option Strict Off for the implicit conversion from Object to
                    ' Double.
                    Dim value As Double = aProperty.GetValue(Me, New Object() {})
                    Return value
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' For example, value.SetPropertyValue("BG1") = 21.0 stores 21.0 in BG1. An unmatched name
    ''' leaves all slots as they were.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim aProperty As System.Reflection.PropertyInfo
            For Each aProperty In GetType(PreferenceGasCalculatorCalculatorCustom9InspiratoryValue).GetProperties
                Dim sel As String = aProperty.Name.ToString
                If PropName = sel Then
                    aProperty.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As Double
        Get
            ' Plain accessor with no validation, the same as the other twelve BGn properties in
            ' this class.
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all thirteen Double slots by value, giving a fully independent slot object.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom9InspiratoryValue

        Dim NewClone As New PreferenceGasCalculatorCalculatorCustom9InspiratoryValue

        NewClone.BG1 = BG1
        NewClone.BG2 = BG2
        NewClone.BG3 = BG3
        NewClone.BG4 = BG4
        NewClone.BG5 = BG5
        NewClone.BG6 = BG6
        NewClone.BG7 = BG7
        NewClone.BG8 = BG8
        NewClone.BG9 = BG9
        NewClone.BG10 = BG10
        NewClone.BG11 = BG11
        NewClone.BG12 = BG12
        NewClone.BG13 = BG13

        Return NewClone
    End Function

End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Public Class PreferenceGasCalculatorCalculatorCustom9Expiratory
    
    ''' <summary>
    ''' Owned slot object for the Expiratory side. It is serialized as a nested element and must be
    ''' non-Nothing before Clone.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorCustom9ExpiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    ''' <summary>
    ''' Byte range 0–255. Like NoofDecimals, it is stored without checks against Value or the bounds
    ''' strings.
    ''' </summary>
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' Upper and lower bounds are kept as unparsed strings. Clone copies them as is.
    ''' </summary>
    Private MaxValueField As String
    
    Private MinValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom9ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property


    ''' <summary>
    ''' Has the same structure as the Inspiratory Clone: it copies the metadata and then deep-clones
    ''' the owned Value object.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom9Expiratory

        Dim NewClone As New PreferenceGasCalculatorCalculatorCustom9Expiratory

        NewClone.Datatype = Datatype
        NewClone.MaxValue = MaxValue
        NewClone.MinValue = MinValue
        NewClone.NoofDecimals = NoofDecimals
        NewClone.NoOfIntegers = NoOfIntegers
        NewClone.ParamID = ParamID

        ' This line is the deep-copy step. It fails with NullReferenceException when Value is
        ' Nothing, and then no partial clone is returned.
        NewClone.Value = Value.Clone


        Return NewClone
    End Function
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Public Class PreferenceGasCalculatorCalculatorCustom9ExpiratoryValue
    
    ''' <summary>
    ''' Thirteen Double slots for the Expiratory side of this container. They start at 0.0.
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Reflection lookup identical to the other slot classes. For example, value("BG6")
            ' returns BG6, and an unknown name yields 0.0.
            Dim aProperty As System.Reflection.PropertyInfo
            For Each aProperty In GetType(PreferenceGasCalculatorCalculatorCustom9ExpiratoryValue).GetProperties
                Dim sel As String = aProperty.Name.ToString
                If PropName = sel Then
                    ' The implicit conversion from Object to Double relies on Option Strict Off.
                    Dim value As Double = aProperty.GetValue(Me, New Object() {})
                    Return value
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' For example, value.SetPropertyValue("BG13") = 0.5 writes BG13. No exception is raised when
    ''' the name matches nothing.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim aProperty As System.Reflection.PropertyInfo
            For Each aProperty In GetType(PreferenceGasCalculatorCalculatorCustom9ExpiratoryValue).GetProperties
                Dim sel As String = aProperty.Name.ToString
                If PropName = sel Then
                    aProperty.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As Double
        Get
            ' Plain accessor with no side effects on the other slots.
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property


    ''' <summary>
    ''' Copies all thirteen Double slots by value, so the clone and the original can be changed
    ''' independently.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom9ExpiratoryValue

        Dim NewClone As New PreferenceGasCalculatorCalculatorCustom9ExpiratoryValue

        NewClone.BG1 = BG1
        NewClone.BG2 = BG2
        NewClone.BG3 = BG3
        NewClone.BG4 = BG4
        NewClone.BG5 = BG5
        NewClone.BG6 = BG6
        NewClone.BG7 = BG7
        NewClone.BG8 = BG8
        NewClone.BG9 = BG9
        NewClone.BG10 = BG10
        NewClone.BG11 = BG11
        NewClone.BG12 = BG12
        NewClone.BG13 = BG13

        Return NewClone
    End Function

End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Public Class PreferenceGasCalculatorCalculatorCustom10

    ''' <summary>
    ''' Same layout as the container above, but typed to its own child classes. The three references
    ''' start as Nothing.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorCustom10BalanceGas

    Private InspiratoryField As PreferenceGasCalculatorCalculatorCustom10Inspiratory

    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCustom10Expiratory

    Private ParamIDField As String

    Private DisplayNameField As String

    ''' <summary>
    ''' Numeric-looking attributes are stored as strings here as well and are not parsed by this
    ''' class.
    ''' </summary>
    Private MolecularWeightField As String

    Private ViscosityCoefficientField As String

    Private ViscosityInterceptField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MolecularWeight() As String
        Get
            Return Me.MolecularWeightField
        End Get
        Set
            Me.MolecularWeightField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityCoefficient() As String
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set
            Me.ViscosityCoefficientField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityIntercept() As String
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set
            Me.ViscosityInterceptField = value
        End Set
    End Property

    '''<remarks/>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom10BalanceGas
        Get
            ' Written as a nested element, as Inspiratory and Expiratory are, because none of the
            ' three carries XmlAttribute.
            Return Me.BalanceGasField
        End Get
        Set
            Me.BalanceGasField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom10Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set
            Me.InspiratoryField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom10Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set
            Me.ExpiratoryField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Deep-clones the three owned children through their Clone methods and shares the immutable
    ''' strings. A Nothing child makes this throw before any copy is returned.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom10

        Dim NewClone As New PreferenceGasCalculatorCalculatorCustom10

        ' The children are cloned in the order BalanceGas, Expiratory, Inspiratory. The order does
        ' not matter, because each writes a separate property of the new object.
        NewClone.BalanceGas = BalanceGas.Clone
        NewClone.Expiratory = Expiratory.Clone
        NewClone.Inspiratory = Inspiratory.Clone
        NewClone.DisplayName = DisplayName
        NewClone.MolecularWeight = MolecularWeight
        NewClone.ParamID = ParamID
        NewClone.ViscosityCoefficient = ViscosityCoefficient
        NewClone.ViscosityIntercept = ViscosityIntercept


        ' The returned object shares no mutable state with this one, provided each child's own
        ' Clone copies its contents.
        Return NewClone

    End Function

End Class
