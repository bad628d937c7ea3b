Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolumeListValue
    
    Private listValueIDField As Byte
    
    Private displayNameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolumeListValue

        Dim newList As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305TidalVolumeListValue()

        newList.DisplayName = Me.DisplayName
        newList.ListValueID = Me.ListValueID

        Return newList
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingMode
    
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingModeListValue
    
    Private paramIDField As String
    
    Private displayNameField As String
    
    Private defaultValueField As Byte
    
    Private setValueField As Byte
    
    Private datatypeField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")>  _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingModeListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingMode

        Dim newSt As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingMode()
        newSt.Datatype = Me.Datatype
        newSt.DisplayName = Me.DisplayName
        newSt.ListValue = CType(Me.ListValue.Clone(), DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingModeListValue())

        For count As Integer = 0 To Me.ListValue.Length - 1
            newSt.ListValue(count) = Me.ListValue(count).CloneList()
        Next

        newSt.ParamID = Me.ParamID
        newSt.SetValue = Me.SetValue
        newSt.DefaultValue = Me.DefaultValue

        Return newSt

    End Function

End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingModeListValue
    
    Private listValueIDField As Byte
    
    Private displayNameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingModeListValue

        Dim newList As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVT305ZeroingModeListValue()

        newList.DisplayName = Me.DisplayName
        newList.ListValueID = Me.ListValueID

        Return newList
    End Function

End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommon
    
    Private showPreviousMonitorDataField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorData
    
    Private defaultLimitField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimit
    
    Private displayNameField As String
    
    '''<remarks/>
    Public Property ShowPreviousMonitorData() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorData
        Get
            Return Me.showPreviousMonitorDataField
        End Get
        Set
            Me.showPreviousMonitorDataField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DefaultLimit() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimit
        Get
            Return Me.defaultLimitField
        End Get
        Set
            Me.defaultLimitField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommon

        Dim newSt As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommon()

        newSt.DefaultLimit = Me.DefaultLimit.Clone()
        newSt.DisplayName = Me.DisplayName
        newSt.ShowPreviousMonitorData = Me.ShowPreviousMonitorData.Clone()

        Return newSt

    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorData
    
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorDataListValue
    
    Private paramIDField As String
    
    Private displayNameField As String
    
    Private defaultValueField As Byte
    
    Private setValueField As Byte
    
    Private datatypeField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")>  _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorDataListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property

    Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorData

        Dim newSt As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorData()
        newSt.Datatype = Me.Datatype
        newSt.DisplayName = Me.DisplayName
        newSt.ListValue = CType(Me.ListValue.Clone(), DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorDataListValue())

        For count As Integer = 0 To Me.ListValue.Length - 1
            newSt.ListValue(count) = Me.ListValue(count).CloneList()
        Next

        newSt.ParamID = Me.ParamID
        newSt.SetValue = Me.SetValue
        newSt.DefaultValue = Me.DefaultValue

        Return newSt

    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorDataListValue
    
    Private listValueIDField As Byte
    
    Private displayNameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListValueID() As Byte
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    Function CloneList() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorDataListValue

        Dim newList As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonShowPreviousMonitorDataListValue()

        newList.DisplayName = Me.DisplayName
        newList.ListValueID = Me.ListValueID

        Return newList
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimit
    
    Private noneField As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimitNone
    
    Private paramIDField As String
    
    Private displayNameField As String
    
    Private defaultValueField As Byte
    
    Private setValueField As Byte
    
    Private datatypeField As String
    
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    Private maxValueField As Byte
    
    Private minValueField As Byte
    
    '''<remarks/>
    Public Property None() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimitNone
        Get
            Return Me.noneField
        End Get
        Set
            Me.noneField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As Byte
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As Byte
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property

    Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimit

        Dim newSt As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimit()

        newSt.Datatype = Me.Datatype
        newSt.DisplayName = Me.DisplayName
        newSt.MaxValue = MaxValue
        newSt.MinValue = Me.MinValue
        newSt.NoofDecimals = Me.NoofDecimals
        newSt.NoOfIntegers = Me.NoOfIntegers
        newSt.ParamID = Me.ParamID
        newSt.SetValue = Me.SetValue
        newSt.DefaultValue = Me.DefaultValue
        newSt.None = Me.None.Clone()
        Return newSt
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimitNone
    
    Private paramIDField As String
    
    Private displayNameField As String
    
    Private defaultValueField As Boolean
    
    Private setValueField As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Boolean
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Boolean
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property

    Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimitNone

        Dim newSt As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsCommonDefaultLimitNone()

        newSt.DefaultValue = Me.DefaultValue
        newSt.DisplayName = Me.DisplayName
        newSt.ParamID = Me.ParamID
        newSt.SetValue = Me.SetValue

        Return newSt

    End Function

End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class GasSettings

    Private vTPlusMobileField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobile

    Private vT305Field As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305

    Private displayNameField As String

    '''<remarks/>
    Public Property VTPlusMobile() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobile
        Get
            Return Me.vTPlusMobileField
        End Get
        Set
            Me.vTPlusMobileField = value
        End Set
    End Property

    '''<remarks/>
    Public Property VT305() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVT305
        Get
            Return Me.vT305Field
        End Get
        Set
            Me.vT305Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Function Clone() As GasSettings

        Dim newSt = New GasSettings()

        newSt.DisplayName = Me.DisplayName
        newSt.VT305 = Me.VT305.Clone()
        newSt.VTPlusMobile = Me.VTPlusMobile.Clone()

        Return newSt
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobile
    
    Private gasTypeField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasType
    
    Private gasTemperatureField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTemperature
    
    Private relativeHumidityField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileRelativeHumidity
    
    Private gasCorrectionField As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrection
    
    Private displayNameField As String
    
    '''<remarks/>
    Public Property GasType() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasType
        Get
            Return Me.gasTypeField
        End Get
        Set
            Me.gasTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property GasTemperature() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTemperature
        Get
            Return Me.gasTemperatureField
        End Get
        Set
            Me.gasTemperatureField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RelativeHumidity() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileRelativeHumidity
        Get
            Return Me.relativeHumidityField
        End Get
        Set
            Me.relativeHumidityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property GasCorrection() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasCorrection
        Get
            Return Me.gasCorrectionField
        End Get
        Set
            Me.gasCorrectionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobile

        Dim newSt = New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobile()

        newSt.DisplayName = Me.DisplayName
        newSt.GasCorrection = Me.GasCorrection.Clone()
        newSt.GasTemperature = Me.GasTemperature.Clone()
        newSt.GasType = Me.GasType.Clone()
        newSt.RelativeHumidity = Me.RelativeHumidity.Clone()

        Return newSt
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasType
    
    Private listValueField() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTypeListValue
    
    Private paramIDField As String
    
    Private displayNameField As String
    
    Private defaultValueField As String
    
    Private setValueField As String
    
    Private datatypeField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ListValue")>  _
    Public Property ListValue() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTypeListValue()
        Get
            Return Me.listValueField
        End Get
        Set
            Me.listValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As String
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As String
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasType

        Dim newSt = New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasType()

        newSt.Datatype = Me.Datatype
        newSt.DefaultValue = Me.DefaultValue
        newSt.DisplayName = Me.DisplayName
        newSt.ListValue = CType(Me.ListValue.Clone(), DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTypeListValue())
        For count As Integer = 0 To newSt.ListValue.Length - 1
            Dim item As New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTypeListValue()
            item.ListValueID = Me.ListValue(count).ListValueID
            item.DisplayName = Me.ListValue(count).DisplayName
            newSt.ListValue(count) = item
        Next
        newSt.ParamID = Me.ParamID
        newSt.SetValue = Me.SetValue

        Return newSt

    End Function

End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTypeListValue
    
    Private listValueIDField As String
    
    Private displayNameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTemperature
    
    Private paramIDField As String
    
    Private unitIDField As String
    
    Private displayNameField As String
    
    Private defaultValueField As Byte
    
    Private setValueField As Byte
    
    Private selectField As String
    
    Private datatypeField As String
    
    Private noOfIntegersField As Byte
    
    Private noofDecimalsField As Byte
    
    Private maxValueField As Byte
    
    Private minValueField As Byte
    
    Private valueField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set
            Me.unitIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set
            Me.defaultValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Byte
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Select]() As String
        Get
            Return Me.selectField
        End Get
        Set
            Me.selectField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set
            Me.datatypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set
            Me.noOfIntegersField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set
            Me.noofDecimalsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaxValue() As Byte
        Get
            Return Me.maxValueField
        End Get
        Set
            Me.maxValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinValue() As Byte
        Get
            Return Me.minValueField
        End Get
        Set
            Me.minValueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property

    Function Clone() As DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTemperature

        Dim newSt = New DeviceCommunicationDevicesDevicePreferenceGasSettingsVTPlusMobileGasTemperature()

        newSt.Datatype = Me.Datatype
        newSt.DefaultValue = Me.DefaultValue
        newSt.DisplayName = Me.DisplayName
        newSt.MaxValue = Me.MaxValue
        newSt.MinValue = Me.MinValue
        newSt.NoofDecimals = Me.NoofDecimals
        newSt.NoOfIntegers = Me.NoOfIntegers
        newSt.ParamID = Me.ParamID
        newSt.Select = Me.Select
        newSt.SetValue = Me.SetValue
        newSt.UnitID = Me.UnitID
        newSt.Value = Me.Value

        Return newSt
    End Function
End Class
