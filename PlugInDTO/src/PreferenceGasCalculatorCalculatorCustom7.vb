' Bundles one gas entry for XML: five string attributes and three child elements, a BalanceGas
' flag set plus Inspiratory and Expiratory parameter descriptions. Clone makes a deep copy by
' delegating to each child's Clone, so the copy's child objects are independent of the original's.
Option Explicit On
Option Strict On
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom7

    ''' <summary>
    ''' The three child fields start as Nothing, and Clone needs all of them filled.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorCustom7BalanceGas

    Private InspiratoryField As PreferenceGasCalculatorCalculatorCustom7Inspiratory

    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCustom7Expiratory

    Private ParamIDField As String

    Private DisplayNameField As String

    Private MolecularWeightField As String

    Private ViscosityCoefficientField As String

    Private ViscosityInterceptField As String

    ''' <summary>
    ''' These values are stored as text with no parsing or range check in this class, so any string,
    ''' including an empty one, round-trips as written.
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
    ''' The three object properties carry no XmlAttributeAttribute, so each becomes a nested element
    ''' named after the property. One absent from the XML stays Nothing.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom7BalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set(ByVal Value As PreferenceGasCalculatorCalculatorCustom7BalanceGas)
            Me.BalanceGasField = Value
        End Set
    End Property

    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom7Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal Value As PreferenceGasCalculatorCalculatorCustom7Inspiratory)
            Me.InspiratoryField = Value
        End Set
    End Property

    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom7Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal Value As PreferenceGasCalculatorCalculatorCustom7Expiratory)
            Me.ExpiratoryField = Value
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

    ''' <summary>
    ''' Each child is duplicated through its own Clone, so editing the copy's BalanceGas,
    ''' Inspiratory or Expiratory leaves this instance unchanged. The strings need no duplication
    ''' because they are immutable. All three children must be non-null, because a missing one makes
    ''' its Clone call throw NullReferenceException and no copy is returned.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom7

        Dim copy As New PreferenceGasCalculatorCalculatorCustom7()

        copy.BalanceGas = Me.BalanceGas.Clone
        copy.Expiratory = Me.Expiratory.Clone
        copy.Inspiratory = Me.Inspiratory.Clone
        copy.DisplayName = Me.DisplayName
        copy.MolecularWeight = Me.MolecularWeight
        copy.ParamID = Me.ParamID
        copy.ViscosityCoefficient = Me.ViscosityCoefficient
        copy.ViscosityIntercept = Me.ViscosityIntercept

        Return copy

    End Function

End Class
