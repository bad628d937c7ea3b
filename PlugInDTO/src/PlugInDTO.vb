' Holds XML-bound settings objects for a leak test and a full-breath test, plus a map from graph
' channels to byte indexes. XmlSerializer fills these objects from XML and writes them back:
' properties marked XmlAttribute become attributes, and other public read/write properties become
' nested elements named after the property. LeakTest and GraphValues carry XmlRoot, so either can
' be the top element of a document. LeakTest holds the ListItem array and the chain TestSettings →
' ExecutionTime → TestDuration → Hours, Minutes, Seconds and Indefinite, with DeviceSetting beside
' ExecutionTime. Clone methods copy a tree from the top down: each parent calls its children's
' Clone instead of copying their references, so every nested object a Clone reaches must be set
' first. Option Strict On forces the explicit CType narrowing in FullBreathNoOfBreath.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization


<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Partial Public Class FullBreathSamplingPeriodSeconds
	
	''' <summary>
	''' Display text written as the DisplayName attribute; it may be Nothing, and Clone just copies
	''' the reference.
	''' </summary>
	Private displayNameField As String
	
	''' <summary>
	''' As a Byte, Value can only hold 0–255, while MaximumValue below is a UInt16 (0–65535). The
	''' class stores whatever it is given, so keeping Value between MinimumValue and MaximumValue is
	''' up to callers.
	''' </summary>
	Private valueField As Byte
	
	Private maximumValueField As UInt16
	
	Private minimumValueField As Byte
	
	''' <summary>
	''' XmlAttribute makes this an attribute on the owning element rather than a child element;
	''' every property marked this way in the file behaves the same.
	''' </summary>
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property Value() As Byte
		Get
			Return Me.valueField
		End Get
		Set
			Me.valueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MaximumValue() As UInt16
		Get
			Return Me.maximumValueField
		End Get
		Set
			Me.maximumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MinimumValue() As Byte
		Get
			Return Me.minimumValueField
		End Get
		Set
			Me.minimumValueField = value
		End Set
	End Property
	
	
	''' <summary>
	''' Creates new Clone Object
	''' </summary>
	''' <returns>clones Object</returns>
	''' <remarks>clones this FullBreathSamplingPeriodSeconds.</remarks>
	Public Function Clone() As FullBreathSamplingPeriodSeconds
		Dim samplingPeriod As FullBreathSamplingPeriodSeconds
		
		' Builds an independent copy by assigning the four properties one by one. The numbers are
		' value types, so they are copied outright. DisplayName's string instance is shared, which
		' is enough because .NET strings are immutable. A Nothing DisplayName is simply carried
		' over.
		samplingPeriod = New FullBreathSamplingPeriodSeconds()
		samplingPeriod.DisplayName = DisplayName
		samplingPeriod.MaximumValue = MaximumValue
		samplingPeriod.MinimumValue = MinimumValue
		samplingPeriod.Value = Value
		
		Return samplingPeriod
		
	End Function
	
End Class


<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class FullBreathNoOfBreath
	
	Private displayNameField As String
	
	''' <summary>
	''' Checked is kept as raw attribute text, not as a Boolean, so whatever text the XML holds is
	''' stored and returned unchanged. Compare TestDurationIndefinite, whose Checked is a real
	''' Boolean.
	''' </summary>
	Private checkedField As String
	
	Private valueField As Int32
	
	Private maximumValueField As Int32
	
	''' <summary>
	''' Stored as Int32 but exposed only as a Byte through MinimumValue. The setter below is the
	''' only place that assigns it, and it widens a Byte implicitly, so the field always stays
	''' within 0–255 (or is 0 by default).
	''' </summary>
	Private minimumValueField As Int32
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property Checked() As String
		Get
			Return Me.checkedField
		End Get
		Set
			Me.checkedField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property Value() As Int32
		Get
			Return Me.valueField
		End Get
		Set
			Me.valueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MaximumValue() As Int32
		Get
			Return Me.maximumValueField
		End Get
		Set
			Me.maximumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MinimumValue() As Byte
		Get
			' Option Strict On requires this explicit narrowing from Int32 to Byte. It cannot
			' overflow because the field is only ever filled from a Byte; for example, a stored
			' 200 comes back as Byte 200.
			Return CType(Me.minimumValueField,Byte)
		End Get
		Set
			' Widening from Byte to Int32 is implicit, so no conversion is written here.
			Me.minimumValueField = value
		End Set
	End Property
	
	
	Public Function Clone() As FullBreathNoOfBreath
		Dim NoOfBreath As FullBreathNoOfBreath
		NoOfBreath = New FullBreathNoOfBreath()
		' String.Clone returns the same instance, so these two lines share the strings just as a
		' plain assignment would. Calling Clone on Nothing throws NullReferenceException, so
		' Checked and DisplayName must both be set before Clone is called.
		NoOfBreath.Checked = CType(Checked.Clone(),String)
		NoOfBreath.DisplayName = CType(DisplayName.Clone(),String)
		' The Int32 values and the Byte MinimumValue are copied by value, so changing the copy's
		' limits leaves this object untouched.
		NoOfBreath.MaximumValue = MaximumValue
		NoOfBreath.MinimumValue = MinimumValue
		NoOfBreath.Value = Value
		
		Return NoOfBreath
	End Function	
End Class


<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class FullBreathTestGuideSetting
	
	''' <summary>
	''' The three button properties below have no XmlAttribute, so each is serialized as a nested
	''' element named after its property, holding that button's own attributes.
	''' </summary>
	Private skipButtonField As FullBreathSkipButton
	
	Private nAButtonField As FullBreathNAButton
	
	Private autoAdvaneButtonField As FullBreathAutoAdvaneButton
	
	Private displayNameField As String
	
	Private helpTextField As String
	
	Public Property SkipButton() As FullBreathSkipButton
		Get
			Return Me.skipButtonField
		End Get
		Set
			Me.skipButtonField = value
		End Set
	End Property
	
	Public Property NAButton() As FullBreathNAButton
		Get
			Return Me.nAButtonField
		End Get
		Set
			Me.nAButtonField = value
		End Set
	End Property
	
	Public Property AutoAdvaneButton() As FullBreathAutoAdvaneButton
		Get
			Return Me.autoAdvaneButtonField
		End Get
		Set
			Me.autoAdvaneButtonField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property HelpText() As String
		Get
			Return Me.helpTextField
		End Get
		Set
			Me.helpTextField = value
		End Set
	End Property
	
	Public Function Clone() As FullBreathTestGuideSetting
		Dim guideSetting As FullBreathTestGuideSetting
		guideSetting = New FullBreathTestGuideSetting()
		' Each button is copied through its own Clone, so toggling a button on the copy does not
		' reach the original. All three buttons must be non-Nothing, or the member call throws
		' NullReferenceException before any copy is returned.
		guideSetting.AutoAdvaneButton = Me.AutoAdvaneButton.Clone()
		guideSetting.NAButton = Me.NAButton.Clone()
		guideSetting.SkipButton = Me.SkipButton.Clone()
		' The strings are assigned directly; sharing them is enough because they are immutable,
		' and Nothing values pass through.
		guideSetting.DisplayName = DisplayName
		guideSetting.HelpText = HelpText
		Return guideSetting
	End Function
	
End Class

<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class FullBreathSkipButton
	
	Private displayNameField As String
	
	''' <summary>
	''' Like the other full-breath buttons, this stores the checked state as text rather than as a
	''' Boolean.
	''' </summary>
	Private checkedField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property Checked() As String
		Get
			Return Me.checkedField
		End Get
		Set
			Me.checkedField = value
		End Set
	End Property
	
	Public Function Clone() As FullBreathSkipButton
		Dim sb As FullBreathSkipButton
		sb = New FullBreathSkipButton()
		' Plain assignments, unlike the String.Clone calls in FullBreathNoOfBreath, so a button
		' with Nothing for either property still clones without error.
		sb.Checked = Checked
		sb.DisplayName = DisplayName
		Return sb
	End Function
End Class

<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class FullBreathNAButton
	
	Private displayNameField As String
	
	Private checkedField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property Checked() As String
		Get
			Return Me.checkedField
		End Get
		Set
			Me.checkedField = value
		End Set
	End Property
	
	Public Function Clone() As FullBreathNAButton
		Dim sb As FullBreathNAButton
		sb = New FullBreathNAButton()
		' Same two-field copy as FullBreathSkipButton.Clone; Nothing values are allowed.
		sb.Checked = Checked
		sb.DisplayName = DisplayName
		Return sb
	End Function
	
End Class

<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Partial Public Class FullBreathAutoAdvaneButton
	
	Private displayNameField As String
	
	Private checkedField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property Checked() As String
		Get
			Return Me.checkedField
		End Get
		Set
			Me.checkedField = value
		End Set
	End Property
	
	Public Function Clone() As FullBreathAutoAdvaneButton
		Dim autoAdvance As FullBreathAutoAdvaneButton
		autoAdvance = New FullBreathAutoAdvaneButton()
		' Same two-field copy as the other button classes; Nothing values are allowed.
		autoAdvance.Checked = Checked
		autoAdvance.DisplayName = DisplayName
		Return autoAdvance
	End Function
End Class


<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class FullBreathGasSetting
	
	Private displayNameField As String
	
	Private helpTextField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property HelpText() As String
		Get
			Return Me.helpTextField
		End Get
		Set
			Me.helpTextField = value
		End Set
	End Property
	
	
	Public Function Clone() As FullBreathGasSetting
		Dim gasSetting As FullBreathGasSetting
		gasSetting = New FullBreathGasSetting()
		' Calling String.Clone on Nothing throws, so both DisplayName and HelpText must be set
		' before this Clone runs; the returned strings are the same instances as the originals.
		gasSetting.DisplayName = CType(DisplayName.Clone(),String)
		gasSetting.HelpText = CType(HelpText.Clone(),String)
		Return gasSetting
	End Function
	
End Class

<System.Serializable(),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Partial Public Class GraphValues
	Implements IGraphValues
	
	''' <summary>
	''' Each channel is a separate nested element carrying a single ByteIndex attribute. An empty
	''' Namespace in XmlRoot makes the root element unqualified, and IsNullable False means a
	''' Nothing instance is not written with an xsi:nil marker.
	''' </summary>
	Private flowField As GraphValuesFlow
	
	Private volumeField As GraphValuesVolume
	
	Private airwayPressureField As GraphValuesAirwayPressure
	
	Private lowPressureField As GraphValuesLowPressure
	
	Private highPressureField As GraphValuesHighPressure
	
	Private oxygenField As GraphValuesOxygen
	
	Private counterField As GraphValuesCounter
	
	''' <summary>
	''' XmlSerializer uses the property name as the element name, so this element is spelled FLow,
	''' matching the IGraphValues member it implements.
	''' </summary>
	Public Property FLow() As GraphValuesFlow Implements IGraphValues.FLow
		Get
			Return Me.flowField
		End Get
		Set
			Me.flowField = value
		End Set
	End Property
	
	Public Property Volume() As GraphValuesVolume Implements IGraphValues.Volume
		Get
			Return Me.volumeField
		End Get
		Set
			Me.volumeField = value
		End Set
	End Property
	
	Public Property AirwayPressure() As GraphValuesAirwayPressure Implements IGraphValues.AirwayPressure
		Get
			Return Me.airwayPressureField
		End Get
		Set
			Me.airwayPressureField = value
		End Set
	End Property
	
	Public Property LowPressure() As GraphValuesLowPressure Implements IGraphValues.LowPressure
		Get
			Return Me.lowPressureField
		End Get
		Set
			Me.lowPressureField = value
		End Set
	End Property
	
	Public Property HighPressure() As GraphValuesHighPressure Implements IGraphValues.HighPressure
		Get
			Return Me.highPressureField
		End Get
		Set
			Me.highPressureField = value
		End Set
	End Property
	
	Public Property Oxygen() As GraphValuesOxygen Implements IGraphValues.Oxygen
		Get
			Return Me.oxygenField
		End Get
		Set
			Me.oxygenField = value
		End Set
	End Property
	
	Public Property Counter() As GraphValuesCounter Implements IGraphValues.Counter
		Get
			Return Me.counterField
		End Get
		Set
			Me.counterField = value
		End Set
	End Property
End Class


<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Partial Public Class GraphValuesFlow
	
	''' <summary>
	''' ByteIndex is kept as text with no parsing here, so turning it into a number, and any error
	''' that conversion raises, belongs to whoever reads it.
	''' </summary>
	Private byteIndexField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ByteIndex() As String
		Get
			Return Me.byteIndexField
		End Get
		Set
			Me.byteIndexField = value
		End Set
	End Property
End Class


<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GraphValuesVolume
	
	''' <summary>
	''' Same single ByteIndex text attribute as GraphValuesFlow.
	''' </summary>
	Private byteIndexField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ByteIndex() As String
		Get
			Return Me.byteIndexField
		End Get
		Set
			Me.byteIndexField = value
		End Set
	End Property
End Class


<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GraphValuesAirwayPressure
	
	''' <summary>
	''' Same single ByteIndex text attribute as GraphValuesFlow.
	''' </summary>
	Private byteIndexField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ByteIndex() As String
		Get
			Return Me.byteIndexField
		End Get
		Set
			Me.byteIndexField = value
		End Set
	End Property
End Class


<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Partial Public Class GraphValuesLowPressure
	
	''' <summary>
	''' Same single ByteIndex text attribute as GraphValuesFlow.
	''' </summary>
	Private byteIndexField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ByteIndex() As String
		Get
			Return Me.byteIndexField
		End Get
		Set
			Me.byteIndexField = value
		End Set
	End Property
End Class


<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Partial Public Class GraphValuesHighPressure
	
	''' <summary>
	''' Same single ByteIndex text attribute as GraphValuesFlow.
	''' </summary>
	Private byteIndexField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ByteIndex() As String
		Get
			Return Me.byteIndexField
		End Get
		Set
			Me.byteIndexField = value
		End Set
	End Property
End Class


<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Partial Public Class GraphValuesOxygen
	
	''' <summary>
	''' Same single ByteIndex text attribute as GraphValuesFlow.
	''' </summary>
	Private byteIndexField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ByteIndex() As String
		Get
			Return Me.byteIndexField
		End Get
		Set
			Me.byteIndexField = value
		End Set
	End Property
End Class


<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class GraphValuesCounter
	
	''' <summary>
	''' Same single ByteIndex text attribute as GraphValuesFlow.
	''' </summary>
	Private byteIndexField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ByteIndex() As String
		Get
			Return Me.byteIndexField
		End Get
		Set
			Me.byteIndexField = value
		End Set
	End Property
End Class


<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Partial Public Class LeakTest
	Implements ILeakTest
	
	''' <summary>
	''' Backing array shared by GetListItem and the listItems property; both hand out this exact
	''' array.
	''' </summary>
	Private listItemField() As ListItem
	
	Private testSettingsField As TestSettings
	
	Private parameterSettingField As ParameterSetting
	
	Private graphSettingsField As LeakTestGraphSettings
	
	Private testGuideSettingField As TestGuideSetting
	
	Private gasSettingField As LeakTestGasSetting
	
	Private helpTextField As String
	
	''' <summary>
	''' Returns the live array, not a copy, so replacing a slot or editing an item through the
	''' result changes this LeakTest. Use Clone to get an independent list.
	''' </summary>
	Public Function GetListItem() As ListItem() Implements ILeakTest.GetListItem
		Return Me.listItemField
	End Function
	
	''' <summary>
	''' XmlElement("ListItem") on an array writes each entry as its own ListItem element directly
	''' under LeakTest, with no wrapping element. Reading the XML rebuilds the array from those
	''' repeated elements.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("ListItem")>  _
	Public Property listItems() As ListItem()
		Get
			Return Me.listItemField
		End Get
		Set(ByVal value As ListItem())
			Me.listItemField = value
		End Set
	End Property
	
	''' <summary>
	''' This property and the four after it have no XmlAttribute, so each becomes a child element of
	''' LeakTest named after the property.
	''' </summary>
	Public Property TestSettings() As TestSettings Implements ILeakTest.TestSettings
		Get
			Return Me.testSettingsField
		End Get
		Set(ByVal value As TestSettings)
			Me.testSettingsField = value
		End Set
	End Property
	
	Public Property ParameterSetting() As ParameterSetting Implements ILeakTest.ParameterSetting
		Get
			Return Me.parameterSettingField
		End Get
		Set(ByVal value As ParameterSetting)
			Me.parameterSettingField = value
		End Set
	End Property
	
	Public Property GraphSettings() As LeakTestGraphSettings Implements ILeakTest.GraphSettings
		Get
			Return Me.graphSettingsField
		End Get
		Set(ByVal value As LeakTestGraphSettings)
			Me.graphSettingsField = value
		End Set
	End Property
	
	Public Property TestGuideSetting() As TestGuideSetting Implements ILeakTest.TestGuideSetting
		Get
			Return Me.testGuideSettingField
		End Get
		Set(ByVal value As TestGuideSetting)
			Me.testGuideSettingField = value
		End Set
	End Property
	
	Public Property GasSetting() As LeakTestGasSetting Implements ILeakTest.GasSetting
		Get
			Return Me.gasSettingField
		End Get
		Set(ByVal value As LeakTestGasSetting)
			Me.gasSettingField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property HelpText() As String Implements ILeakTest.HelpText
		Get
			Return Me.helpTextField
		End Get
		Set
			Me.helpTextField = value
		End Set
	End Property	
	
	''' <summary>
	''' Builds a new LeakTest and fills it by calling each member's own Clone, then copies the list
	''' item by item. GasSetting, GraphSettings, listItems, every element in it, ParameterSetting,
	''' TestGuideSetting and TestSettings must all be non-Nothing. Any missing one throws
	''' NullReferenceException partway through, and no copy is returned. The result is typed as
	''' ILeakTest to satisfy the interface.
	''' </summary>
	Public Function Clone() As ILeakTest Implements ILeakTest.Clone
		
		Dim index As Integer
		Dim leakTestCopy As LeakTest
		
		leakTestCopy = New LeakTest()
		leakTestCopy.GasSetting = Me.GasSetting.Clone()
		leakTestCopy.GraphSettings = Me.GraphSettings.Clone()
		leakTestCopy.HelpText = HelpText
		
		' A Visual Basic array declaration takes the upper bound, not the length, so Length - 1
		' gives exactly Length slots. For example, 3 items give bound 2 and slots 0, 1 and 2; an
		' empty array gives bound -1, an empty result and a loop that never runs.
		Dim clonedItems(listItems.Length - 1) As ListItem
		For index = 0 To listItems.Length - 1
			' Each slot gets a fresh ListItem from CloneItem, so the copy keeps the same order but
			' shares no ListItem objects with the source.
			clonedItems(index) = listItems(index).CloneItem()
		Next
		leakTestCopy.listItems = clonedItems
		' Visual Basic names are not case-sensitive, so clone and Clone resolve to the same
		' method.
		leakTestCopy.ParameterSetting = Me.ParameterSetting.clone()
		leakTestCopy.TestGuideSetting = Me.TestGuideSetting.Clone()
		leakTestCopy.TestSettings = Me.TestSettings.clone()
		Return leakTestCopy
		
	End Function
End Class

<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class ListItem
	
	''' <summary>
	''' ID and DisplayName are both written as attributes on each ListItem element.
	''' </summary>
	Private idField As String
	
	Private displayNameField As String
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ID() As String
		Get
			Return Me.idField
		End Get
		Set(ByVal value As String)
			Me.idField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	Public Function CloneItem() As ListItem
		Dim icloned As ListItem
		' Copies both strings by reference into a new item; Nothing values are carried over
		' without error.
		icloned= New ListItem()
		icloned.DisplayName = DisplayName
		icloned.ID = ID
		Return icloned
	End Function
	
End Class


<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class TestSettings
	
	''' <summary>
	''' ExecutionTime and DeviceSetting are nested elements, while DisplayName and HelpText below
	''' are attributes of the TestSettings element.
	''' </summary>
	Private executionTimeField As ExecutionTime
	
	Private deviceSettingField As DeviceSetting
	
	Private displayNameField As String
	
	Private helpTextField As String
	
	Public Property ExecutionTime() As ExecutionTime
		Get
			Return Me.executionTimeField
		End Get
		Set(ByVal value As ExecutionTime)
			Me.executionTimeField = value
		End Set
	End Property
	
	Public Property DeviceSetting() As DeviceSetting
		Get
			Return Me.deviceSettingField
		End Get
		Set(ByVal value As DeviceSetting)
			Me.deviceSettingField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property HelpText() As String
		Get
			Return Me.helpTextField
		End Get
		Set(ByVal value As String)
			Me.helpTextField = value
		End Set
	End Property
	Public Function clone() As TestSettings
	Dim testSet As TestSettings
	' ExecutionTime and DeviceSetting are deep-copied through their Clone methods, and both must
	' be non-Nothing. The strings are shared, since they are immutable.
	testSet = New TestSettings()
	testSet.ExecutionTime = Me.ExecutionTime.Clone()
	testSet.DisplayName = Me.DisplayName
	testSet.DeviceSetting = Me.DeviceSetting.Clone()
	testSet.HelpText = HelpText
		
	Return testSet
	End Function
End Class


<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class ExecutionTime
	
	''' <summary>
	''' Nested TestDuration element; ExecutionTime adds only a DisplayName attribute around it.
	''' </summary>
	Private testDurationField As TestDuration
	
	Private displayNameField As String
	
	Public Property TestDuration() As TestDuration
		Get
			Return Me.testDurationField
		End Get
		Set(ByVal value As TestDuration)
			Me.testDurationField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	''' <summary>
	''' Creates new Clone Object
	''' </summary>
	Public Function Clone() As ExecutionTime
		' One call here copies the whole duration subtree, because TestDuration.Clone in turn
		' clones Hours, Minutes, Seconds and Indefinite. TestDuration must be set, or the call
		' throws NullReferenceException.
		Dim extm As ExecutionTime
		
		extm = New ExecutionTime()
		extm.TestDuration = Me.TestDuration.Clone()
		extm.DisplayName = Me.DisplayName
		
		Return extm
		
	End Function
	
End Class


<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class TestDuration
	
	''' <summary>
	''' Hours, Minutes, Seconds and Indefinite each serialize as a child element with its own
	''' DisplayName, limits and values.
	''' </summary>
	Private hoursField As TestDurationHours
	
	Private minutesField As TestDurationMinutes
	
	Private secondsField As TestDurationSeconds
	
	Private indefiniteField As TestDurationIndefinite
	
	Private paramIDField As String
	
	Private displayNameField As String
	
	''' <summary>
	''' As in the sibling classes, the maximum is a UInt16 (0–65535) and the minimum a Byte (0–255).
	''' </summary>
	Private maximumValueField As UInt16
	
	Private minimumValueField As Byte
	
	''' <summary>
	''' Backs TestDurationValue; the field and property names differ, so search by property name
	''' when tracing serialized data.
	''' </summary>
	Private testDurationField As Long
	
	Public Property Hours() As TestDurationHours
		Get
			Return Me.hoursField
		End Get
		Set(ByVal value As TestDurationHours)
			Me.hoursField = value
		End Set
	End Property
	
	Public Property Minutes() As TestDurationMinutes
		Get
			Return Me.minutesField
		End Get
		Set(ByVal value As TestDurationMinutes)
			Me.minutesField = value
		End Set
	End Property
	
	Public Property Seconds() As TestDurationSeconds
		Get
			Return Me.secondsField
		End Get
		Set(ByVal value As TestDurationSeconds)
			Me.secondsField = value
		End Set
	End Property
	
	Public Property Indefinite() As TestDurationIndefinite
		Get
			Return Me.indefiniteField
		End Get
		Set(ByVal value As TestDurationIndefinite)
			Me.indefiniteField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property ParamID() As String
		Get
			Return Me.paramIDField
		End Get
		Set(ByVal value As String)
			Me.paramIDField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MaximumValue() As UInt16
		Get
			Return Me.maximumValueField
		End Get
		Set(ByVal value As UInt16)
			Me.maximumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MinimumValue() As Byte
		Get
			Return Me.minimumValueField
		End Get
		Set(ByVal value As Byte)
			Me.minimumValueField = value
		End Set
	End Property
	
	''' <summary>
	''' Without XmlAttribute this is written as a TestDurationValue child element. Nothing in this
	''' class computes it from the Hours, Minutes or Seconds values, so changing one of those leaves
	''' it as it was.
	''' </summary>
	Public Property TestDurationValue() As Long
		Get
			Return Me.testDurationField
		End Get
		Set(ByVal value As Long)
			Me.testDurationField = value
		End Set
	End Property
	
	Public Function Clone() As TestDuration
		Dim durationCopy As TestDuration
		' Scalars are assigned directly, and the four nested parts are copied through their Clone
		' methods. Seconds, Minutes, Hours and Indefinite must all be non-Nothing. The assignments
		' do not depend on each other, so their order is free.
		durationCopy = New TestDuration()
		durationCopy.TestDurationValue = TestDurationValue
		durationCopy.DisplayName = DisplayName
		durationCopy.MinimumValue = MinimumValue
		durationCopy.Seconds = Seconds.Clone()
		durationCopy.Minutes = Minutes.Clone()
		durationCopy.Hours = Hours.Clone()
		durationCopy.MaximumValue = MaximumValue
		durationCopy.Indefinite = Indefinite.Clone()
		durationCopy.ParamID = ParamID
		Return durationCopy
	End Function
	
End Class


<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class TestDurationHours
	
	Private displayNameField As String
	
	''' <summary>
	''' Int32 here, while Minutes and Seconds use Byte for DefaultValue. An hours default can
	''' therefore go past 255, but minutes and seconds defaults cannot.
	''' </summary>
	Private defaultValueField As Int32
	
	Private maximumValueField As UInt16
	
	Private minimumValueField As Byte
	
	''' <summary>
	''' SetValue is an Int32 in all three unit classes, so it is not bounded by the Byte minimum or
	''' the UInt16 maximum; no check ties it to them.
	''' </summary>
	Private setValueField As Int32
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DefaultValue() As Int32
		Get
			Return Me.defaultValueField
		End Get
		Set(ByVal value As Int32)
			Me.defaultValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MaximumValue() As UInt16
		Get
			Return Me.maximumValueField
		End Get
		Set(ByVal value As UInt16)
			Me.maximumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MinimumValue() As Byte
		Get
			Return Me.minimumValueField
		End Get
		Set(ByVal value As Byte)
			Me.minimumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property SetValue() As Int32
		Get
			Return Me.setValueField
		End Get
		Set(ByVal value As Int32)
			Me.setValueField = value
		End Set
	End Property
	
	Public Function Clone() As TestDurationHours
		Dim HoursField As TestDurationHours
		' Copies all five values; the numbers are copied by value and the DisplayName string is
		' shared.
		HoursField = New TestDurationHours()
		HoursField.DefaultValue = DefaultValue
		HoursField.DisplayName = DisplayName
		HoursField.MaximumValue = MaximumValue
		HoursField.MinimumValue = MinimumValue
		HoursField.SetValue = SetValue
		Return HoursField
	End Function
End Class


<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class TestDurationMinutes
	
	Private displayNameField As String
	
	''' <summary>
	''' As a Byte, the minutes default is limited to 0–255.
	''' </summary>
	Private defaultValueField As Byte
	
	Private maximumValueField As UInt16
	
	Private minimumValueField As Byte
	
	Private setValueField As Int32
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DefaultValue() As Byte
		Get
			Return Me.defaultValueField
		End Get
		Set(ByVal value As Byte)
			Me.defaultValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MaximumValue() As UInt16
		Get
			Return Me.maximumValueField
		End Get
		Set(ByVal value As UInt16)
			Me.maximumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MinimumValue() As Byte
		Get
			Return Me.minimumValueField
		End Get
		Set(ByVal value As Byte)
			Me.minimumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property SetValue() As Int32
		Get
			Return Me.setValueField
		End Get
		Set(ByVal value As Int32)
			Me.setValueField = value
		End Set
	End Property
	
	Public Function Clone() As TestDurationMinutes
		Dim minutesField As TestDurationMinutes
		' Same five-value copy as TestDurationHours.Clone, with DefaultValue narrowed to a Byte.
		minutesField = New TestDurationMinutes()
		minutesField.DefaultValue = DefaultValue
		minutesField.DisplayName = DisplayName
		minutesField.MaximumValue = MaximumValue
		minutesField.MinimumValue = MinimumValue
		minutesField.SetValue = SetValue
		Return minutesField
	End Function
End Class


<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class TestDurationSeconds
	
	Private displayNameField As String
	
	''' <summary>
	''' As a Byte, the seconds default is limited to 0–255.
	''' </summary>
	Private defaultValueField As Byte
	
	Private maximumValueField As UInt16
	
	Private minimumValueField As Byte
	
	Private setValueField As Int32
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DefaultValue() As Byte
		Get
			Return Me.defaultValueField
		End Get
		Set(ByVal value As Byte)
			Me.defaultValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MaximumValue() As UInt16
		Get
			Return Me.maximumValueField
		End Get
		Set(ByVal value As UInt16)
			Me.maximumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property MinimumValue() As Byte
		Get
			Return Me.minimumValueField
		End Get
		Set(ByVal value As Byte)
			Me.minimumValueField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property SetValue() As Int32
		Get
			Return Me.setValueField
		End Get
		Set(ByVal value As Int32)
			Me.setValueField = value
		End Set
	End Property
	
	Public Function Clone() As TestDurationSeconds
		Dim secondsField As TestDurationSeconds
		' Same five-value copy as TestDurationMinutes.Clone.
		secondsField = New TestDurationSeconds()
		secondsField.DefaultValue = DefaultValue
		secondsField.DisplayName = DisplayName
		secondsField.MaximumValue = MaximumValue
		secondsField.MinimumValue = MinimumValue
		secondsField.SetValue = SetValue
		Return secondsField
	End Function
End Class


<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class TestDurationIndefinite
	
	Private displayNameField As String
	
	''' <summary>
	''' A real Boolean, so the attribute is written and read as XML boolean text (true or false).
	''' The full-breath button classes, by contrast, keep Checked as free text.
	''' </summary>
	Private checkedField As Boolean
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property Checked() As Boolean
		Get
			Return Me.checkedField
		End Get
		Set(ByVal value As Boolean)
			Me.checkedField = value
		End Set
	End Property
	
	Public Function Clone() As TestDurationIndefinite
		Dim IndefiniteField As TestDurationIndefinite
		' Copies the flag by value and shares the DisplayName string.
		IndefiniteField = New TestDurationIndefinite()
		IndefiniteField.Checked = Checked
		IndefiniteField.DisplayName = DisplayName
		Return IndefiniteField
	End Function
End Class


<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DeviceSetting
	
	''' <summary>
	''' Compliance is a nested element; DeviceSetting itself adds only a DisplayName attribute.
	''' </summary>
	Private complianceField As Compliance
	
	Private displayNameField As String
	
	Public Property Compliance() As Compliance
		Get
			Return Me.complianceField
		End Get
		Set(ByVal value As Compliance)
			Me.complianceField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlAttributeAttribute()>  _
	Public Property DisplayName() As String
		Get
			Return Me.displayNameField
		End Get
		Set(ByVal value As String)
			Me.displayNameField = value
		End Set
	End Property
	
	Public Function Clone() As DeviceSetting
		Dim deviceSettingCopy As DeviceSetting
		' Compliance is copied through its own Clone, so it must be non-Nothing, or the call
		' throws NullReferenceException. DisplayName is shared and may be Nothing.
		deviceSettingCopy = New DeviceSetting()
		deviceSettingCopy.DisplayName = DisplayName
		deviceSettingCopy.Compliance = Me.Compliance.Clone()
		Return deviceSettingCopy
	End Function
End Class
