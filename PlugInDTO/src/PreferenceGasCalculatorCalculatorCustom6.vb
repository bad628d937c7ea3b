' Describes a further gas entry with the same layout as the Custom5 entry, built on its own
' Custom6 child types. It holds a set of BG flags, an inspiratory parameter and an expiratory
' parameter, plus string attributes for ID, display name, molecular weight and viscosity
' coefficient and intercept. The three child objects have no XmlAttribute mark, so XmlSerializer
' writes them as nested elements, while the strings become attributes. Clone deep-copies the
' children through their own Clone methods and carries the strings over as they are.
Option Strict On
Option Explicit On

Imports System

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd","2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PreferenceGasCalculatorCalculatorCustom6
    
    Private BalanceGasField As PreferenceGasCalculatorCalculatorCustom6BalanceGas
    
    Private InspiratoryField As PreferenceGasCalculatorCalculatorCustom6Inspiratory
    
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCustom6Expiratory
    
    Private ParamIDField As String
    
    Private DisplayNameField As String
    
    ''' <summary>
    ''' The molecular weight and both viscosity values are stored as strings. This class applies no
    ''' numeric check to them, so any text, or Nothing, is kept as given.
    ''' </summary>
    Private MolecularWeightField As String
    
    Private ViscosityCoefficientField As String
    
    Private ViscosityInterceptField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MolecularWeight() As String
        Get
            Return Me.MolecularWeightField
        End Get
        Set
            Me.MolecularWeightField = value
        End Set
    End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityCoefficient() As String
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set
            Me.ViscosityCoefficientField = value
        End Set
    End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityIntercept() As String
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set
            Me.ViscosityInterceptField = value
        End Set
    End Property
    
    ''' <summary>
    ''' BalanceGas is Nothing until it is assigned or read from XML, and Clone needs it to be set.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom6BalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set
            Me.BalanceGasField = value
        End Set
    End Property
    
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom6Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set
            Me.InspiratoryField = value
        End Set
    End Property
    
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom6Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set
            Me.ExpiratoryField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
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
	''' The three children are cloned before any string is copied. If BalanceGas, Expiratory or
	''' Inspiratory is Nothing, its Clone call throws a NullReferenceException and nothing is
	''' returned. The copied strings are shared with the original, but .NET strings cannot be
	''' changed in place, so later edits to one object's attributes do not reach the other.
	''' </summary>
	Public Function Clone() As PreferenceGasCalculatorCalculatorCustom6
        Dim Objectvar As New PreferenceGasCalculatorCalculatorCustom6
        Objectvar.BalanceGas = BalanceGas.Clone()
        Objectvar.Expiratory = Expiratory.Clone()
        Objectvar.Inspiratory = Inspiratory.Clone()
        Objectvar.DisplayName = DisplayName
        Objectvar.MolecularWeight = MolecularWeight
        Objectvar.ParamID = ParamID
        Objectvar.ViscosityCoefficient = ViscosityCoefficient
        Objectvar.ViscosityIntercept = ViscosityIntercept
        Return Objectvar
    End Function
End Class
