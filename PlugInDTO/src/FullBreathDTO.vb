''' <summary>
''' Holds graph and limit settings as a tree of plain objects that XmlSerializer reads from and
''' writes to XML. Properties marked XmlAttribute become attributes, arrays marked XmlElement become
''' repeated child elements with no wrapper, and unmarked object properties become nested elements
''' named after the property. FullBreathGraphSettings sits above the stacked, snapshot and
''' trend-graph settings, which hold leaf objects carrying a display name, a value and minimum and
''' maximum bounds. Each Clone builds a new object and calls Clone on the children it owns, so
''' copying FullBreathGraphSettings walks the tree. String copies share the same immutable instance,
''' and array copies share their elements.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathLimitsApply

    ''' <summary>
    ''' Backing array for ApplyTo; it stays Nothing until set or read from XML, and Clone below
    ''' needs it set.
    ''' </summary>
    Private applyToField() As FullBreathApplyTo

    Private displayNameField As String

    Private valueField As String

    ''' <summary>
    ''' XmlElement on an array makes each item its own ApplyTo element directly under this element,
    ''' with no enclosing array element; an empty array writes no ApplyTo children.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ApplyTo")> _
    Public Property ApplyTo() As FullBreathApplyTo()
        Get
            Return Me.applyToField
        End Get
        Set(ByVal value() As FullBreathApplyTo)
            Me.applyToField = value
        End Set
    End Property

    ''' <summary>
    ''' DisplayName and Value are written as attributes of the same element that holds the ApplyTo
    ''' children; Value stays text and is not parsed here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a copy whose ApplyTo is a new array; Array.Clone is shallow, so both arrays point to
    ''' the same FullBreathApplyTo objects, and editing an element through one is seen through the
    ''' other.
    ''' </summary>
    Public Function Clone() As FullBreathLimitsApply
        Dim CloneObject As New FullBreathLimitsApply

        ' Array.Clone returns Object, and assigning it to the typed property relies on implicit
        ' conversion under Option Strict Off. ApplyTo must be set here, because a Nothing array
        ' raises NullReferenceException on the call.
        CloneObject.ApplyTo = Me.ApplyTo.Clone()
        ' Strings are immutable, so sharing the reference gives the same result as a copy, and a
        ' Nothing name is carried over.
        CloneObject.DisplayName = Me.DisplayName
        CloneObject.Value = Me.Value

        ' Assigning to the function name sets the return value, which is handed back at End
        ' Function.
        Clone = CloneObject

    End Function
End Class

''' <summary>
''' Item of the ApplyTo list in FullBreathLimitsApply: an id and a display name as attributes, with
''' ToString and GetHashCode built on them.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathApplyTo

    ''' <summary>
    ''' id is the only input to GetHashCode, and DisplayName is what ToString returns.
    ''' </summary>
    Private idField As String

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal value As String)
            Me.idField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns DisplayName, so anything that formats the object with ToString shows its display
    ''' name; the result is Nothing when DisplayName is unset.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return DisplayName
    End Function
    ''' <summary>
    ''' The hash depends only on id. For example, two instances with id "3" give equal hash codes
    ''' whatever their DisplayName, and a Nothing id hashes like an empty string instead of
    ''' throwing.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Return If(id, String.Empty).GetHashCode()
    End Function

    ''' <summary>
    ''' Both members are strings, so assigning them gives an independent copy.
    ''' FullBreathLimitsApply.Clone copies its array shallowly and does not call this method.
    ''' </summary>
    Public Function Clone() As FullBreathApplyTo
        Dim RefObject As New FullBreathApplyTo
        RefObject.DisplayName = Me.DisplayName
        RefObject.id = Me.id
        Return RefObject
    End Function


End Class

''' <summary>
''' Top of the graph settings tree: three setting objects as child elements plus ID, DisplayName and
''' HelpText attributes.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathGraphSettings

    Private stackedSettingField As FullBreathStackedSetting

    Private snapShotSettingField As FullBreathSnapShotSetting

    Private trendGraphSettingField As FullBreathTrendGraphSetting

    Private idField As String

    Private displayNameField As String

    Private helpTextField As String

    ''' <summary>
    ''' With no XmlElement attribute, XmlSerializer writes this property as a StackedSetting child
    ''' element; SnapShotSetting and TrendGraphSetting below are handled the same way.
    ''' </summary>
    Public Property StackedSetting() As FullBreathStackedSetting
        Get
            Return Me.stackedSettingField
        End Get
        Set(ByVal value As FullBreathStackedSetting)
            Me.stackedSettingField = value
        End Set
    End Property

    Public Property SnapShotSetting() As FullBreathSnapShotSetting
        Get
            Return Me.snapShotSettingField
        End Get
        Set(ByVal value As FullBreathSnapShotSetting)
            Me.snapShotSettingField = value
        End Set
    End Property

    Public Property TrendGraphSetting() As FullBreathTrendGraphSetting
        Get
            Return Me.trendGraphSettingField
        End Get
        Set(ByVal value As FullBreathTrendGraphSetting)
            Me.trendGraphSettingField = value
        End Set
    End Property

    ''' <summary>
    ''' ID, DisplayName and HelpText are attributes on the same element that holds the three setting
    ''' children.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal value As String)
            Me.idField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property HelpText() As String
        Get
            Return Me.helpTextField
        End Get
        Set(ByVal value As String)
            Me.helpTextField = value
        End Set
    End Property

    ''' <summary>
    ''' Deep-copies the settings tree by calling each child's Clone, and each of those clones its
    ''' own children in turn.
    ''' </summary>
    Public Function Clone() As FullBreathGraphSettings
        Dim CloneObject As New FullBreathGraphSettings

        CloneObject.DisplayName = Me.DisplayName
        ' String.Clone returns the same instance, so this acts as plain assignment. Unlike the
        ' DisplayName assignment above, it requires HelpText and ID to be non-Nothing.
        CloneObject.HelpText = Me.HelpText.Clone()
        CloneObject.ID = Me.ID.Clone()
        ' All three child settings must be set before cloning, since Clone is called on each
        ' without a check.
        CloneObject.SnapShotSetting = Me.SnapShotSetting.Clone()
        CloneObject.StackedSetting = Me.StackedSetting.Clone()
        CloneObject.TrendGraphSetting = Me.TrendGraphSetting.Clone()

        Return CloneObject

    End Function

End Class

''' <summary>
''' Stacked part of the graph settings: a BreathToStack element, a StackVolumeApply element and a
''' DisplayName attribute.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathStackedSetting

    Private breathToStackField As FullBreathBreathToStack

    Private displayNameField As String

    Private StackVolumeApplyField As FullBreathStackVolume
    ''' <summary>
    ''' The element name given here equals the property name, so renaming the property later leaves
    ''' the XML name unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("StackVolumeApply")> _
    Public Property StackVolumeApply() As FullBreathStackVolume
        Get
            Return Me.StackVolumeApplyField
        End Get
        Set(ByVal value As FullBreathStackVolume)
            Me.StackVolumeApplyField = value
        End Set
    End Property


    ''' <summary>
    ''' Has no XML attribute, so it is written as a child element named BreathToStack.
    ''' </summary>
    Public Property BreathToStack() As FullBreathBreathToStack
        Get
            Return Me.breathToStackField
        End Get
        Set(ByVal value As FullBreathBreathToStack)
            Me.breathToStackField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Clones BreathToStack and StackVolumeApply through their own Clone methods; both children and
    ''' DisplayName must be non-Nothing.
    ''' </summary>
    Public Function Clone() As FullBreathStackedSetting

        Dim CloneObject As New FullBreathStackedSetting

        CloneObject.BreathToStack = Me.BreathToStack.Clone()
        CloneObject.DisplayName = Me.DisplayName.Clone()
        ' The nested FullBreathStackVolume clone copies its option array shallowly, so the option
        ' objects are shared with the source.
        CloneObject.StackVolumeApply = Me.StackVolumeApply.Clone()


        Clone = CloneObject
    End Function
End Class

''' <summary>
''' A list of stack-volume options written as child elements, plus DisplayName and Value attributes
''' kept as text.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathStackVolume

    ''' <summary>
    ''' Backing array for StackVolumeApply; its item type has no Clone of its own, so copies of this
    ''' array share the item objects.
    ''' </summary>
    Private StackVolumeApplyToField() As FullBreathStackVolumeApplyTo

    Private displayNameField As String

    Private valueField As String
    ''' <summary>
    ''' Each array item becomes a StackVolumeApplyOption element, so the XML element name differs
    ''' from the property name, and code that reads or writes the XML directly has to use
    ''' StackVolumeApplyOption.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("StackVolumeApplyOption")> _
    Public Property StackVolumeApply() As FullBreathStackVolumeApplyTo()
        Get
            Return Me.StackVolumeApplyToField
        End Get
        Set(ByVal value() As FullBreathStackVolumeApplyTo)
            Me.StackVolumeApplyToField = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Value is kept as the text found in the XML attribute; nothing here parses or range-checks
    ''' it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' Needs DisplayName, StackVolumeApply and Value all set, since Clone is called on each.
    ''' </summary>
    Public Function Clone() As FullBreathStackVolume
        Dim CloneObject As New FullBreathStackVolume

        CloneObject.DisplayName = Me.DisplayName.Clone()
        ' Shallow array copy: a new array object holding the same FullBreathStackVolumeApplyTo
        ' references, assigned through implicit conversion from Object.
        CloneObject.StackVolumeApply = Me.StackVolumeApply.Clone()
        CloneObject.Value = Me.Value.Clone()

        Clone = CloneObject
    End Function
End Class

''' <summary>
''' One option in a FullBreathStackVolume list, written as a StackVolumeApplyOption element with ID,
''' DisplayName and KeyName attributes. No Clone exists here, so every copy of the owning array
''' shares these instances.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathStackVolumeApplyTo

    Private IDField As String

    Private displayNameField As String

    Private keyNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ID() As String
        Get
            Return Me.IDField
        End Get
        Set(ByVal value As String)
            Me.IDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property KeyName() As String
        Get
            Return Me.keyNameField
        End Get
        Set(ByVal value As String)
            Me.keyNameField = value
        End Set
    End Property
End Class

''' <summary>
''' Settings element with text ID, DisplayName and Enabled attributes, a Byte Value, and numeric
''' minimum and maximum bounds.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathBreathToStack

    Private idField As String

    Private displayNameField As String

    Private enabledField As String

    ''' <summary>
    ''' Value is a Byte, so it stays within 0 to 255, and an XML attribute outside that range cannot
    ''' be read into it.
    ''' </summary>
    Private valueField As Byte

    ''' <summary>
    ''' The bounds are stored as Integer while their properties are UShort and Byte. Only those
    ''' setters write the fields, so the stored numbers stay within 0 to 65535 and 0 to 255, and the
    ''' narrowing conversions in the getters never overflow.
    ''' </summary>
    Private minimumValueField As Integer

    Private maximumValueField As Integer

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal value As String)
            Me.idField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Enabled() As String
        Get
            Return Me.enabledField
        End Get
        Set(ByVal value As String)
            Me.enabledField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer works from the UShort property type, not the Integer field, so the attribute
    ''' is read and written as a number from 0 to 65535.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As UShort
        Get
            ' Implicit Integer-to-UShort conversion under Option Strict Off; it stays in range
            ' because of the rule stated on the field.
            Return Me.maximumValueField
        End Get
        Set(ByVal value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the three strings, which must be non-Nothing because Clone is called on each, and the
    ''' three numbers by value.
    ''' </summary>
    Public Function Clone() As FullBreathBreathToStack
        Dim CloneObject As New FullBreathBreathToStack

        CloneObject.DisplayName = Me.DisplayName.Clone()
        CloneObject.Enabled = Me.Enabled.Clone()
        CloneObject.ID = Me.ID.Clone()
        ' Goes through the UShort and Byte properties, so the clone's Integer fields end up
        ' holding the same numbers as the source.
        CloneObject.MaximumValue = Me.MaximumValue
        CloneObject.MinimumValue = Me.MinimumValue
        CloneObject.Value = Me.Value

        Clone = CloneObject
    End Function
End Class

''' <summary>
''' Snapshot part of the graph settings: AutomaticSnapShot and SnapshotApply child elements plus
''' DisplayName and SnapShotCount attributes.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathSnapShotSetting
    Private automaticSnapShotField As FullBreathAutomaticSnapShot

    ''' <summary>
    ''' Backing field for the SnapshotApply property despite its name; the element is written as
    ''' SnapshotApply.
    ''' </summary>
    Private snapShotSettingField As FullBreathSnapShotSettingSnapshotApply

    Private displayNameField As String

    ''' <summary>
    ''' Stored as text but exposed as Integer. The setter turns 5 into "5", and the getter converts
    ''' it back to 5. XmlSerializer uses the Integer property type, so the attribute must hold a
    ''' whole number.
    ''' </summary>
    Private snapShotCountField As String

    Public Property AutomaticSnapShot() As FullBreathAutomaticSnapShot
        Get
            Return Me.automaticSnapShotField
        End Get
        Set(ByVal value As FullBreathAutomaticSnapShot)
            Me.automaticSnapShotField = value
        End Set
    End Property

    Public Property SnapshotApply() As FullBreathSnapShotSettingSnapshotApply
        Get
            Return Me.snapShotSettingField
        End Get
        Set(ByVal value As FullBreathSnapShotSettingSnapshotApply)
            Me.snapShotSettingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SnapShotCount() As Integer
        Get
            Return Me.snapShotCountField
        End Get
        Set(ByVal value As Integer)
            Me.snapShotCountField = value
        End Set
    End Property

    ''' <summary>
    ''' Requires AutomaticSnapShot, DisplayName and SnapshotApply to be set. SnapShotCount passes
    ''' through the Integer property, so the clone's text field gets the same digits.
    ''' </summary>
    Public Function Clone() As FullBreathSnapShotSetting
        Dim CloneObject As New FullBreathSnapShotSetting

        CloneObject.AutomaticSnapShot = Me.AutomaticSnapShot.Clone()
        CloneObject.DisplayName = Me.DisplayName.Clone()
        CloneObject.SnapShotCount = Me.SnapShotCount
        ' The SnapshotApply clone copies its item array shallowly, so the item objects are shared
        ' between source and copy.
        CloneObject.SnapshotApply = Me.SnapshotApply.Clone()

        Clone = CloneObject
    End Function
End Class

''' <summary>
''' Two text attributes, DisplayName and Enable. Enable is not parsed here, so whatever text the XML
''' holds is kept as it is.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathAutomaticSnapShot

    Private displayNameField As String

    Private enableField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Enable() As String
        Get
            Return Me.enableField
        End Get
        Set(ByVal value As String)
            Me.enableField = value
        End Set
    End Property

    ''' <summary>
    ''' Both strings must be non-Nothing, since Clone is called on each.
    ''' </summary>
    Public Function Clone() As FullBreathAutomaticSnapShot
        Dim CloneObject As New FullBreathAutomaticSnapShot

        CloneObject.DisplayName = Me.DisplayName.Clone()
        CloneObject.Enable = Me.Enable.Clone()

        Clone = CloneObject

    End Function
End Class

''' <summary>
''' A list of snapshot targets written as ApplyTo child elements, plus a DisplayName attribute and a
''' Byte Value attribute.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathSnapShotSettingSnapshotApply

    ''' <summary>
    ''' Items are written as ApplyTo elements, the same element name FullBreathLimitsApply uses, but
    ''' here each item's id is a Byte rather than text.
    ''' </summary>
    Private snapshotApplytoField() As FullBreathSnapShotSettingSnapshotApplyApplyTo

    Private displayNameField As String

    ''' <summary>
    ''' Byte value, so only 0 to 255 can be read from the XML attribute.
    ''' </summary>
    Private valueField As Byte
    <System.Xml.Serialization.XmlElementAttribute("ApplyTo")> _
    Public Property SnapshotApply() As FullBreathSnapShotSettingSnapshotApplyApplyTo()
        Get
            Return Me.snapshotApplytoField
        End Get
        Set(ByVal value() As FullBreathSnapShotSettingSnapshotApplyApplyTo)
            Me.snapshotApplytoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies DisplayName, which must be set, and Value, then makes a shallow copy of the item
    ''' array, which must also be set.
    ''' </summary>
    Public Function Clone() As FullBreathSnapShotSettingSnapshotApply
        Dim CloneObject As New FullBreathSnapShotSettingSnapshotApply

        CloneObject.DisplayName = Me.DisplayName.Clone()
        CloneObject.Value = Me.Value
        ' The item objects themselves are shared between source and copy, so editing an item's id
        ' or name shows in both.
        CloneObject.SnapshotApply = Me.SnapshotApply.Clone()


        Clone = CloneObject

    End Function
End Class

''' <summary>
''' One snapshot target: a Byte id and a display name, both attributes.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathSnapShotSettingSnapshotApplyApplyTo

    ''' <summary>
    ''' Byte id, so XML values outside 0 to 255 cannot be read.
    ''' </summary>
    Private idField As Byte

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property id() As Byte
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Byte)
            Me.idField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Field-by-field copy. The id is a value type and the name string is immutable, so the result
    ''' shares no changeable state with the source, and a Nothing name is allowed.
    ''' </summary>
    Public Function Clone() As FullBreathSnapShotSettingSnapshotApplyApplyTo
        Dim RefObject As New FullBreathSnapShotSettingSnapshotApplyApplyTo
        RefObject.DisplayName = Me.DisplayName
        RefObject.id = Me.id
        Clone = RefObject
    End Function
End Class
''' <summary>
''' Trend-graph part of the settings: TrendGraph, TrendPeriod, SamplingPeriod and NoOfBreath child
''' elements plus a DisplayName attribute.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathTrendGraphSetting

    Private trendGraphField As FullBreathTrendGraph

    Private trendPeriodField As FullBreathTrendPeriod

    Private samplingPeriodField As FullBreathSamplingPeriod

    Private noOfBreathField As FullBreathNoOfBreath

    Private displayNameField As String

    ''' <summary>
    ''' Like the other object properties here, this has no XML attribute, so its element takes the
    ''' property name.
    ''' </summary>
    Public Property TrendGraph() As FullBreathTrendGraph
        Get
            Return Me.trendGraphField
        End Get
        Set(ByVal value As FullBreathTrendGraph)
            Me.trendGraphField = value
        End Set
    End Property

    Public Property TrendPeriod() As FullBreathTrendPeriod
        Get
            Return Me.trendPeriodField
        End Get
        Set(ByVal value As FullBreathTrendPeriod)
            Me.trendPeriodField = value
        End Set
    End Property

    Public Property SamplingPeriod() As FullBreathSamplingPeriod
        Get
            Return Me.samplingPeriodField
        End Get
        Set(ByVal value As FullBreathSamplingPeriod)
            Me.samplingPeriodField = value
        End Set
    End Property

    Public Property NoOfBreath() As FullBreathNoOfBreath
        Get
            Return Me.noOfBreathField
        End Get
        Set(ByVal value As FullBreathNoOfBreath)
            Me.noOfBreathField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Clones each of the four children through its own Clone, so all four and DisplayName must be
    ''' set. TrendPeriod and SamplingPeriod in turn clone their unit parts.
    ''' </summary>
    Public Function Clone() As FullBreathTrendGraphSetting

        Dim CloneObject As New FullBreathTrendGraphSetting

        CloneObject.DisplayName = Me.DisplayName.Clone()
        CloneObject.NoOfBreath = Me.NoOfBreath.Clone()
        CloneObject.SamplingPeriod = Me.SamplingPeriod.Clone()
        CloneObject.TrendGraph = Me.TrendGraph.Clone()
        CloneObject.TrendPeriod = Me.TrendPeriod.Clone()


        Clone = CloneObject
    End Function

End Class

''' <summary>
''' Two text attributes, DisplayName and Enable, kept as they appear in the XML.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathTrendGraph

    Private displayNameField As String

    Private enableField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Enable() As String
        Get
            Return Me.enableField
        End Get
        Set(ByVal value As String)
            Me.enableField = value
        End Set
    End Property

    ''' <summary>
    ''' Plain assignment of both strings, so unlike the String.Clone calls elsewhere, this accepts
    ''' Nothing values.
    ''' </summary>
    Public Function Clone() As FullBreathTrendGraph
        Dim RefObject As New FullBreathTrendGraph

        RefObject.DisplayName = Me.DisplayName
        RefObject.Enable = Me.Enable

        Clone = RefObject
    End Function
End Class

''' <summary>
''' A period made of Hours, Minutes and Seconds child elements, each with its own value and bounds,
''' plus its own Checked, bound and SetValue attributes.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathTrendPeriod

    Private hoursField As FullBreathTrendPeriodHours

    Private minutesField As FullBreathTrendPeriodMinutes

    Private secondsField As FullBreathTrendPeriodSeconds

    Private displayNameField As String

    ''' <summary>
    ''' Checked is kept as text and is never parsed here.
    ''' </summary>
    Private checkedField As String

    ''' <summary>
    ''' The period's own bounds, MaximumValue up to 65535 and MinimumValue up to 255, are held
    ''' separately from the bounds of each unit.
    ''' </summary>
    Private maximumValueField As UShort

    Private minimumValueField As Byte

    ''' <summary>
    ''' SetValue is a full Integer, wider than any unit's Byte value; nothing here ties it to the
    ''' units or to the bounds.
    ''' </summary>
    Private setValueField As Integer

    Public Property Hours() As FullBreathTrendPeriodHours
        Get
            Return Me.hoursField
        End Get
        Set(ByVal value As FullBreathTrendPeriodHours)
            Me.hoursField = value
        End Set
    End Property

    Public Property Minutes() As FullBreathTrendPeriodMinutes
        Get
            Return Me.minutesField
        End Get
        Set(ByVal value As FullBreathTrendPeriodMinutes)
            Me.minutesField = value
        End Set
    End Property

    Public Property Seconds() As FullBreathTrendPeriodSeconds
        Get
            Return Me.secondsField
        End Get
        Set(ByVal value As FullBreathTrendPeriodSeconds)
            Me.secondsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As String)
            Me.checkedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Integer
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Integer)
            Me.setValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the scalar attributes directly and deep-copies the three unit objects, which must all
    ''' be set. Checked and DisplayName may be Nothing, since they are assigned rather than cloned.
    ''' </summary>
    Public Function Clone() As FullBreathTrendPeriod
        Dim CloneObject As New FullBreathTrendPeriod

        CloneObject.Checked = Me.Checked
        CloneObject.DisplayName = Me.DisplayName
        CloneObject.Hours = Me.Hours.Clone()
        CloneObject.MaximumValue = Me.MaximumValue
        CloneObject.MinimumValue = Me.MinimumValue
        CloneObject.Minutes = Me.Minutes.Clone()
        CloneObject.Seconds = Me.Seconds.Clone()
        CloneObject.SetValue = Me.SetValue

        Clone = CloneObject
    End Function

End Class

''' <summary>
''' The hours unit of a trend period: a Byte Value, a UShort MaximumValue and a Byte MinimumValue,
''' all written as attributes.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathTrendPeriodHours

    Private displayNameField As String

    ''' <summary>
    ''' Value and MinimumValue are Byte, from 0 to 255, while MaximumValue is UShort, from 0 to
    ''' 65535, so the stored value reaches 255 at most even when MaximumValue is larger.
    ''' </summary>
    Private valueField As Byte

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Every member is a value type or an immutable string, so plain assignment gives an
    ''' independent copy, and a Nothing name is allowed.
    ''' </summary>
    Public Function Clone() As FullBreathTrendPeriodHours
        Dim CloneObject As New FullBreathTrendPeriodHours

        CloneObject.DisplayName = Me.DisplayName
        CloneObject.MaximumValue = Me.MaximumValue
        CloneObject.MinimumValue = Me.MinimumValue
        CloneObject.Value = Me.Value


        Clone = CloneObject

    End Function

End Class

''' <summary>
''' Same shape as FullBreathTrendPeriodHours; FullBreathTrendPeriod uses it for its Minutes element.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathTrendPeriodMinutes

    Private displayNameField As String

    ''' <summary>
    ''' Nothing keeps Value between MinimumValue and MaximumValue; the setters store whatever they
    ''' are given.
    ''' </summary>
    Private valueField As Byte

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Independent copy made by plain assignment of one string and three numbers.
    ''' </summary>
    Public Function Clone() As FullBreathTrendPeriodMinutes
        Dim CloneObject As New FullBreathTrendPeriodMinutes

        CloneObject.DisplayName = Me.DisplayName
        CloneObject.MaximumValue = Me.MaximumValue
        CloneObject.MinimumValue = Me.MinimumValue
        CloneObject.Value = Me.Value

        Clone = CloneObject
    End Function
End Class

''' <summary>
''' Same shape as the hours and minutes types; FullBreathTrendPeriod uses it for its Seconds
''' element.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathTrendPeriodSeconds

    Private displayNameField As String

    ''' <summary>
    ''' Byte value, so an XML attribute above 255 cannot be read into it.
    ''' </summary>
    Private valueField As Byte

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies all four members by assignment, so the copy shares no changeable object with the
    ''' source.
    ''' </summary>
    Public Function Clone() As FullBreathTrendPeriodSeconds
        Dim CloneObject As New FullBreathTrendPeriodSeconds

        CloneObject.DisplayName = Me.DisplayName
        CloneObject.MaximumValue = Me.MaximumValue
        CloneObject.MinimumValue = Me.MinimumValue
        CloneObject.Value = Me.Value

        Clone = CloneObject
    End Function
End Class
''' <summary>
''' A sampling period with Minute and Seconds child elements plus the same Checked, bound and
''' SetValue attributes as FullBreathTrendPeriod, but with no hours part.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathSamplingPeriod

    Private minuteField As FullBreathSamplingPeriodMinute

    ''' <summary>
    ''' Seconds here is a FullBreathSamplingPeriodSeconds, a separate type from the seconds unit of
    ''' FullBreathTrendPeriod.
    ''' </summary>
    Private secondsField As FullBreathSamplingPeriodSeconds

    Private displayNameField As String

    Private checkedField As String

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    Private setValueField As Integer

    ''' <summary>
    ''' The property is named Minute, singular, so the XML element is Minute, not Minutes as in
    ''' FullBreathTrendPeriod.
    ''' </summary>
    Public Property Minute() As FullBreathSamplingPeriodMinute
        Get
            Return Me.minuteField
        End Get
        Set(ByVal value As FullBreathSamplingPeriodMinute)
            Me.minuteField = value
        End Set
    End Property

    Public Property Seconds() As FullBreathSamplingPeriodSeconds
        Get
            Return Me.secondsField
        End Get
        Set(ByVal value As FullBreathSamplingPeriodSeconds)
            Me.secondsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As String)
            Me.checkedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    ''' <summary>
    ''' SetValue is an Integer attribute with no link to the Minute and Seconds values or to the
    ''' bounds.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Integer
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Integer)
            Me.setValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Scalars are copied directly, while Minute and Seconds are cloned and so must be set.
    ''' </summary>
    Public Function Clone() As FullBreathSamplingPeriod
        Dim CloneObject As New FullBreathSamplingPeriod

        CloneObject.Checked = Me.Checked
        CloneObject.DisplayName = Me.DisplayName
        CloneObject.MaximumValue = Me.MaximumValue
        CloneObject.MinimumValue = Me.MinimumValue
        CloneObject.Minute = Me.Minute.Clone()
        CloneObject.Seconds = Me.Seconds.Clone()
        CloneObject.SetValue = Me.SetValue

        Clone = CloneObject
    End Function
End Class

''' <summary>
''' The minute unit of a sampling period, with the same Byte value and UShort and Byte bounds as the
''' trend-period units.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class FullBreathSamplingPeriodMinute

    Private displayNameField As String

    ''' <summary>
    ''' Byte value from 0 to 255, written as an attribute next to its bounds.
    ''' </summary>
    Private valueField As Byte

    Private maximumValueField As UShort

    Private minimumValueField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As UShort
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As UShort)
            Me.maximumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Independent copy made by plain assignment; a Nothing DisplayName is carried over rather than
    ''' raising an error.
    ''' </summary>
    Public Function Clone() As FullBreathSamplingPeriodMinute

        Dim CloneObject As New FullBreathSamplingPeriodMinute

        CloneObject.DisplayName = Me.DisplayName
        CloneObject.MaximumValue = Me.MaximumValue
        CloneObject.MinimumValue = Me.MinimumValue
        CloneObject.Value = Me.Value

        Clone = CloneObject
    End Function
End Class
