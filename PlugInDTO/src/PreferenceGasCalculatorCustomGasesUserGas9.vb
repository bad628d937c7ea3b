' Represents UserGas9 as an XML element with ParamID and DisplayName as attributes. Four settings
' sit under it as child elements: gas type, molecular weight, viscosity coefficient and viscosity
' intercept. Clone builds a copy by duplicating each child, two through their own Clone methods
' and two through Preference.CopyOf.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlType(AnonymousType:=true)>  _
Public Partial Class PreferenceGasCalculatorCustomGasesUserGas9
    
    Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas9GasType
    
    Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas9MolecularWeight
    
    Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficient
    
    Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas9ViscosityIntercept
    
    Private paramIDField As String
    
    Private displayNameField As String
    
    '''<remarks/>
    Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas9GasType
        Get
            Return Me.gasTypeField
        End Get
        Set
            Me.gasTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas9MolecularWeight
        Get
            Return Me.molecularWeightField
        End Get
        Set
            Me.molecularWeightField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas9ViscosityCoefficient
        Get
            Return Me.viscosityCoefficientField
        End Get
        Set
            Me.viscosityCoefficientField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas9ViscosityIntercept
        Get
            Return Me.viscosityInterceptField
        End Get
        Set
            Me.viscosityInterceptField = value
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
    
    ''' <summary>
    ''' Copies all six properties. GasType and MolecularWeight are dereferenced without a check, so
    ''' both must be set before this is called. The two viscosity settings go through
    ''' Preference.CopyOf, and its result is assigned as returned. DisplayName and ParamID are
    ''' shared string references, which cannot let one copy change the other because .NET strings
    ''' are immutable.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas9
        Dim x As New PreferenceGasCalculatorCustomGasesUserGas9
        x.DisplayName = Me.DisplayName
        ' The copied GasType shares its ListValue entries with this one, as GasType.Clone
        ' explains.
        x.GasType = Me.GasType.Clone()

        x.MolecularWeight = Me.MolecularWeight.Clone()
        x.ParamID = Me.ParamID
        x.ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
        x.ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)
        Return x
    End Function
End Class
