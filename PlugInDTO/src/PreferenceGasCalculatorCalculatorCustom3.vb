''' <summary>
''' Groups one gas definition: a BalanceGas object of thirteen flags, Inspiratory and Expiratory
''' parameter objects, and attribute strings for an identifier, a display name, a molecular weight
''' and two viscosity figures. XmlSerializer writes the three objects as child elements and the
''' strings as attributes of this element. Clone copies the three children through their own Clone
''' methods and copies the strings across, producing a definition that can be edited apart from the
''' source.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom3

    Private BalanceGasField As PreferenceGasCalculatorCalculatorCustom3BalanceGas

    Private InspiratoryField As PreferenceGasCalculatorCalculatorCustom3Inspiratory

    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCustom3Expiratory

    Private ParamIDField As String

    Private DisplayNameField As String

    Private MolecularWeightField As String

    Private ViscosityCoefficientField As String
    Private ViscosityInterceptField As String


    ''' <summary>
    ''' Numeric quantities such as this one are held as attribute text; nothing in this class parses
    ''' or validates them.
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
    ''' BalanceGas, Inspiratory and Expiratory carry no XmlAttribute marker, so each is written as a
    ''' child element. All three are Nothing until assigned or deserialized.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom3BalanceGas
        Get
            Return Me.BalanceGasField
        End Get

        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom3BalanceGas)
            Me.BalanceGasField = value
        End Set
    End Property


    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom3Inspiratory
        Get
            Return Me.InspiratoryField
        End Get

        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom3Inspiratory)
            Me.InspiratoryField = value
        End Set
    End Property


    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom3Expiratory
        Get
            Return Me.ExpiratoryField
        End Get

        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom3Expiratory)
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

    ''' <summary>
    ''' All three children must be set before calling Clone. If any is Nothing, its Clone call
    ''' throws a NullReferenceException and no copy is returned. The five strings are shared by
    ''' reference, which is enough as .NET strings cannot change.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom3
        Dim u As New PreferenceGasCalculatorCalculatorCustom3
        u.BalanceGas = Me.BalanceGas.Clone
        u.Expiratory = Me.Expiratory.Clone
        u.Inspiratory = Me.Inspiratory.Clone
        u.DisplayName = Me.DisplayName
        u.MolecularWeight = Me.MolecularWeight
        u.ParamID = Me.ParamID
        u.ViscosityCoefficient = Me.ViscosityCoefficient
        u.ViscosityIntercept = Me.ViscosityIntercept
        Return u
    End Function

End Class
