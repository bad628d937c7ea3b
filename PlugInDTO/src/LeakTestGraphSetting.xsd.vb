' Holds graph settings as a tree of XML-serializable classes. LeakTestGraphSettings is the root,
' with a snapshot branch and a trend-graph branch. The trend branch holds trend-period and
' sampling-period nodes, and each of those holds hour, minute or second parts. Properties marked
' XmlAttribute become attributes of their element, while properties that hold another of these
' classes become child elements named after the property, so the XML nests the same way the
' classes do. Each class's Clone builds a new instance and calls Clone on its children, so cloning
' the root walks the whole tree. The only null check in the chain is on SnapshotApply; every other
' child reached this way must be present.
Option Strict On
Option Explicit On

''' <summary>
''' Root of the tree. SnapShotSetting and TrendGraphSetting are written as child elements, and ID,
''' DisplayName and HelpText as attributes of the same element.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class LeakTestGraphSettings

    Private snapShotSettingField As LeakTestSnapShotSetting

    Private trendGraphSettingField As LeakTestTrendGraphSetting

    Private idField As String

    Private displayNameField As String

    Private helpTextField As String

    ''' <summary>
    ''' Has no XmlElement attribute, so XmlSerializer takes the element name from the property and
    ''' writes a &lt;SnapShotSetting&gt; child. When the value is Nothing, the element is left out.
    ''' </summary>
    Public Property SnapShotSetting() As LeakTestSnapShotSetting
        Get
            Return Me.snapShotSettingField
        End Get
        Set
            Me.snapShotSettingField = value
        End Set
    End Property

    Public Property TrendGraphSetting() As LeakTestTrendGraphSetting
        Get
            Return Me.trendGraphSettingField
        End Get
        Set
            Me.trendGraphSettingField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property HelpText() As String
        Get
            Return Me.helpTextField
        End Get
        Set
            Me.helpTextField = value
        End Set
    End Property
    ''' <summary>
    ''' Deep-copies the root by delegating to the children's Clone methods. DisplayName is assigned
    ''' directly and may be Nothing. HelpText, ID, SnapShotSetting and TrendGraphSetting are all
    ''' dereferenced, so Nothing in any of them raises NullReferenceException before anything is
    ''' returned.
    ''' </summary>
    Function Clone() As LeakTestGraphSettings
        Dim GraphSetting As New LeakTestGraphSettings
        GraphSetting.DisplayName = DisplayName
        ' String.Clone returns the same instance, so the copy receives the same string reference
        ' that a plain assignment would give; the call adds a requirement that HelpText be
        ' non-null.
        GraphSetting.HelpText = CStr(HelpText.Clone)
        GraphSetting.ID = CStr(ID.Clone)
        ' The copy gets its own snapshot subtree from LeakTestSnapShotSetting.Clone, except for
        ' the ApplyTo entries: the array copy made further down shares those entry objects with
        ' the source.
        GraphSetting.SnapShotSetting = Me.SnapShotSetting.Clone
        GraphSetting.TrendGraphSetting = Me.TrendGraphSetting.Clone
        Return GraphSetting
    End Function
End Class

''' <summary>
''' Snapshot branch. It has an AutomaticSnapShot child, an optional SnapshotApply child, and
''' DisplayName and SnapShotCount attributes.
''' </summary>
<Global.System.Serializable(), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LeakTestSnapShotSetting

    Private automaticSnapShotField As LeakTestAutomaticSnapShot

    Private snapshotApplyField As LeakTestSnapShotSettingSnapshotApply

    Private displayNameField As String

    ''' <summary>
    ''' Backing text for SnapShotCount. The property exposes it as an Integer and converts on each
    ''' get and set, so the field holds the string that CStr produced from the last Integer
    ''' assigned.
    ''' </summary>
    Private snapShotCountField As String

    ''' <summary>
    ''' Written as an &lt;AutomaticSnapShot&gt; child element. LeakTestSnapShotSetting.Clone
    ''' dereferences it, so it must be set before a clone is made.
    ''' </summary>
    Public Property AutomaticSnapShot() As LeakTestAutomaticSnapShot
        Get
            Return Me.automaticSnapShotField
        End Get
        Set
            Me.automaticSnapShotField = value
        End Set
    End Property

    Public Property SnapshotApply() As LeakTestSnapShotSettingSnapshotApply
        Get
            Return Me.snapshotApplyField
        End Get
        Set
            Me.snapshotApplyField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SnapShotCount() As Integer
        Get
            ' Parses the stored text on every read. For example, after SnapShotCount = 5 the field
            ' holds "5" and this returns 5. Text that is not a number makes CType throw
            ' InvalidCastException.
            Return CType(Me.snapShotCountField, Integer)
        End Get
        Set
            ' Option Strict On requires an explicit Integer-to-String conversion, hence CStr.
            ' XmlSerializer reads and writes the attribute through this Integer property, not
            ' through the string field.
            Me.snapShotCountField = CStr(value)
        End Set
    End Property
    ''' <summary>
    ''' AutomaticSnapShot and DisplayName are dereferenced, so both must be non-null. SnapshotApply
    ''' is checked for Nothing, and when it is absent the copy's SnapshotApply also stays Nothing.
    ''' </summary>
    Public Function Clone() As LeakTestSnapShotSetting
        Dim leakSnapShotSet As New LeakTestSnapShotSetting
        leakSnapShotSet.AutomaticSnapShot = Me.AutomaticSnapShot.Clone
        leakSnapShotSet.DisplayName = CStr(Me.DisplayName.Clone)
        ' The count passes through the Integer property in both directions, so the copy stores the
        ' CStr form of the parsed number rather than the original text. For example, a field
        ' holding "07" is read as 7, and the copy stores "7".
        leakSnapShotSet.SnapShotCount = SnapShotCount
        If Me.SnapshotApply IsNot Nothing Then
            leakSnapShotSet.SnapshotApply = Me.SnapshotApply.Clone
        End If
        Return leakSnapShotSet
    End Function
End Class

''' <summary>
''' The Enable attribute is kept as raw text; nothing in this class parses or checks it.
''' </summary>
<Global.System.Serializable(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LeakTestAutomaticSnapShot

    Private displayNameField As String

    Private enableField As String

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Enable() As String
        Get
            Return Me.enableField
        End Get
        Set
            Me.enableField = value
        End Set
    End Property
    ''' <summary>
    ''' Both strings go through String.Clone, so Nothing in either one throws
    ''' NullReferenceException. Otherwise the copy holds the same string references as the source.
    ''' </summary>
    Public Function Clone() As LeakTestAutomaticSnapShot
        Dim LeakTestAutoSnap As New LeakTestAutomaticSnapShot
        LeakTestAutoSnap.DisplayName = CStr(Me.DisplayName.Clone)
        LeakTestAutoSnap.Enable = CStr(Me.Enable.Clone)
        Return LeakTestAutoSnap
    End Function
End Class

''' <summary>
''' Value is a Byte attribute, so its XML text has to be a whole number from 0 to 255 for
''' deserialization to succeed.
''' </summary>
<Global.System.Serializable(), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LeakTestSnapShotSettingSnapshotApply

    Private snapshotApplytoField() As LeakTestSnapShotSettingSnapshotApplyApplyTo

    Private displayNameField As String

    Private valueField As Byte

    ''' <summary>
    ''' XmlElement("ApplyTo") on an array writes each entry as a repeated &lt;ApplyTo&gt; child
    ''' directly under this element, with no wrapping element. The property name SnapshotApply
    ''' therefore never appears in the XML.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute("ApplyTo")> _
    Public Property SnapshotApply() As LeakTestSnapShotSettingSnapshotApplyApplyTo()
        Get
            Return Me.snapshotApplytoField
        End Get
        Set
            Me.snapshotApplytoField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies DisplayName and Value and makes a new ApplyTo array. DisplayName and the array are
    ''' both dereferenced, so both must be non-null.
    ''' </summary>
    Public Function Clone() As LeakTestSnapShotSettingSnapshotApply
        Dim snapApply As New LeakTestSnapShotSettingSnapshotApply
        snapApply.DisplayName = CStr(Me.DisplayName.Clone)
        snapApply.Value = Me.Value
        ' Array.Clone returns Object, so DirectCast is needed under Option Strict On. The copy is
        ' shallow: the new array has the same length, but its slots point to the same ApplyTo
        ' objects. Changing an entry's id or DisplayName through either parent therefore shows in
        ' both, while replacing a whole slot affects only one.
        snapApply.SnapshotApply = DirectCast(Me.SnapshotApply.Clone, LeakTestSnapShotSettingSnapshotApplyApplyTo())
        Return snapApply
    End Function
End Class

''' <summary>
''' A single &lt;ApplyTo&gt; entry, with a Byte id and a DisplayName, both written as attributes.
''' </summary>
<Global.System.Serializable(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LeakTestSnapShotSettingSnapshotApplyApplyTo

    Private idField As Byte

    Private displayNameField As String

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property id() As Byte
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies both members by assignment and dereferences nothing, so a Nothing DisplayName is
    ''' carried over as Nothing.
    ''' </summary>
    Public Function Clone() As LeakTestSnapShotSettingSnapshotApplyApplyTo
        Dim snapApplyTo As New LeakTestSnapShotSettingSnapshotApplyApplyTo
        snapApplyTo.DisplayName = DisplayName
        snapApplyTo.id = id
        Return snapApplyTo
    End Function
End Class

''' <summary>
''' Trend branch. TrendGraph, TrendPeriod and SamplingPeriod become child elements named after their
''' properties, and DisplayName becomes an attribute.
''' </summary>
<Global.System.Serializable(), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LeakTestTrendGraphSetting

    Private trendGraphField As LeakTestTrendGraph

    Private trendPeriodField As LeakTestTrendPeriod

    Private samplingPeriodField As LeakTestSamplingPeriod

    Private displayNameField As String

    Public Property TrendGraph() As LeakTestTrendGraph
        Get
            Return Me.trendGraphField
        End Get
        Set
            Me.trendGraphField = value
        End Set
    End Property

    Public Property TrendPeriod() As LeakTestTrendPeriod
        Get
            Return Me.trendPeriodField
        End Get
        Set
            Me.trendPeriodField = value
        End Set
    End Property

    Public Property SamplingPeriod() As LeakTestSamplingPeriod
        Get
            Return Me.samplingPeriodField
        End Get
        Set
            Me.samplingPeriodField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    ''' <summary>
    ''' DisplayName, SamplingPeriod, TrendGraph and TrendPeriod are all dereferenced, so each must
    ''' be non-null. The copy gets new TrendGraph, TrendPeriod and SamplingPeriod objects from their
    ''' own Clone methods instead of sharing the source's.
    ''' </summary>
    Function Clone() As LeakTestTrendGraphSetting
        Dim leakTestTrend As New LeakTestTrendGraphSetting
        leakTestTrend.DisplayName = CStr(Me.DisplayName.Clone)
        leakTestTrend.SamplingPeriod = Me.SamplingPeriod.Clone
        leakTestTrend.TrendGraph = Me.TrendGraph.Clone
        leakTestTrend.TrendPeriod = Me.TrendPeriod.Clone
        Return leakTestTrend
    End Function
End Class

''' <summary>
''' Enable is stored as raw attribute text, just as in LeakTestAutomaticSnapShot; nothing here
''' interprets it.
''' </summary>
<Global.System.Serializable(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Diagnostics.DebuggerStepThrough()> _
Public Class LeakTestTrendGraph

    Private displayNameField As String

    Private enableField As String

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Enable() As String
        Get
            Return Me.enableField
        End Get
        Set
            Me.enableField = value
        End Set
    End Property
    ''' <summary>
    ''' Assigns both strings directly, so Nothing in DisplayName or Enable is copied without error.
    ''' LeakTestAutomaticSnapShot has the same two members, but its Clone throws on Nothing.
    ''' </summary>
    Public Function Clone() As LeakTestTrendGraph
        Dim leakTrendGraph As New LeakTestTrendGraph
        leakTrendGraph.DisplayName = DisplayName
        leakTrendGraph.Enable = Enable
        Return leakTrendGraph
    End Function
End Class

''' <summary>
''' Trend period, with Hours, Minutes and Seconds as child elements plus its own attributes.
''' MinimumValue and MaximumValue are Bytes and SetValue is an Integer, and no code here relates
''' SetValue to those bounds or to the three children.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class LeakTestTrendPeriod

    Private hoursField As LeakTestTrendPeriodHours

    Private minutesField As LeakTestTrendPeriodMinutes

    Private secondsField As LeakTestTrendPeriodSeconds

    Private displayNameField As String

    Private checkedField As String

    Private minimumValueField As Byte

    Private maximumValueField As Byte

    Private setValueField As Integer

    Public Property Hours() As LeakTestTrendPeriodHours
        Get
            Return Me.hoursField
        End Get
        Set
            Me.hoursField = value
        End Set
    End Property

    Public Property Minutes() As LeakTestTrendPeriodMinutes
        Get
            Return Me.minutesField
        End Get
        Set
            Me.minutesField = value
        End Set
    End Property

    Public Property Seconds() As LeakTestTrendPeriodSeconds
        Get
            Return Me.secondsField
        End Get
        Set
            Me.secondsField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set
            Me.checkedField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set
            Me.minimumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set
            Me.maximumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Integer
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies the value members by assignment. Hours, Minutes and Seconds are cloned, so all three
    ''' must be non-null or NullReferenceException is thrown. The copy gets its own Hours, Minutes
    ''' and Seconds objects, so editing their Value in the copy leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As LeakTestTrendPeriod
        Dim leakTrendPeroid As New LeakTestTrendPeriod
        leakTrendPeroid.Checked = Checked
        leakTrendPeroid.DisplayName = DisplayName
        leakTrendPeroid.Hours = Hours.Clone
        leakTrendPeroid.MaximumValue = MaximumValue
        leakTrendPeroid.MinimumValue = MinimumValue
        leakTrendPeroid.Minutes = Minutes.Clone
        leakTrendPeroid.Seconds = Seconds.Clone
        leakTrendPeroid.SetValue = SetValue
        Return leakTrendPeroid
    End Function
End Class

''' <summary>
''' The hour, minute and second classes that follow share one shape: a DisplayName plus Byte Value,
''' MinimumValue and MaximumValue attributes, each limited by its type to 0 through 255. The setters
''' store whatever they receive, and nothing here keeps Value within MinimumValue and MaximumValue.
''' </summary>
<Global.System.Serializable(), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class LeakTestTrendPeriodHours

    Private displayNameField As String

    Private valueField As Byte

    Private minimumValueField As Byte

    Private maximumValueField As Byte

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set
            Me.minimumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set
            Me.maximumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Each member is a String or a Byte, so plain assignment produces a fully independent copy. A
    ''' Nothing DisplayName is copied as Nothing.
    ''' </summary>
    Public Function Clone() As LeakTestTrendPeriodHours
        Dim leakTrendPeroidHrs As New LeakTestTrendPeriodHours
        leakTrendPeroidHrs.DisplayName = DisplayName
        leakTrendPeroidHrs.MaximumValue = MaximumValue
        leakTrendPeroidHrs.MinimumValue = MinimumValue
        leakTrendPeroidHrs.Value = Value
        Return leakTrendPeroidHrs
    End Function
End Class

''' <summary>
''' Same layout as LeakTestTrendPeriodHours; it serves as the Minutes child of LeakTestTrendPeriod.
''' </summary>
<Global.System.Serializable(), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Diagnostics.DebuggerStepThrough()> _
Public Class LeakTestTrendPeriodMinutes

    Private displayNameField As String

    Private valueField As Byte

    Private minimumValueField As Byte

    Private maximumValueField As Byte

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set
            Me.minimumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set
            Me.maximumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies field by field, the same way as LeakTestTrendPeriodHours.Clone, and dereferences
    ''' nothing.
    ''' </summary>
    Public Function Clone() As LeakTestTrendPeriodMinutes
        Dim leakTestTrendPeroidMin As New LeakTestTrendPeriodMinutes
        leakTestTrendPeroidMin.DisplayName = DisplayName
        leakTestTrendPeroidMin.MaximumValue = MaximumValue
        leakTestTrendPeroidMin.MinimumValue = MinimumValue
        leakTestTrendPeroidMin.Value = Value
        Return leakTestTrendPeroidMin
    End Function
End Class

''' <summary>
''' Same layout as LeakTestTrendPeriodHours; it serves as the Seconds child of LeakTestTrendPeriod.
''' </summary>
<Global.System.Serializable(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Diagnostics.DebuggerStepThrough()> _
Public Class LeakTestTrendPeriodSeconds

    Private displayNameField As String

    Private valueField As Byte

    Private minimumValueField As Byte

    Private maximumValueField As Byte

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set
            Me.minimumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set
            Me.maximumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Plain assignment of a String and three Bytes, so the copy is independent, and a Nothing
    ''' DisplayName passes through.
    ''' </summary>
    Public Function Clone() As LeakTestTrendPeriodSeconds
        Dim leakTestTrendPeroidSec As New LeakTestTrendPeriodSeconds
        leakTestTrendPeroidSec.DisplayName = DisplayName
        leakTestTrendPeroidSec.MaximumValue = MaximumValue
        leakTestTrendPeroidSec.MinimumValue = MinimumValue
        leakTestTrendPeroidSec.Value = Value
        Return leakTestTrendPeroidSec
    End Function
End Class

''' <summary>
''' Sampling period. It has the same attribute set as LeakTestTrendPeriod but only Minute and
''' Seconds children. The child element is &lt;Minute&gt;, singular, because the name comes from the
''' property.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class LeakTestSamplingPeriod

    Private minuteField As LeakTestSamplingPeriodMinute

    Private secondsField As LeakTestSamplingPeriodSeconds

    Private displayNameField As String

    Private checkedField As String

    Private minimumValueField As Byte

    Private maximumValueField As Byte

    Private setValueField As Integer

    Public Property Minute() As LeakTestSamplingPeriodMinute
        Get
            Return Me.minuteField
        End Get
        Set
            Me.minuteField = value
        End Set
    End Property

    Public Property Seconds() As LeakTestSamplingPeriodSeconds
        Get
            Return Me.secondsField
        End Get
        Set
            Me.secondsField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set
            Me.checkedField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set
            Me.minimumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set
            Me.maximumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Integer
        Get
            Return Me.setValueField
        End Get
        Set
            Me.setValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Minute and Seconds are cloned through their own Clone methods, so both must be non-null. The
    ''' remaining members are copied by assignment.
    ''' </summary>
    Public Function Clone() As LeakTestSamplingPeriod
        Dim leakSamplingPeroid As New LeakTestSamplingPeriod
        leakSamplingPeroid.Checked = Checked
        leakSamplingPeroid.DisplayName = DisplayName
        leakSamplingPeroid.MaximumValue = MaximumValue
        leakSamplingPeroid.MinimumValue = MinimumValue
        leakSamplingPeroid.Minute = Minute.Clone
        leakSamplingPeroid.Seconds = Seconds.Clone
        leakSamplingPeroid.SetValue = SetValue
        Return leakSamplingPeroid
    End Function
End Class

''' <summary>
''' Same shape as the trend-period parts; it serves as the Minute child of LeakTestSamplingPeriod.
''' </summary>
<Global.System.Serializable(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Diagnostics.DebuggerStepThrough()> _
Public Class LeakTestSamplingPeriodMinute

    Private displayNameField As String

    Private valueField As Byte

    Private minimumValueField As Byte

    Private maximumValueField As Byte

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set
            Me.minimumValueField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set
            Me.maximumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Field-by-field assignment of a String and three Bytes; nothing is dereferenced.
    ''' </summary>
    Public Function Clone() As LeakTestSamplingPeriodMinute
        Dim leakSamplingPeroidMin As New LeakTestSamplingPeriodMinute
        leakSamplingPeroidMin.DisplayName = DisplayName
        leakSamplingPeroidMin.MaximumValue = MaximumValue
        leakSamplingPeroidMin.MinimumValue = MinimumValue
        leakSamplingPeroidMin.Value = Value
        Return leakSamplingPeroidMin
    End Function
End Class
