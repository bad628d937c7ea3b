' Holds the molecular-weight setting of UserGas9. It has a Value child element with six Double
' terms, plus attributes for ID, unit, label, type name, digit counts and bounds. The UserGas9
' Clone calls this Clone, which also copies down into Value, so a copy can be edited without
' touching the original.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlType(AnonymousType:=true)>  _
Public Partial Class PreferenceGasCalculatorCustomGasesUserGas9MolecularWeight
    
    Private valueField As PreferenceGasCalculatorCustomGasesUserGas9MolecularWeightValue
    
    Private paramIDField As String
    
    Private unitIDField As String
    
    Private displayNameField As String
    
    Private datatypeField As String
    
    ''' <summary>
    ''' Byte restricts the digit counts to 0–255. XML text outside that range, or text that is not a
    ''' number, makes deserialization throw.
    ''' </summary>
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    ''' <summary>
    ''' The bounds stay as unparsed text, and this class never compares Value's terms with them.
    ''' </summary>
    Private maxValueField As String
    
    Private minValueField As String
    
    '''<remarks/>
    Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas9MolecularWeightValue
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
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
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set
            Me.unitIDField = value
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
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property NoofDecimals() As Byte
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
    
    ''' <summary>
    ''' Copies all nine stored values. The strings are shared references, which are immutable, and
    ''' the Byte counts are copied by value. Only Value needs its own Clone, since sharing it would
    ''' let a change to CG1 in one copy show in the other.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas9MolecularWeight
        Dim x As New PreferenceGasCalculatorCustomGasesUserGas9MolecularWeight

        ' The order of these assignments does not matter, because each setter only stores its
        ' value and performs no cross-checks.
        x.Datatype = Me.Datatype
        x.DisplayName = Me.DisplayName
        x.MaxValue = Me.MaxValue
        x.MinValue = Me.MinValue
        x.NoofDecimals = Me.NoofDecimals
        x.NoOfIntegers = Me.NoOfIntegers
        x.ParamID = Me.ParamID
        x.UnitID = Me.UnitID
        ' Value may be Nothing, and the copy then keeps Nothing too. An element with
        ' no Value child deserializes to Nothing.
        If Me.Value IsNot Nothing Then x.Value = Me.Value.Clone()
        Return x

    End Function
End Class
