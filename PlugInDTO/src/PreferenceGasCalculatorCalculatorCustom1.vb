' Holds one custom gas entry as an XML-bound object. Its identity and physical constants are
' string attributes, and it has three child objects, BalanceGas, Inspiratory and Expiratory, that
' XmlSerializer writes as nested elements because they carry no XmlAttribute mark. Data moves in
' and out only through the property pairs, and each pair is a plain get/set over its backing field
' with no checks. Clone builds a new instance and asks each child for its own Clone, so the copy
' shares no child object with the source. All three children must be set before Clone is called.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' AnonymousType:=True makes the serializer treat this class as the unnamed type nested inside its
''' parent element, not as a named schema type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom1

    Private BalanceGasField As PreferenceGasCalculatorCalculatorCustom1BalanceGas

    Private InspiratoryField As PreferenceGasCalculatorCalculatorCustom1Inspiratory

    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCustom1Expiratory

    Private ParamIDField As String

    Private DisplayNameField As String

    ''' <summary>
    ''' Molecular weight and the two viscosity values are kept as text, so nothing here parses them
    ''' or checks their range; a non-numeric string passes through unchanged.
    ''' </summary>
    Private MolecularWeightField As String

    Private ViscosityCoefficientField As String

    Private ViscosityInterceptField As String

#Region " Properites "

    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom1BalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom1BalanceGas)
            Me.BalanceGasField = value
        End Set
    End Property

    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom1Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom1Inspiratory)
            Me.InspiratoryField = value
        End Set
    End Property

    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom1Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom1Expiratory)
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

#End Region

#Region " Methods "

    ''' <summary>
    ''' Builds a copy that owns new child objects; if BalanceGas, Expiratory or Inspiratory is
    ''' Nothing, the matching .Clone call throws NullReferenceException before anything is returned.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom1
        Dim newClone As New PreferenceGasCalculatorCalculatorCustom1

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


        ' Strings cannot be changed in place, so sharing their references still leaves the
        ' returned object independent: changing a child or a string on it does not touch the
        ' source.
        Return newClone

    End Function

#End Region

End Class
