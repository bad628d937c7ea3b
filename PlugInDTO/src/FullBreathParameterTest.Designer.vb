Imports System.Collections.ObjectModel

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class FullBreathParameterTest
    Implements IFullBreathParameterTest

    Private listItemField() As FullBreathListItem

    Private testSettingsField As FullBreathTestSettings

    Private parameterSettingField As FullBreathParameterSetting

    Private graphSettingsField As FullBreathGraphSettings

    Private testGuideSettingField As FullBreathTestGuideSetting

    Private gasSettingField As FullBreathGasSetting

    Private helpTextField As String

    Private isDraggedValue As Boolean

    Public Function GetListItem() As FullBreathListItem() Implements IFullBreathParameterTest.GetListItem
        Return Me.listItemField
    End Function

    <System.Xml.Serialization.XmlElementAttribute("ListItem")>  _
    Public Property ListItems() As FullBreathListItem()
        Get
            Return Me.listItemField
        End Get
        Set(value As FullBreathListItem())
            Me.listItemField = value
        End Set
    End Property

    Public Property TestSettings() As FullBreathTestSettings Implements IFullBreathParameterTest.TestSettings
        Get
            Return Me.testSettingsField
        End Get
        Set(value As FullBreathTestSettings)
            Me.testSettingsField = value
        End Set
    End Property

    Public Property ParameterSetting() As FullBreathParameterSetting Implements IFullBreathParameterTest.ParameterSetting
        Get
            Return Me.parameterSettingField
        End Get
        Set(value As FullBreathParameterSetting)
            Me.parameterSettingField = value
        End Set
    End Property

    Public Property GraphSettings() As FullBreathGraphSettings Implements IFullBreathParameterTest.GraphSettings
        Get
            Return Me.graphSettingsField
        End Get
        Set(value As FullBreathGraphSettings)
            Me.graphSettingsField = value
        End Set
    End Property

    Public Property TestGuideSetting() As FullBreathTestGuideSetting Implements IFullBreathParameterTest.TestGuideSetting
        Get
            Return Me.testGuideSettingField
        End Get
        Set(value As FullBreathTestGuideSetting)
            Me.testGuideSettingField = value
        End Set
    End Property

    Public Property GasSetting() As FullBreathGasSetting Implements IFullBreathParameterTest.GasSetting
        Get
            Return Me.gasSettingField
        End Get
        Set(value As FullBreathGasSetting)
            Me.gasSettingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property HelpText() As String Implements IFullBreathParameterTest.HelpText
        Get
            Return Me.helpTextField
        End Get
        Set(value As String)
            Me.helpTextField = value
        End Set
    End Property

    Public Property Isdragged() As Boolean Implements IFullBreathParameterTest.Isdragged
        Get
            Return Me.isDraggedValue
        End Get
        Set(value As Boolean)
            Me.isDraggedValue = value
        End Set
    End Property

    Public Function clone() As IFullBreathParameterTest Implements IFullBreathParameterTest.clone
        Dim cloneTest As New FullBreathParameterTest
        Dim i As Integer
        Dim clonedItems(Me.ListItems.Length - 1) As FullBreathListItem

        For i = 0 To Me.ListItems.Length - 1
            clonedItems(i) = ListItems(i).CloneItem()
        Next

        cloneTest.ListItems = clonedItems
        cloneTest.TestSettings = Me.TestSettings.clone
        cloneTest.TestGuideSetting = Me.TestGuideSetting.Clone
        cloneTest.ParameterSetting = Me.ParameterSetting.clone
        cloneTest.HelpText = Me.HelpText
        cloneTest.GraphSettings = Me.GraphSettings.Clone
        cloneTest.GasSetting = Me.GasSetting.Clone

        Return cloneTest
    End Function

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathListItem

    Private idField As String

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set(value As String)
            Me.idField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property


    Public Function CloneItem() As FullBreathListItem
        Dim list As New FullBreathListItem
        list.DisplayName = Me.DisplayName
        list.ID = Me.ID
        Return list
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathTestSettings

    Private executionTimeField As FullBreathExecutionTime

    Private deviceSettingField As FullBreathDeviceSetting

    Private displayNameField As String

    Private helpTextField As String

    Public Property ExecutionTime() As FullBreathExecutionTime
        Get
            Return Me.executionTimeField
        End Get
        Set(value As FullBreathExecutionTime)
            Me.executionTimeField = value
        End Set
    End Property

    Public Property DeviceSetting() As FullBreathDeviceSetting
        Get
            Return Me.deviceSettingField
        End Get
        Set(value As FullBreathDeviceSetting)
            Me.deviceSettingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property HelpText() As String
        Get
            Return Me.helpTextField
        End Get
        Set(value As String)
            Me.helpTextField = value
        End Set
    End Property

    Public Function clone() As FullBreathTestSettings
        Dim cloneTestSetting As New FullBreathTestSettings

        cloneTestSetting.ExecutionTime = Me.ExecutionTime.Clone
        cloneTestSetting.DisplayName = Me.DisplayName
        cloneTestSetting.DeviceSetting = Me.DeviceSetting.Clone
        cloneTestSetting.HelpText = Me.HelpText
        Return cloneTestSetting
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathExecutionTime

    Private testDurationField As FullBreathTestDuration

    Private displayNameField As String

    Public Property TestDuration() As FullBreathTestDuration
        Get
            Return Me.testDurationField
        End Get
        Set(value As FullBreathTestDuration)
            Me.testDurationField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    Public Function Clone() As FullBreathExecutionTime
        Dim executionTime As New FullBreathExecutionTime
        executionTime.TestDuration = Me.TestDuration.Clone
        executionTime.DisplayName = Me.DisplayName
        Return executionTime

    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathTestDuration
    Private hoursField As FullBreathTestDurationHours

    Private minutesField As FullBreathTestDurationMinutes

    Private secondsField As FullBreathTestDurationSeconds

    Private indefiniteField As FullBreathTestDurationIndefinite

    Private paramIDField As String

    Private displayNameField As String

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    Private testDurationField As Long

    Public Property Hours() As FullBreathTestDurationHours
        Get
            Return Me.hoursField
        End Get
        Set(value As FullBreathTestDurationHours)
            Me.hoursField = value
        End Set
    End Property

    Public Property Minutes() As FullBreathTestDurationMinutes
        Get
            Return Me.minutesField
        End Get
        Set(value As FullBreathTestDurationMinutes)
            Me.minutesField = value
        End Set
    End Property

    Public Property Seconds() As FullBreathTestDurationSeconds
        Get
            Return Me.secondsField
        End Get
        Set(value As FullBreathTestDurationSeconds)
            Me.secondsField = value
        End Set
    End Property

    Public Property Indefinite() As FullBreathTestDurationIndefinite
        Get
            Return Me.indefiniteField
        End Get
        Set(value As FullBreathTestDurationIndefinite)
            Me.indefiniteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    Public Property TestDurationValue() As Long
        Get
            Return Me.testDurationField
        End Get
        Set(value As Long)
            Me.testDurationField = value
        End Set
    End Property

    Public Function Clone() As FullBreathTestDuration
        Dim TestDuration As New FullBreathTestDuration
        TestDuration.TestDurationValue = Me.TestDurationValue
        TestDuration.DisplayName = Me.DisplayName
        TestDuration.MinimumValue = Me.MinimumValue
        TestDuration.Seconds = Me.Seconds.Clone
        TestDuration.Minutes = Me.Minutes.Clone
        TestDuration.Hours = Me.Hours.Clone
        TestDuration.MaximumValue = Me.MaximumValue
        TestDuration.Indefinite = Me.Indefinite.Clone
        TestDuration.ParamID = Me.ParamID
        Return TestDuration

    End Function

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathTestDurationHours

    Private displayNameField As String

    Private defaultValueField As Integer

    Private setValueField As Integer

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Integer
        Get
            Return Me.defaultValueField
        End Get
        Set(value As Integer)
            Me.defaultValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Integer
        Get
            Return Me.setValueField
        End Get
        Set(value As Integer)
            Me.setValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    Public Function Clone() As FullBreathTestDurationHours
        Dim testDurationHours As New FullBreathTestDurationHours

        testDurationHours.DefaultValue = Me.DefaultValue
        testDurationHours.DisplayName = Me.DisplayName
        testDurationHours.MaximumValue = Me.MaximumValue
        testDurationHours.MinimumValue = Me.MinimumValue
        testDurationHours.SetValue = Me.SetValue

        Return testDurationHours
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathTestDurationMinutes

    Private displayNameField As String

    Private defaultValueField As Byte

    Private setValueField As Integer

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set(value As Byte)
            Me.defaultValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Integer
        Get
            Return Me.setValueField
        End Get
        Set(value As Integer)
            Me.setValueField = value
        End Set
    End Property

    Public Function Clone() As FullBreathTestDurationMinutes
        Dim testDurationMinutes As New FullBreathTestDurationMinutes

        testDurationMinutes.DefaultValue = Me.DefaultValue
        testDurationMinutes.DisplayName = Me.DisplayName
        testDurationMinutes.MaximumValue = Me.MaximumValue
        testDurationMinutes.MinimumValue = Me.MinimumValue
        testDurationMinutes.SetValue = Me.SetValue

        Return testDurationMinutes
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathTestDurationSeconds

    Private displayNameField As String

    Private defaultValueField As Byte

    Private setValueField As Integer

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As Byte
        Get
            Return Me.defaultValueField
        End Get
        Set(value As Byte)
            Me.defaultValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SetValue() As Integer
        Get
            Return Me.setValueField
        End Get
        Set(value As Integer)
            Me.setValueField = value
        End Set
    End Property

    Public Function Clone() As FullBreathTestDurationSeconds
        Dim testDurationSeconds As New FullBreathTestDurationSeconds

        testDurationSeconds.DefaultValue = Me.DefaultValue
        testDurationSeconds.DisplayName = Me.DisplayName
        testDurationSeconds.MaximumValue = Me.MaximumValue
        testDurationSeconds.MinimumValue = Me.MinimumValue
        testDurationSeconds.SetValue = Me.SetValue

        Return testDurationSeconds
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathTestDurationIndefinite

    Private displayNameField As String

    Private checkedField As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Checked() As Boolean
        Get
            Return Me.checkedField
        End Get
        Set(value As Boolean)
            Me.checkedField = value
        End Set
    End Property

    Public Function Clone() As FullBreathTestDurationIndefinite
        Dim testDurationIndefinite As New FullBreathTestDurationIndefinite

        testDurationIndefinite.Checked = Me.Checked
        testDurationIndefinite.DisplayName = Me.DisplayName

        Return testDurationIndefinite
    End Function

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathDeviceSetting

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    Public Function Clone() As FullBreathDeviceSetting
        Dim deviceSetting As New FullBreathDeviceSetting

        deviceSetting.DisplayName = Me.DisplayName

        Return deviceSetting
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathParameterSetting

    Private predefinedSettingField As FullBreathPredefinedSetting

    Private parameterViewField As FullBreathParameterView

    Private parameterListField As Collection(Of FullBreathParameterDetails)

    Private standardListField As Collection(Of FullBreathStandardDetails)

    Private limitsApplyField As FullBreathLimitsApply

    Private displayNameField As String

    Private helpTextField As String

    Public Property PredefinedSetting() As FullBreathPredefinedSetting
        Get
            Return Me.predefinedSettingField
        End Get
        Set(value As FullBreathPredefinedSetting)
            Me.predefinedSettingField = value
        End Set
    End Property

    Public Property ParameterView() As FullBreathParameterView
        Get
            Return Me.parameterViewField
        End Get
        Set(value As FullBreathParameterView)
            Me.parameterViewField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("ParameterDetails", IsNullable:=false)>  _
    Public Property ParameterList() As Collection(Of FullBreathParameterDetails)
        Get
            Return Me.parameterListField
        End Get
        Set(value As Collection(Of FullBreathParameterDetails))
            Me.parameterListField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("StandardDetails", IsNullable:=false)>  _
    Public Property StandardList() As Collection(Of FullBreathStandardDetails)
        Get
            Return Me.standardListField
        End Get
        Set(value As Collection(Of FullBreathStandardDetails))
            Me.standardListField = value
        End Set
    End Property

    Public Property LimitsApply() As FullBreathLimitsApply
        Get
            Return Me.limitsApplyField
        End Get
        Set(value As FullBreathLimitsApply)
            Me.limitsApplyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property HelpText() As String
        Get
            Return Me.helpTextField
        End Get
        Set(value As String)
            Me.helpTextField = value
        End Set
    End Property

    Public Function clone() As FullBreathParameterSetting
        Dim cloneParameterSetting As New FullBreathParameterSetting
        Dim clonedParameters As New Collection(Of FullBreathParameterDetails)
        Dim clonedStandards As New Collection(Of FullBreathStandardDetails)
        Dim count As Integer
        Dim i As Integer

        cloneParameterSetting.DisplayName = Me.DisplayName
        cloneParameterSetting.HelpText = Me.HelpText
        cloneParameterSetting.LimitsApply = Me.LimitsApply.Clone
        count = ParameterList.Count

        For i = 0 To count - 1
            clonedParameters.Add(ParameterList(i).Clone())
        Next

        cloneParameterSetting.ParameterList = clonedParameters
        cloneParameterSetting.ParameterView = Me.ParameterView.Clone
        cloneParameterSetting.PredefinedSetting = Me.PredefinedSetting.Clone

        For i = 0 To Me.StandardList.Count - 1
            clonedStandards.Add(StandardList(i).Clone())
        Next

        cloneParameterSetting.StandardList = clonedStandards
        Return cloneParameterSetting
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathPredefinedSetting

    Private prefTypeIDField() As FullBreathPrefTypeID

    Private displayNameField As String

    Private defaultValueField As String

    <System.Xml.Serialization.XmlElementAttribute("PrefTypeID")>  _
    Public Property PrefTypeID() As FullBreathPrefTypeID()
        Get
            Return Me.prefTypeIDField
        End Get
        Set(value As FullBreathPrefTypeID())
            Me.prefTypeIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As String
        Get
            Return Me.defaultValueField
        End Get
        Set(value As String)
            Me.defaultValueField = value
        End Set
    End Property

    Public Function Clone() As FullBreathPredefinedSetting
        Dim predefinedSetting As New FullBreathPredefinedSetting

        predefinedSetting.DefaultValue = Me.DefaultValue
        predefinedSetting.DisplayName = Me.DisplayName
        predefinedSetting.PrefTypeID = If(Me.PrefTypeID Is Nothing, Nothing, Array.ConvertAll(Of FullBreathPrefTypeID, FullBreathPrefTypeID)(Me.PrefTypeID, Function(p) p.Clone()))

        Return predefinedSetting
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathPrefTypeID

    Private paramIDField As String

    Private displayNameField As String

    Private breathDetectionField As String

    Private flowPortField As String

    Private pressurePortField As String

    Private trendTimeMinutesField As String

    Private trendTimeSecondsField As String

    Private samplingPeriodMinutesField As String

    Private samplingPeriodSecondsField As String

    Private breathToStackField As String

    Private trendTimeHoursField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BreathDetection() As String
        Get
            Return Me.breathDetectionField
        End Get
        Set(value As String)
            Me.breathDetectionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FlowPort() As String
        Get
            Return Me.flowPortField
        End Get
        Set(value As String)
            Me.flowPortField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PressurePort() As String
        Get
            Return Me.pressurePortField
        End Get
        Set(value As String)
            Me.pressurePortField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TrendTimeHours() As String
        Get
            Return Me.trendTimeHoursField
        End Get
        Set(value As String)
            Me.trendTimeHoursField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TrendTimeMinutes() As String
        Get
            Return Me.trendTimeMinutesField
        End Get
        Set(value As String)
            Me.trendTimeMinutesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TrendTimeSeconds() As String
        Get
            Return Me.trendTimeSecondsField
        End Get
        Set(value As String)
            Me.trendTimeSecondsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SamplingPeriodMinute() As String
        Get
            Return Me.samplingPeriodMinutesField
        End Get
        Set(value As String)
            Me.samplingPeriodMinutesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SamplingPeriodSeconds() As String
        Get
            Return Me.samplingPeriodSecondsField
        End Get
        Set(value As String)
            Me.samplingPeriodSecondsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BreathToStack() As String
        Get
            Return Me.breathToStackField
        End Get
        Set(value As String)
            Me.breathToStackField = value
        End Set
    End Property

    Public Function Clone() As FullBreathPrefTypeID
        Dim prefTypeID As New FullBreathPrefTypeID

        prefTypeID.BreathDetection = Me.BreathDetection
        prefTypeID.BreathToStack = Me.BreathToStack
        prefTypeID.DisplayName = Me.DisplayName
        prefTypeID.FlowPort = Me.FlowPort
        prefTypeID.ParamID = Me.ParamID
        prefTypeID.PressurePort = Me.PressurePort
        prefTypeID.SamplingPeriodMinute = Me.SamplingPeriodMinute
        prefTypeID.SamplingPeriodSeconds = Me.SamplingPeriodSeconds
        prefTypeID.TrendTimeHours = Me.TrendTimeHours
        prefTypeID.TrendTimeMinutes = Me.TrendTimeMinutes
        prefTypeID.TrendTimeSeconds = Me.TrendTimeSeconds


        Return prefTypeID
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathParameterView

    Private parameterTypeField() As FullBreathParameterType

    Private paramIDField As String

    Private displayNameField As String

    Private defaultValueField As String

    <System.Xml.Serialization.XmlElementAttribute("ParameterType")>  _
    Public Property ParameterType() As FullBreathParameterType()
        Get
            Return Me.parameterTypeField
        End Get
        Set(value As FullBreathParameterType())
            Me.parameterTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DefaultValue() As String
        Get
            Return Me.defaultValueField
        End Get
        Set(value As String)
            Me.defaultValueField = value
        End Set
    End Property

    Public Function Clone() As FullBreathParameterView
        Dim pType As New FullBreathParameterView
        pType.DefaultValue = Me.DefaultValue
        pType.DisplayName = Me.DisplayName
        pType.ParameterType = Array.ConvertAll(Of FullBreathParameterType, FullBreathParameterType)(Me.ParameterType, AddressOf CloneParameterType)
        Return pType
    End Function

    Private Shared Function CloneParameterType(ByVal source As FullBreathParameterType) As FullBreathParameterType
        Dim copy As New FullBreathParameterType
        copy.ParamID = source.ParamID
        copy.MapParamID = source.MapParamID
        copy.DisplayName = source.DisplayName
        Return copy
    End Function

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathParameterType

    Private paramIDField As String

    Private mapParamIDField As String

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MapParamID() As String
        Get
            Return Me.mapParamIDField
        End Get
        Set(value As String)
            Me.mapParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathParameterDetails

    Private paramIDField As String

    Private mapParamIDField As String

    Private displayNameField As String

    Private settingsField As String

    Private modifiedSettingsField As String

    Private keyNameField As String

    Private checkedField As Boolean

    Private unitIDField As String

    Private unitIDSelectedField As String

    Private ByteField As String

    Private unitSelectedField As Integer

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ByteValue() As String
        Get
            Return Me.ByteField
        End Get
        Set(value As String)
            Me.ByteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MapParamID() As String
        Get
            Return Me.mapParamIDField
        End Get
        Set(value As String)
            Me.mapParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Checked() As Boolean
        Get
            Return Me.checkedField
        End Get
        Set(value As Boolean)
            Me.checkedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Settings() As String
        Get
            Return Me.settingsField
        End Get
        Set(value As String)
            Me.settingsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property KeyName() As String
        Get
            Return Me.keyNameField
        End Get
        Set(value As String)
            Me.keyNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(value As String)
            Me.unitIDField = value
        End Set
    End Property

    Public Property UnitSelected() As String
        Get
            Return Me.unitIDSelectedField
        End Get
        Set(value As String)
            Me.unitIDSelectedField = value
        End Set
    End Property

    Public Property UnitSelectedID() As Integer
        Get
            Return Me.unitSelectedField
        End Get
        Set(value As Integer)
            Me.unitSelectedField = value
        End Set
    End Property

    Public Property ModifedSettings() As String
        Get
            Return Me.modifiedSettingsField
        End Get
        Set(value As String)
            Me.modifiedSettingsField = value
        End Set
    End Property

    Public Function Clone() As FullBreathParameterDetails
        Dim paramDetail As New FullBreathParameterDetails

        paramDetail.KeyName = Me.KeyName
        paramDetail.MapParamID = Me.MapParamID
        paramDetail.ModifedSettings = Me.ModifedSettings
        paramDetail.ParamID = Me.ParamID
        paramDetail.ByteValue = Me.ByteValue
        paramDetail.Checked = Me.Checked
        paramDetail.DisplayName = Me.DisplayName
        paramDetail.Settings = Me.Settings
        paramDetail.UnitID = Me.UnitID
        paramDetail.UnitSelected = Me.UnitSelected
        paramDetail.UnitSelectedID = Me.UnitSelectedID

        Return paramDetail
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class FullBreathStandardDetails

    Private paramIDField As String

    Private displayNameField As String

    Private keyNameField As String

    Private unitIDField As String

    Private unitIDSelectedField As String

    Private unitSelectedField As Integer

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(value As String)
            Me.paramIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property KeyName() As String
        Get
            Return Me.keyNameField
        End Get
        Set(value As String)
            Me.keyNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set(value As String)
            Me.unitIDField = value
        End Set
    End Property

    Public Property UnitSelected() As String
        Get
            Return Me.unitIDSelectedField
        End Get
        Set(value As String)
            Me.unitIDSelectedField = value
        End Set
    End Property

    Public Property UnitSelectedID() As Integer
        Get
            Return Me.unitSelectedField
        End Get
        Set(value As Integer)
            Me.unitSelectedField = value
        End Set
    End Property

    Public Function Clone() As FullBreathStandardDetails
        Dim stdDetail As New FullBreathStandardDetails

        stdDetail.DisplayName = Me.DisplayName
        stdDetail.KeyName = Me.KeyName
        stdDetail.ParamID = Me.ParamID
        stdDetail.UnitID = Me.UnitID
        stdDetail.UnitSelected = Me.UnitSelected
        stdDetail.UnitSelectedID = Me.UnitSelectedID

        Return stdDetail
    End Function
End Class
