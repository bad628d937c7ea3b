' Describes the gas-type choice of UserGas9. Its selectable entries are serialized as repeated
' ListValue child elements. String attributes hold thirteen BG slots, the current selection,
' formatting limits and a name length. Every attribute is held as text, including the digit counts
' and bounds, so nothing is parsed or range-checked on the way in. The default indexer and
' SetPropertyValue read or write any string property by name, which suits looping over BG1 to
' BG13. Clone gives a copy whose scalar values are independent while the list entries stay shared.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlType(AnonymousType:=true)>  _
Public Partial Class PreferenceGasCalculatorCustomGasesUserGas9GasType
    
    ''' <summary>
    ''' Stays Nothing when the XML has no ListValue elements. XmlElementAttribute on the property
    ''' writes each array item as its own sibling ListValue element, with no wrapping element around
    ''' the array.
    ''' </summary>
    Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas9GasTypeListValue
    
    Private paramIDField As String
    
    Private displayNameField As String
    
    ''' <summary>
    ''' BG1–BG13 are plain strings, and no rule here ties them to the ListValue entries or to each
    ''' other.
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
    
    ''' <summary>
    ''' Holds the chosen entry as text; nothing here checks its contents against ListValue.
    ''' </summary>
    Private selectField As String
    
    Private datatypeField As String
    
    ''' <summary>
    ''' These digit counts are strings, unlike the Byte counts on the molecular-weight setting. Text
    ''' such as "abc" therefore deserializes without error and must be parsed by whoever uses it.
    ''' </summary>
    Private noOfIntegersField As String
    
    Private noofDecimalsField As String
    
    Private maxValueField As String
    
    Private minValueField As String
    
    ''' <summary>
    ''' Held as text like the rest, and no code here limits DisplayName or any other string to this
    ''' length.
    ''' </summary>
    Private UserGas9NameLengthField As String
    
    <XmlAttribute> _
    Default Public Overloads ReadOnly Property GetPropertyValue(ByVal PropName As String) As String
        Get
            ' Starting from String.Empty means a name that matches no property returns "" rather
            ' than Nothing, so obj("BG14") gives "". A matched property that holds Nothing still
            ' yields Nothing through CStr.
            GetPropertyValue = String.Empty
            ' Scans the declared class's properties rather than Me.GetType, so properties a
            ' derived class adds cannot be reached here.
            For Each aPropInfo As System.Reflection.PropertyInfo In _
              GetType(PreferenceGasCalculatorCustomGasesUserGas9GasType).GetProperties
                Dim sPropName As String = aPropInfo.Name.ToString
                If PropName = sPropName Then
                    GetPropertyValue = CStr(aPropInfo.GetValue(Me, New Object() {}))
                End If
            Next
        End Get
    End Property
    
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As String
        Set(ByVal value As String)
            ' Walks the runtime type's properties and stops at the first name match, while an
            ' unknown name changes nothing. The named property must be String-typed, because
            ' SetValue rejects a String value for a property of another type such as ListValue.
            For Each aPropInfo As System.Reflection.PropertyInfo In _
              Me.GetType.GetProperties
                Dim sPropName As String = aPropInfo.Name.ToString
                If PropName = sPropName Then
                    aPropInfo.SetValue(Me, value, Nothing)
                    Exit For
                End If
            Next
        End Set
    End Property
    
    '''<remarks/>
    <XmlElementAttribute("ListValue")>  _
    Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas9GasTypeListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG1() As String
        Get
            Return Me.bG1Field
        End Get
        Set
            Me.bG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG2() As String
        Get
            Return Me.bG2Field
        End Get
        Set
            Me.bG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG3() As String
        Get
            Return Me.bG3Field
        End Get
        Set
            Me.bG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG4() As String
        Get
            Return Me.bG4Field
        End Get
        Set
            Me.bG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG5() As String
        Get
            Return Me.bG5Field
        End Get
        Set
            Me.bG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG6() As String
        Get
            Return Me.bG6Field
        End Get
        Set
            Me.bG6Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG7() As String
        Get
            Return Me.bG7Field
        End Get
        Set
            Me.bG7Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG8() As String
        Get
            Return Me.bG8Field
        End Get
        Set
            Me.bG8Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG9() As String
        Get
            Return Me.bG9Field
        End Get
        Set
            Me.bG9Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG10() As String
        Get
            Return Me.bG10Field
        End Get
        Set
            Me.bG10Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG11() As String
        Get
            Return Me.bG11Field
        End Get
        Set
            Me.bG11Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG12() As String
        Get
            Return Me.bG12Field
        End Get
        Set
            Me.bG12Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property BG13() As String
        Get
            Return Me.bG13Field
        End Get
        Set
            Me.bG13Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set
            Me.selectField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property NoOfIntegers() As String
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property NoofDecimals() As String
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property MaxValue() As String
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property MinValue() As String
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property UserGas9NameLength() As String
        Get
            Return Me.UserGas9NameLengthField
        End Get
        Set
            Me.UserGas9NameLengthField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Copies all 23 stored values one by one. The strings are shared references, which cannot
    ''' carry edits between copies because .NET strings are immutable. Only the ListValue array is
    ''' duplicated, so replacing an element of the copy's array, as in x.ListValue(0) = New
    ''' PreferenceGasCalculatorCustomGasesUserGas9GasTypeListValue, leaves the original array
    ''' untouched.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas9GasType
        Dim x As New PreferenceGasCalculatorCustomGasesUserGas9GasType
        x.BG1 = Me.BG1
        x.BG10 = Me.BG10
        x.BG11 = Me.BG11
        x.BG12 = Me.BG12
        x.BG13 = Me.BG13
        x.BG2 = Me.BG2
        x.BG3 = Me.BG3
        x.BG4 = Me.BG4
        x.BG5 = Me.BG5
        x.BG6 = Me.BG6
        x.BG7 = Me.BG7
        x.BG8 = Me.BG8
        x.BG9 = Me.BG9
        x.Datatype = Me.Datatype
        x.DisplayName = Me.DisplayName
        ' Array.Clone is shallow, so the new array holds the same ListValue objects. Editing an
        ' entry's DisplayName shows in both copies. A ListValue of Nothing stays Nothing in the
        ' copy.
        If Me.ListValue IsNot Nothing Then x.ListValue = DirectCast(Me.ListValue.Clone(), PlugInDTO.PreferenceGasCalculatorCustomGasesUserGas9GasTypeListValue())
        x.MaxValue = Me.MaxValue
        x.MinValue = Me.MinValue
        x.NoofDecimals = Me.NoofDecimals
        x.NoOfIntegers = Me.NoOfIntegers
        x.ParamID = Me.ParamID
        x.Select = Me.Select
        x.UserGas9NameLength = Me.UserGas9NameLength
        Return x
    End Function
End Class
