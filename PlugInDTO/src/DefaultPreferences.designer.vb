Option Strict Off
Option Explicit On

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosity
    
    Private InspiratoryField As PreferenceGasCalculatorCalculatorSettingsViscosityInspiratory
    
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorSettingsViscosityExpiratory
    
    Private ParamIDField As String
    
    Private DisplayNameField As String
    
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorSettingsViscosityInspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set
            Me.InspiratoryField = value
        End Set
    End Property
    
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorSettingsViscosityExpiratory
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
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosityInspiratory
    
    Private ValueField As PreferenceGasCalculatorCalculatorSettingsViscosityInspiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    Private MaxValueField As String
    
    Private MinValueField As String
    
    Public Property Value() As PreferenceGasCalculatorCalculatorSettingsViscosityInspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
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
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosityInspiratoryValue
    
    Private BG1Field As Double
    
    Private BG2Field As Double
    
    Private BG3Field As Double
    
    Private BG4Field As Double
    
    Private BG5Field As Double
    
    Private BG6Field As Double
    
    Private BG7Field As Double
    
    Private BG8Field As Double
    
    Private BG9Field As Double
    
    Private BG10Field As Double
    
    Private BG11Field As Double
    
    Private BG12Field As Double
    
    Private BG13Field As Double
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosityExpiratory
    
    Private ValueField As PreferenceGasCalculatorCalculatorSettingsViscosityExpiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    Private MaxValueField As String
    
    Private MinValueField As String
    
    Public Property Value() As PreferenceGasCalculatorCalculatorSettingsViscosityExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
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
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosityExpiratoryValue
    
    Private BG1Field As Double
    
    Private BG2Field As Double
    
    Private BG3Field As Double
    
    Private BG4Field As Double
    
    Private BG5Field As Double
    
    Private BG6Field As Double
    
    Private BG7Field As Double
    
    Private BG8Field As Double
    
    Private BG9Field As Double
    
    Private BG10Field As Double
    
    Private BG11Field As Double
    
    Private BG12Field As Double
    
    Private BG13Field As Double
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeight
    
    Private InspiratoryField As PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratory
    
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratory
    
    Private ParamIDField As String
    
    Private DisplayNameField As String
    
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set
            Me.InspiratoryField = value
        End Set
    End Property
    
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratory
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
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratory
    
    Private ValueField As PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    Private MaxValueField As String
    
    Private MinValueField As String
    
    Public Property Value() As PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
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
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratoryValue
    
    Private BG1Field As Double
    
    Private BG2Field As Double
    
    Private BG3Field As Double
    
    Private BG4Field As Double
    
    Private BG5Field As Double
    
    Private BG6Field As Double
    
    Private BG7Field As Double
    
    Private BG8Field As Double
    
    Private BG9Field As Double
    
    Private BG10Field As Double
    
    Private BG11Field As Double
    
    Private BG12Field As Double
    
    Private BG13Field As Double
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set
            Me.BG1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set
            Me.BG2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set
            Me.BG3Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set
            Me.BG4Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set
            Me.BG5Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set
            Me.BG6Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set
            Me.BG7Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set
            Me.BG8Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set
            Me.BG9Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set
            Me.BG10Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set
            Me.BG11Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set
            Me.BG12Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set
            Me.BG13Field = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratory
    
    Private ValueField As PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratoryValue
    
    Private ParamIDField As String
    
    Private DatatypeField As String
    
    Private NoOfIntegersField As Byte
    
    Private NoofDecimalsField As Byte
    
    Private MaxValueField As String
    
    Private MinValueField As String
    
    Public Property Value() As PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set
            Me.ValueField = value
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
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set
            Me.DatatypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set
            Me.NoOfIntegersField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set
            Me.NoofDecimalsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set
            Me.MaxValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set
            Me.MinValueField = value
        End Set
    End Property
End Class
