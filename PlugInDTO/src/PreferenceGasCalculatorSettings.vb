' Defines the XML-serializable settings block of the gas calculator. The root object holds
' temperature, humidity, viscosity and molecular weight groups. The temperature group splits into
' inspiratory and expiratory parameters, and each parameter keeps its numbers in a separate Value
' object. Each Clone shown here calls Clone on its child objects, so one call on the root gives a
' deep copy, provided that no child along the way is Nothing.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

''' <summary>
''' Root of the settings tree. Its four group properties carry no XmlAttribute, so each one is
''' written as a child element.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True)>  _
Public Class PreferenceGasCalculatorCalculatorSettings
    
    ''' <summary>
    ''' Each group field stays Nothing until it is assigned or filled by the deserializer.
    ''' </summary>
    Private TemperatureField As PreferenceGasCalculatorCalculatorSettingsTemperature
    
    Private HumidityField As PreferenceGasCalculatorCalculatorSettingsHumidity
    
    Private ViscosityField As PreferenceGasCalculatorCalculatorSettingsViscosity
    
    Private MolecularWeightField As PreferenceGasCalculatorCalculatorSettingsMolecularWeight
    
    
    Public Property Temperature() As PreferenceGasCalculatorCalculatorSettingsTemperature
        Get
            Return Me.TemperatureField
        End Get
        Set
            Me.TemperatureField = value
        End Set
    End Property
    
    Public Property Humidity() As PreferenceGasCalculatorCalculatorSettingsHumidity
        Get
            Return Me.HumidityField
        End Get
        Set
            Me.HumidityField = value
        End Set
    End Property
    
    Public Property Viscosity() As PreferenceGasCalculatorCalculatorSettingsViscosity
        Get
            Return Me.ViscosityField
        End Get
        Set
            Me.ViscosityField = value
        End Set
    End Property
    
    Public Property MolecularWeight() As PreferenceGasCalculatorCalculatorSettingsMolecularWeight
        Get
            Return Me.MolecularWeightField
        End Get
        Set
            Me.MolecularWeightField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Calls Clone on all four groups, so each group must be present. If one is Nothing, a
    ''' NullReferenceException is raised partway through and the copy is never returned.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettings
        Dim copy As New PreferenceGasCalculatorCalculatorSettings()
        copy.Humidity = Me.Humidity.Clone()
        copy.MolecularWeight = Me.MolecularWeight.Clone()
        copy.Temperature = Me.Temperature.Clone()
        copy.Viscosity = Me.Viscosity.Clone()
        Return copy
    End Function
    
End Class

''' <summary>
''' Temperature group: an inspiratory and an expiratory child element plus ParamID and DisplayName
''' attributes.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True)>  _
Public Class PreferenceGasCalculatorCalculatorSettingsTemperature
    
    ''' <summary>
    ''' Inspiratory and Expiratory use distinct types, so each side has its own Clone.
    ''' </summary>
    Private InspiratoryField As PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratory
    
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratory
    
    Private ParamIDField As String
    
    Private DisplayNameField As String
    
    
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set
            Me.InspiratoryField = value
        End Set
    End Property
    
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorSettingsTemperatureExpiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set
            Me.ExpiratoryField = value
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
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DisplayName and ParamID are copied by reference, which is enough because strings are
    ''' immutable. Both children are cloned, so neither child may be Nothing.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsTemperature
        Dim copy As New PreferenceGasCalculatorCalculatorSettingsTemperature()
        copy.DisplayName = Me.DisplayName
        copy.Expiratory = Me.Expiratory.Clone()
        copy.Inspiratory = Me.Inspiratory.Clone()
        copy.ParamID = Me.ParamID
        Return copy
    End Function
    
End Class

''' <summary>
''' Inspiratory temperature parameter: descriptive attributes plus a Value child that holds the
''' numbers.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True)>  _
Public Class PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratory
    
    ''' <summary>
    ''' Written as a child element and Nothing until it is set.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    ''' <summary>
    ''' Byte, so values in the XML must lie between 0 and 255 to load.
    ''' </summary>
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    ''' <summary>
    ''' The limits stay as strings and are not parsed or enforced here.
    ''' </summary>
    Private MaxValueField As String
    
    Private MinValueField As String
    
    
    Public Property Value() As PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratoryValue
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
    ''' Copies the attributes and calls Clone on Value, so edits made through the copy stay local to
    ''' it.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratory
        Dim copy As New PreferenceGasCalculatorCalculatorSettingsTemperatureInspiratory()
        copy.Datatype = Me.Datatype
        copy.MaxValue = Me.MaxValue
        copy.MinValue = Me.MinValue
        copy.NoofDecimals = Me.NoofDecimals
        copy.NoOfIntegers = Me.NoOfIntegers
        copy.ParamID = Me.ParamID
        ' Raises a NullReferenceException if Value was never set.
        copy.Value = Me.Value.Clone()
        Return copy
    End Function
    
End Class
