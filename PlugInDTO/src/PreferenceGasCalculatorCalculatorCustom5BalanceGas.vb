' Holds thirteen Boolean flags, BG1 through BG13, each read and written as an XML attribute. It
' offers a reflection-based reader and writer that take a flag's name as a string, and a Clone
' that copies every flag into a new instance. Code that picks a flag at run time goes through the
' default indexer and SetPropertyValue, while XmlSerializer and direct callers use the typed BG
' properties. The backing fields are the only state, and all access reaches them through the BG
' properties.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd","2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PreferenceGasCalculatorCalculatorCustom5BalanceGas
    
    ''' <summary>
    ''' Every BG flag starts as False and keeps that value until it is set, so an attribute absent
    ''' from the XML reads as False.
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
    ''' Default indexer, so obj("BG4") returns BG4. It scans the public properties from
    ''' GetProperties, compares each name with PropName, and unboxes the match to Boolean. If no
    ''' property has that name, the getter ends without Return and yields False, the Boolean
    ''' default, which cannot be told apart from a flag that is really off.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            ' The loop only compares names. It does not check the property type, and this works
            ' here because every BG property is Boolean.
            Dim pi As System.Reflection.PropertyInfo
            For Each pi In GetType(PreferenceGasCalculatorCalculatorCustom5BalanceGas).GetProperties()
                Dim strPropName As String = pi.Name.ToString()
                If PropName = strPropName Then
                    Return CType(pi.GetValue(Me, Nothing), Boolean)
                End If
            Next
        End Get
    End Property
    
    ''' <summary>
    ''' Write counterpart of the indexer. SetPropertyValue("BG2") = True finds the property named
    ''' BG2 and sets BG2Field through the BG2 setter. An unknown name leaves every flag as it was,
    ''' without raising an error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            Dim pi As System.Reflection.PropertyInfo
            For Each pi In GetType(PreferenceGasCalculatorCalculatorCustom5BalanceGas).GetProperties()
                Dim strPropName As String = pi.Name.ToString()
                If PropName = strPropName Then
                    ' The Boolean is boxed and passed to the matching setter with no index
                    ' arguments. Scanning continues after a match, but property names are unique,
                    ' so at most one flag changes.
                    pi.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property
    
    ''' <summary>
    ''' Each BG property passes straight through to its field. Setting one flag never touches the
    ''' others, so any combination of the thirteen is allowed.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As Boolean
        Get
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As Boolean
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As Boolean
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As Boolean
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As Boolean
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As Boolean
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As Boolean
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As Boolean
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As Boolean
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As Boolean
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As Boolean
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As Boolean
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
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
    ''' The assignments follow name-sort order (BG1, BG10 to BG13, then BG2 to BG9) rather than
    ''' numeric order. Each copies one independent value type, so the order has no effect on the
    ''' result. A flag added to the class must be added here as well, or the clone will leave it
    ''' False.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom5BalanceGas
        Dim Objectvar As New PreferenceGasCalculatorCalculatorCustom5BalanceGas
        Objectvar.BG1 = BG1
        Objectvar.BG10 = BG10
        Objectvar.BG11 = BG11
        Objectvar.BG12 = BG12
        Objectvar.BG13 = BG13
        Objectvar.BG2 = BG2
        Objectvar.BG3 = BG3
        Objectvar.BG4 = BG4
        Objectvar.BG5 = BG5
        Objectvar.BG6 = BG6
        Objectvar.BG7 = BG7
        Objectvar.BG8 = BG8
        Objectvar.BG9 = BG9
        Return Objectvar
    End Function
End Class
