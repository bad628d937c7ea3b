' Holds a parameter setting as XML-serializable classes. ParameterSetting holds a ParameterList of
' ParameterDetails entries and a LeakTestLimitsApply with its ApplyTo entries. Properties marked
' XmlAttribute map to attributes and the rest map to child elements; both the details collection
' and the ApplyTo array are written as repeated elements with no wrapper. ParameterSetting.clone
' works down through ParameterList.Clone and LeakTestLimitsApply.Clone, so the list, its
' collection and each of its entries, the limits object and its array must all be non-null.
Option Strict On
Option Explicit On

Imports System.Collections.ObjectModel

<Global.System.Serializable(), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ParameterSetting

    Private parameterListField As ParameterList

    Private displayNameField As String

    Private helpTextField As String

    Private limitsApplyField As LeakTestLimitsApply

    Public Property ParameterList() As ParameterList
        Get
            Return Me.parameterListField
        End Get
        Set
            Me.parameterListField = value
        End Set
    End Property

    Public Property LimitsApply() As LeakTestLimitsApply
        Get
            Return Me.limitsApplyField
        End Get
        Set
            Me.limitsApplyField = value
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
        Set(ByVal value As String)
            Me.helpTextField = value
        End Set
    End Property
    ''' <summary>
    ''' DisplayName and HelpText are assigned directly and may be Nothing. LimitsApply and
    ''' ParameterList are copied through their own Clone methods and must be non-null.
    ''' </summary>
    Public Function clone() As ParameterSetting
        Dim ParameterSet As New ParameterSetting
        ParameterSet.DisplayName = DisplayName
        ParameterSet.HelpText = HelpText
        ParameterSet.LimitsApply = LimitsApply.Clone
        Dim paramDet As New FullBreathParameterDetails
        ParameterSet.ParameterList = ParameterList.Clone
        Return ParameterSet
    End Function
End Class

<Global.System.Serializable(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ParameterList

    Private parameterDetailsField As Collection(Of ParameterDetails)

    Private displayNameField As String

    ''' <summary>
    ''' XmlElement("ParameterDetails") on the collection writes each entry as a repeated
    ''' &lt;ParameterDetails&gt; child directly inside &lt;ParameterList&gt;, with no wrapper
    ''' element.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute("ParameterDetails")> _
    Public Property ParameterDetails() As Collection(Of ParameterDetails)
        Get
            Return Me.parameterDetailsField
        End Get
        Set
            Me.parameterDetailsField = value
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
    ''' Builds a new Collection and adds a Clone of each source entry in index order, so the copy
    ''' keeps the same count and order without sharing any ParameterDetails object. For example,
    ''' three entries give count = 3, the loop runs with i = 0, 1 and 2, and the copy holds three
    ''' new objects. An empty source gives count = 0, the body never runs, and the copy still gets
    ''' an empty, non-null collection. A Nothing collection or a Nothing entry throws
    ''' NullReferenceException.
    ''' </summary>
    Function Clone() As ParameterList
        Dim ParameterLst As New ParameterList
        ParameterLst.DisplayName = DisplayName
        Dim paramDetls As New ParameterDetails
        Dim count As Integer = ParameterDetails.Count
        ' The copy gets its own collection rather than the source's reference, so adding or
        ' removing entries in one list leaves the other unchanged.
        ParameterLst.ParameterDetails = New Collection(Of ParameterDetails)
        For i As Integer = 0 To count - 1 Step 1
            ParameterLst.ParameterDetails.Add(ParameterDetails.Item(i).Clone())
        Next
        Return ParameterLst
    End Function

End Class

''' <summary>
''' One parameter's attributes plus two unit-selection properties. Checked is a Boolean attribute,
''' written as true or false.
''' </summary>
<Global.System.SerializableAttribute(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class ParameterDetails

    Private paramIDField As String

    Private mapParamIDField As String

    Private displayNameField As String

    Private settingsField As String

    Private keyNameField As String

    Private checkedField As Boolean

    Private unitIDField As String

    Private unitIDSelectedField As String

    Private unitSelectedField As Integer

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set
            Me.paramIDField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MapParamID() As String
        Get
            Return Me.mapParamIDField
        End Get
        Set
            Me.mapParamIDField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Checked() As Boolean
        Get
            Return Me.checkedField
        End Get
        Set
            Me.checkedField = value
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
    Public Property Settings() As String
        Get
            Return Me.settingsField
        End Get
        Set
            Me.settingsField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property KeyName() As String
        Get
            Return Me.keyNameField
        End Get
        Set
            Me.keyNameField = value
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property UnitID() As String
        Get
            Return Me.unitIDField
        End Get
        Set
            Me.unitIDField = value
        End Set
    End Property

    ''' <summary>
    ''' UnitSelected and UnitSelectedID have no XmlAttribute, so XmlSerializer writes them as child
    ''' elements instead of attributes. UnitSelected is the String backed by unitIDSelectedField,
    ''' and UnitSelectedID is the Integer backed by unitSelectedField.
    ''' </summary>
    Public Property UnitSelected() As String
        Get
            Return Me.unitIDSelectedField
        End Get
        Set
            Me.unitIDSelectedField = value
        End Set
    End Property
    Public Property UnitSelectedID() As Integer
        Get
            Return Me.unitSelectedField
        End Get
        Set
            Me.unitSelectedField = value
        End Set
    End Property
    ''' <summary>
    ''' All nine members are Strings, a Boolean or an Integer, so assignment yields an independent
    ''' copy. Nothing is dereferenced, so Nothing strings are copied as Nothing.
    ''' </summary>
    Public Function Clone() As ParameterDetails
        Dim ParamDetails As New ParameterDetails
        ParamDetails.KeyName = KeyName
        ParamDetails.MapParamID = MapParamID
        ParamDetails.ParamID = ParamID
        ParamDetails.Checked = Checked
        ParamDetails.DisplayName = DisplayName
        ParamDetails.Settings = Settings
        ParamDetails.UnitID = UnitID
        ParamDetails.UnitSelected = UnitSelected
        ParamDetails.UnitSelectedID = UnitSelectedID
        Return ParamDetails
    End Function

End Class
''' <summary>
''' Same structure as LeakTestSnapShotSettingSnapshotApply: repeated &lt;ApplyTo&gt; children, with
''' DisplayName and a Byte Value as attributes.
''' </summary>
<Global.System.SerializableAttribute(), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LeakTestLimitsApply

    Private applyToField() As LeakTestLimitsApplyApplyTo

    Private displayNameField As String

    Private valueField As Byte

    <Global.System.Xml.Serialization.XmlElementAttribute("ApplyTo")> _
    Public Property ApplyTo() As LeakTestLimitsApplyApplyTo()
        Get
            Return Me.applyToField
        End Get
        Set
            Me.applyToField = value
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
    Public Function Clone() As LeakTestLimitsApply
        Dim LeakTestLimit As New LeakTestLimitsApply
        ' Array.Clone returns Object, so DirectCast is required under Option Strict On. The result
        ' is a new array whose slots refer to the same LeakTestLimitsApplyApplyTo objects, so
        ' editing an entry's id or DisplayName shows through both copies. ApplyTo must be
        ' non-null.
        LeakTestLimit.ApplyTo = DirectCast(Me.ApplyTo.Clone, LeakTestLimitsApplyApplyTo())
        LeakTestLimit.DisplayName = DisplayName
        LeakTestLimit.Value = Value
        Return LeakTestLimit
    End Function
End Class
''' <summary>
''' A single &lt;ApplyTo&gt; entry with a Byte id and a DisplayName, both attributes. It has no
''' Clone of its own, so copies of LeakTestLimitsApply share these objects.
''' </summary>
<Global.System.SerializableAttribute(), _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LeakTestLimitsApplyApplyTo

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

End Class
