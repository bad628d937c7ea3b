' Holds a second custom gas entry with the same shape as the first. It has string attributes for
' ID, display name, molecular weight and two viscosity values, and three child objects for balance
' gas, inspiratory and expiratory data that are written as nested XML elements. Each property only
' reads or writes its private field. Clone builds a new instance, gets the three children through
' their own Clone methods and copies the strings by reference.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
  System.SerializableAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom2


    ''' <summary>
    ''' The three child fields start as Nothing and stay so unless a setter or the serializer fills
    ''' them; Clone depends on them being set.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorCustom2BalanceGas

    Private InspiratoryField As PreferenceGasCalculatorCalculatorCustom2Inspiratory

    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCustom2Expiratory

    Private ParamIDField As String

    Private DisplayNameField As String

    Private MolecularWeightField As String

    Private ViscosityCoefficientField As String

    Private ViscosityInterceptField As String
#Region " Properites "

    ''' <summary>
    ''' These three numeric quantities are stored as strings, so any text is accepted, and no unit
    ''' or range rule applies here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MolecularWeight() As String
        Get
            Return Me.MolecularWeightField
        End Get
        Set(ByVal value As String)
            Me.MolecularWeightField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityCoefficient() As String
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set(ByVal value As String)
            Me.ViscosityCoefficientField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityIntercept() As String
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set(ByVal value As String)
            Me.ViscosityInterceptField = value
        End Set
    End Property

    ''' <summary>
    ''' This property and the next two are object-typed with no XmlAttribute mark, so they are
    ''' serialized as child elements, while the string properties become attributes.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom2BalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom2BalanceGas)
            Me.BalanceGasField = value
        End Set
    End Property

    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom2Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom2Inspiratory)
            Me.InspiratoryField = value
        End Set
    End Property

    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom2Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom2Expiratory)
            Me.ExpiratoryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set(ByVal value As String)
            Me.DisplayNameField = value
        End Set
    End Property


#End Region

#Region " Methods "

    ''' <summary>
    ''' Calling .Clone on a child that is Nothing throws NullReferenceException, so BalanceGas,
    ''' Expiratory and Inspiratory must all be assigned before copying.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom2
        Dim newClone As New PreferenceGasCalculatorCalculatorCustom2

        ' Objects 
        newClone.BalanceGas = Me.BalanceGas.Clone
        newClone.Expiratory = Me.Expiratory.Clone
        newClone.Inspiratory = Me.Inspiratory.Clone

        ' Simple Types
        newClone.DisplayName = Me.DisplayName
        newClone.MolecularWeight = Me.MolecularWeight
        newClone.ParamID = Me.ParamID
        newClone.ViscosityCoefficient = Me.ViscosityCoefficient
        newClone.ViscosityIntercept = Me.ViscosityIntercept


        ' Strings are immutable, so sharing their references leaves the copy unaffected by later
        ' assignments on the source.
        Return newClone

    End Function
#End Region

End Class
