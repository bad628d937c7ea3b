' Holds the XML-serializable settings for a custom gas calculator. One class keeps thirteen BG
' on/off flags. Inspiratory and expiratory parameter classes each pair descriptive attributes
' (ParamID, Datatype, digit counts, limits) with a Value object that keeps one Double per BG slot.
' The flag and slot classes expose BG1 to BG13 both directly and by name, through the
' reflection-based GetPropertyValue indexer and SetPropertyValue, so callers can loop over slot
' names instead of branching thirteen ways. Every Clone here builds a new instance and copies each
' field, calling Clone on Value, so the copy can be edited without touching the source.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' Thirteen Boolean flags, one per BG slot, all serialized as XML attributes; a slot whose
''' attribute is absent from the XML keeps the Boolean default, False.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True)>  _
Public Class PreferenceGasCalculatorCalculatorCustom10BalanceGas
    
    ''' <summary>
    ''' BG1Field through BG13Field each back exactly one BG property, and within this class that
    ''' property is the only code that reads or writes the field.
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
    
    
    ''' <summary>
    ''' Default indexer, so obj("BG3") returns BG3. It scans this class's public properties by
    ''' reflection and returns the value of the first one whose Name equals PropName, converting the
    ''' Object from GetValue to Boolean. If no name matches, the Get runs off its end and yields
    ''' False, so a misspelled slot name reads the same as an unset flag instead of raising an
    ''' error.
    ''' </summary>
    <XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            ' GetType names this class directly, so properties added by a subclass are not found
            ' here, unlike in SetPropertyValue, which uses the runtime type.
            Dim myPropertyInfo() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorCustom10BalanceGas).GetProperties()
            Dim i As Integer
            For i = 0 To myPropertyInfo.Length - 1
                Dim PropertyName As String = myPropertyInfo(i).Name.ToString()
                ' Plain = comparison, so case sensitivity follows the project's Option Compare
                ' setting; under Binary, "bg3" matches nothing and the getter returns False.
                If PropName = PropertyName Then
                    ' The empty argument array is passed because the BG properties take no index
                    ' parameters.
                    Return myPropertyInfo(i).GetValue(Me, New Object() {})
                End If
            Next i
        End Get
    End Property
    
    ''' <summary>
    ''' Write-only companion to the indexer: obj.SetPropertyValue("BG3") = True stores True in BG3.
    ''' A name that matches no property leaves the object unchanged without any error. The loop does
    ''' not stop at a match, so every property with that name is written.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            ' Me.GetType() returns the runtime type, so in a subclass its own public properties
            ' can also be set by name.
            Dim myPropertyInfo() As System.Reflection.PropertyInfo = Me.GetType().GetProperties()
            Dim i As Integer
            For i = 0 To myPropertyInfo.Length - 1
                Dim PropertyName As String = myPropertyInfo(i).Name.ToString()
                If PropName = PropertyName Then
                    ' Nothing stands for the index list of a parameterless property; the Boolean
                    ' is boxed and goes through the BG setter.
                    myPropertyInfo(i).SetValue(Me, value, Nothing)
                End If
            Next i
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an XML attribute named BG1; BG2 through BG13 below follow the same pattern.
    ''' </summary>
    <XmlAttributeAttribute()>  _
    Public Property BG1() As Boolean
        Get
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG2() As Boolean
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG3() As Boolean
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG4() As Boolean
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG5() As Boolean
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG6() As Boolean
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG7() As Boolean
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG8() As Boolean
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG9() As Boolean
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG10() As Boolean
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG11() As Boolean
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG12() As Boolean
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG13() As Boolean
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Copies all thirteen flags into a new object. Booleans are value types, so the copy shares no
    ''' state with the original. The assignment order differs from the declaration order, which has
    ''' no effect because each setter stores only its own field.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom10BalanceGas
        Dim copy As New PreferenceGasCalculatorCalculatorCustom10BalanceGas()
        copy.BG1 = Me.BG1
        copy.BG10 = Me.BG10
        copy.BG11 = Me.BG11
        copy.BG12 = Me.BG12
        copy.BG13 = Me.BG13
        copy.BG2 = Me.BG2
        copy.BG3 = Me.BG3
        copy.BG4 = Me.BG4
        copy.BG5 = Me.BG5
        copy.BG6 = Me.BG6
        copy.BG7 = Me.BG7
        copy.BG8 = Me.BG8
        copy.BG9 = Me.BG9
        Return copy
    End Function
End Class

''' <summary>
''' One inspiratory parameter. Its numeric slot values sit in Value, and its descriptive attributes
''' travel with it in the same XML element.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True)>  _
Public Class PreferenceGasCalculatorCalculatorCustom10Inspiratory
    
    ''' <summary>
    ''' The Value property has no XmlAttribute, so Value is written as a child element instead of an
    ''' attribute. It stays Nothing until a caller or the deserializer assigns it.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorCustom10InspiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    ''' <summary>
    ''' Byte, so an attribute value outside 0 to 255 makes deserialization fail.
    ''' </summary>
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' The limits are kept as text; this class does not parse them or check Value against them.
    ''' </summary>
    Private MaxValueField As String
    
    Private MinValueField As String
    
    
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom10InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Strings are copied by reference, which is enough because .NET strings are immutable. Value
    ''' gets its own Clone, so editing the copy's slot values does not reach the original.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom10Inspiratory
        Dim copy As New PreferenceGasCalculatorCalculatorCustom10Inspiratory()
        copy.Datatype = Me.Datatype
        copy.MaxValue = Me.MaxValue
        copy.MinValue = Me.MinValue
        copy.NoofDecimals = Me.NoofDecimals
        copy.NoOfIntegers = Me.NoOfIntegers
        copy.ParamID = Me.ParamID
        ' Value must be set before Clone is called, because calling Clone on Nothing raises a
        ' NullReferenceException.
        copy.Value = Me.Value.Clone()
        Return copy
    End Function
    
End Class

''' <summary>
''' Thirteen Double slot values, BG1 to BG13, serialized as attributes, with the same by-name access
''' as the flag class; a slot missing from the XML stays at 0.0.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True)>  _
Public Class PreferenceGasCalculatorCalculatorCustom10InspiratoryValue
    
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
    ''' Same lookup as the flag indexer but typed Double: obj("BG5") returns BG5. An unknown name
    ''' returns 0.0, which cannot be told apart from a stored zero.
    ''' </summary>
    <XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Reflection runs on every read, so each indexed access costs a full property scan,
            ' compared with calling BG5 directly.
            Dim myPropertyInfo() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorCustom10InspiratoryValue).GetProperties()
            Dim i As Integer
            For i = 0 To myPropertyInfo.Length - 1
                Dim PropertyName As String = myPropertyInfo(i).Name.ToString()
                If PropName = PropertyName Then
                    ' GetValue returns the Double boxed as Object, and it is converted back to
                    ' Double on return.
                    Return myPropertyInfo(i).GetValue(Me, New Object() {})
                End If
            Next i
        End Get
    End Property
    
    ''' <summary>
    ''' obj.SetPropertyValue("BG5") = 21.5 stores 21.5 in BG5; an unknown name is ignored silently.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            ' The runtime type is used here, unlike the getter's fixed GetType, so subclass
            ' properties can be set as well.
            Dim myPropertyInfo() As System.Reflection.PropertyInfo = Me.GetType().GetProperties()
            Dim i As Integer
            For i = 0 To myPropertyInfo.Length - 1
                Dim PropertyName As String = myPropertyInfo(i).Name.ToString()
                If PropName = PropertyName Then
                    myPropertyInfo(i).SetValue(Me, value, Nothing)
                End If
            Next i
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Every slot is a Double, so this field-by-field copy is complete and independent of the
    ''' source.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom10InspiratoryValue
        Dim copy As New PreferenceGasCalculatorCalculatorCustom10InspiratoryValue()
        copy.BG1 = Me.BG1
        copy.BG2 = Me.BG2
        copy.BG3 = Me.BG3
        copy.BG4 = Me.BG4
        copy.BG5 = Me.BG5
        copy.BG6 = Me.BG6
        copy.BG7 = Me.BG7
        copy.BG8 = Me.BG8
        copy.BG9 = Me.BG9
        copy.BG10 = Me.BG10
        copy.BG11 = Me.BG11
        copy.BG12 = Me.BG12
        copy.BG13 = Me.BG13
        Return copy
    End Function
End Class

''' <summary>
''' Same shape as the inspiratory parameter, but it holds its own Value type, so the expiratory
''' slots are edited and cloned separately from the inspiratory ones.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True)>  _
Public Class PreferenceGasCalculatorCalculatorCustom10Expiratory
    
    ''' <summary>
    ''' Written as a child element, not an attribute, and Nothing until it is assigned or
    ''' deserialized.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorCustom10ExpiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    ''' <summary>
    ''' Byte range 0 to 255 applies here as well, so out-of-range XML fails to load.
    ''' </summary>
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    Private MaxValueField As String
    
    Private MinValueField As String
    
    
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom10ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Copies the attributes directly and calls Clone on Value, so slot edits on the copy stay
    ''' local.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom10Expiratory
        Dim copy As New PreferenceGasCalculatorCalculatorCustom10Expiratory()
        copy.Datatype = Me.Datatype
        copy.MaxValue = Me.MaxValue
        copy.MinValue = Me.MinValue
        copy.NoofDecimals = Me.NoofDecimals
        copy.NoOfIntegers = Me.NoOfIntegers
        copy.ParamID = Me.ParamID
        ' Value must be non-Nothing at this point, or the Clone call raises a
        ' NullReferenceException.
        copy.Value = Me.Value.Clone()
        Return copy
    End Function
    
End Class

''' <summary>
''' Expiratory counterpart of the inspiratory slot values: thirteen Doubles written as attributes,
''' 0.0 when absent.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True)>  _
Public Class PreferenceGasCalculatorCalculatorCustom10ExpiratoryValue
    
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
    ''' obj("BG2") returns BG2 by reflection; an unknown name falls through the loop and yields 0.0.
    ''' </summary>
    <XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim myPropertyInfo() As System.Reflection.PropertyInfo = GetType(PreferenceGasCalculatorCalculatorCustom10ExpiratoryValue).GetProperties()
            Dim i As Integer
            For i = 0 To myPropertyInfo.Length - 1
                Dim PropertyName As String = myPropertyInfo(i).Name.ToString()
                If PropName = PropertyName Then
                    Return myPropertyInfo(i).GetValue(Me, New Object() {})
                End If
            Next i
        End Get
    End Property
    
    ''' <summary>
    ''' Writes the named slot through its setter; a name matching no property changes nothing.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim myPropertyInfo() As System.Reflection.PropertyInfo = Me.GetType().GetProperties()
            Dim i As Integer
            For i = 0 To myPropertyInfo.Length - 1
                Dim PropertyName As String = myPropertyInfo(i).Name.ToString()
                If PropName = PropertyName Then
                    myPropertyInfo(i).SetValue(Me, value, Nothing)
                End If
            Next i
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    <XmlAttributeAttribute()>  _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Copies each slot in declaration order into a new, independent instance.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom10ExpiratoryValue
        Dim copy As New PreferenceGasCalculatorCalculatorCustom10ExpiratoryValue()
        copy.BG1 = Me.BG1
        copy.BG2 = Me.BG2
        copy.BG3 = Me.BG3
        copy.BG4 = Me.BG4
        copy.BG5 = Me.BG5
        copy.BG6 = Me.BG6
        copy.BG7 = Me.BG7
        copy.BG8 = Me.BG8
        copy.BG9 = Me.BG9
        copy.BG10 = Me.BG10
        copy.BG11 = Me.BG11
        copy.BG12 = Me.BG12
        copy.BG13 = Me.BG13
        Return copy
    End Function
End Class
