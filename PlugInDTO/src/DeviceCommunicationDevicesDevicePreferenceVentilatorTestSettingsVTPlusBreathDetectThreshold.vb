Option Strict On
Option Explicit On


''' <summary>
''' A numeric setting rather than a list: bounds, resolution and display digits are attributes,
''' while Value is the element's text. Decimal attributes use invariant format, so "0,5" fails to
''' load on any machine culture.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectThreshold

    ''' <summary>
    ''' This string attribute is copied as it is, and no member of this class interprets it.
    ''' </summary>
    Private paramIDField As String

    Private displayNameField As String

    Private unitNameField As String

    ''' <summary>
    ''' When the attribute is absent from the XML, this Decimal keeps its default of 0, as does
    ''' every other Decimal field here.
    ''' </summary>
    Private defaultValueHighField As Decimal

    ''' <summary>
    ''' The setters store any value. No member of this class checks that DefaultValueLow is at most
    ''' DefaultValueHigh, or that either lies between MinValue and MaxValue.
    ''' </summary>
    Private defaultValueLowField As Decimal

    ''' <summary>
    ''' SetValue is a Decimal attribute and is separate from the string Value text. Nothing in this
    ''' class keeps the two in agreement.
    ''' </summary>
    Private setValueField As Decimal

    Private datatypeField As String

    ''' <summary>
    ''' NoOfIntegers and NoofDecimals are only stored and copied here. No code in this class formats
    ''' a number with them.
    ''' </summary>
    Private noOfIntegersField As Byte

    Private noofDecimalsField As Byte

    ''' <summary>
    ''' MaxValue and MinValue are plain stored bounds, and assigning a SetValue outside them is not
    ''' rejected here.
    ''' </summary>
    Private maxValueField As Decimal

    Private minValueField As Decimal

    ''' <summary>
    ''' Resolution is stored as given, including 0 or a negative value, and no member here validates
    ''' it.
    ''' </summary>
    Private resolutionField As Decimal

    ''' <summary>
    ''' This is the backing field for the element's text content. It is kept as a string, so numeric
    ''' text is never parsed into SetValue.
    ''' </summary>
    Private valueField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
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
    Public Property UnitName() As String
        Get
            Return Me.unitNameField
        End Get
        Set(ByVal value As String)
            Me.unitNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultValueHigh() As Decimal
        Get
            Return Me.defaultValueHighField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultValueHighField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DefaultValueLow() As Decimal
        Get
            Return Me.defaultValueLowField
        End Get
        Set(ByVal value As Decimal)
            Me.defaultValueLowField = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal holds values such as 12.75 exactly, without the binary rounding a Double would have.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SetValue() As Decimal
        Get
            Return Me.setValueField
        End Get
        Set(ByVal value As Decimal)
            Me.setValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.datatypeField
        End Get
        Set(ByVal value As String)
            Me.datatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Byte, so 0 to 255. The XML attribute name is the property name exactly as spelled, including
    ''' the lowercase "of" in NoofDecimals. Changing the case breaks existing files.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.noOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.noOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.noofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.noofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As Decimal
        Get
            Return Me.maxValueField
        End Get
        Set(ByVal value As Decimal)
            Me.maxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As Decimal
        Get
            Return Me.minValueField
        End Get
        Set(ByVal value As Decimal)
            Me.minValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Resolution() As Decimal
        Get
            Return Me.resolutionField
        End Get
        Set(ByVal value As Decimal)
            Me.resolutionField = value
        End Set
    End Property

    ''' <summary>
    ''' The text between the start and end tags maps here. The other members of this class are all
    ''' attributes.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every member, including Value. All members are strings or value types, so the result
    ''' shares nothing mutable with this object.
    ''' </summary>
    Public Function Clone() As DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectThreshold
        ' In the new instance, Decimal and Byte fields start at 0 and strings at Nothing until the
        ' assignments below overwrite them.
        Dim result As New DeviceCommunicationDevicesDevicePreferenceVentilatorTestSettingsVTPlusBreathDetectThreshold
        ' All thirteen members are copied, one assignment each. A field left out of this list
        ' would come back in the clone with its default value.
        result.Datatype = Me.Datatype
        result.DefaultValueHigh = Me.DefaultValueHigh
        result.DefaultValueLow = Me.DefaultValueLow
        result.DisplayName = Me.DisplayName
        result.MaxValue = Me.MaxValue
        result.MinValue = Me.MinValue
        ' NoofDecimals and NoOfIntegers are spelled exactly as declared. VB identifiers ignore
        ' case, but the XML names they map to do not.
        result.NoofDecimals = Me.NoofDecimals
        result.NoOfIntegers = Me.NoOfIntegers
        result.ParamID = Me.ParamID
        result.Resolution = Me.Resolution
        ' These are value-type copies, so changing the clone's SetValue from 5 to 7, for example,
        ' leaves this object's SetValue at 5.
        result.SetValue = Me.SetValue
        result.UnitName = Me.UnitName
        ' Value is copied even though it is element text rather than an attribute, so the clone
        ' serializes to the same text content.
        result.Value = Me.Value
        Return result
    End Function
End Class
