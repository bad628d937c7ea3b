Imports System.Xml.Serialization

''' <summary>
''' One preset of test settings. ParamID, DisplayName and BreathDetection are always written. Every
''' other Byte value has a matching Specified flag that decides whether it appears in the XML.
''' </summary>
<Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
  System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class ContinuousFlowTestParameterSettingPredefinedSettingPrefTypeID

    ''' <summary>
    ''' Read and written as the ParamID attribute with no Specified flag, so it appears in every
    ''' serialized preset; a value outside 0–255 in the XML makes deserialization fail.
    ''' </summary>
    Private paramIDField As Byte

    ''' <summary>
    ''' XmlSerializer leaves a Nothing DisplayName out of the XML, and reading a preset without the
    ''' attribute leaves it Nothing.
    ''' </summary>
    Private displayNameField As String

    ''' <summary>
    ''' Has no Specified flag, so an unset BreathDetection is still written as 0, and reading XML
    ''' that lacks it also gives 0; the two cases cannot be told apart afterwards.
    ''' </summary>
    Private breathDetectionField As Byte

    ''' <summary>
    ''' Without FlowPortSpecified, a FlowPort of 0 and a missing FlowPort would look the same after
    ''' reading; the flag is what records whether the attribute was present.
    ''' </summary>
    Private flowPortField As Byte

    ''' <summary>
    ''' XmlSerializer pairs each XxxSpecified property with Xxx. When writing, it emits the
    ''' attribute only while the flag is True. When reading, it sets the flag True if the attribute
    ''' is present. Setting a value alone therefore does not get it written.
    ''' </summary>
    Private flowPortFieldSpecified As Boolean

    ''' <summary>
    ''' Hours, minutes and seconds are stored as separate Bytes. Nothing here limits minutes or
    ''' seconds to 0–59.
    ''' </summary>
    Private trendTimeHoursField As Byte

    ''' <summary>
    ''' Each time part has its own flag, so any subset can be written: with TrendTimeHours 1,
    ''' TrendTimeMinutes 30 and only TrendTimeMinutesSpecified True, the XML carries
    ''' TrendTimeMinutes="30" alone.
    ''' </summary>
    Private trendTimeHoursFieldSpecified As Boolean

    Private trendTimeMinutesField As Byte

    Private trendTimeMinutesFieldSpecified As Boolean

    Private trendTimeSecondsField As Byte

    Private trendTimeSecondsFieldSpecified As Boolean

    ''' <summary>
    ''' The sampling period is split into minute and seconds Bytes with separate flags, like the
    ''' trend time, and nothing here caps the seconds at 59.
    ''' </summary>
    Private samplingPeriodMinuteField As Byte

    Private samplingPeriodMinuteFieldSpecified As Boolean

    Private samplingPeriodSecondsField As Byte

    Private samplingPeriodSecondsFieldSpecified As Boolean

    ''' <summary>
    ''' PressurePort and BreathToStack follow the same value-plus-flag pattern as FlowPort.
    ''' </summary>
    Private pressurePortField As Byte

    Private pressurePortFieldSpecified As Boolean

    Private breathToStackField As Byte

    Private breathToStackFieldSpecified As Boolean

    <XmlAttributeAttribute()> _
    Public Property ParamID() As Byte
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As Byte)
            ' The setter accepts any Byte and does not check ParamID against other presets for
            ' uniqueness.
            Me.paramIDField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property BreathDetection() As Byte
        Get
            Return Me.breathDetectionField
        End Get
        Set(ByVal value As Byte)
            Me.breathDetectionField = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores only the value; FlowPortSpecified stays as it was, so code that sets
    ''' FlowPort for output must also set FlowPortSpecified to True.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property FlowPort() As Byte
        Get
            Return Me.flowPortField
        End Get
        Set(ByVal value As Byte)
            Me.flowPortField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. Only the paired FlowPort attribute depends
    ''' on it.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property FlowPortSpecified() As Boolean
        Get
            Return Me.flowPortFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.flowPortFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' As a Byte, the hour part can hold at most 255.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property TrendTimeHours() As Byte
        Get
            Return Me.trendTimeHoursField
        End Get
        Set(ByVal value As Byte)
            Me.trendTimeHoursField = value
        End Set
    End Property

    ''' <summary>
    ''' False on a new instance, so a freshly built preset writes no TrendTimeHours attribute until
    ''' this is set.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property TrendTimeHoursSpecified() As Boolean
        Get
            Return Me.trendTimeHoursFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.trendTimeHoursFieldSpecified = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property TrendTimeMinutes() As Byte
        Get
            Return Me.trendTimeMinutesField
        End Get
        Set(ByVal value As Byte)
            Me.trendTimeMinutesField = value
        End Set
    End Property

    <XmlIgnoreAttribute()> _
    Public Property TrendTimeMinutesSpecified() As Boolean
        Get
            Return Me.trendTimeMinutesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.trendTimeMinutesFieldSpecified = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property TrendTimeSeconds() As Byte
        Get
            Return Me.trendTimeSecondsField
        End Get
        Set(ByVal value As Byte)
            Me.trendTimeSecondsField = value
        End Set
    End Property

    <XmlIgnoreAttribute()> _
    Public Property TrendTimeSecondsSpecified() As Boolean
        Get
            Return Me.trendTimeSecondsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.trendTimeSecondsFieldSpecified = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property SamplingPeriodMinute() As Byte
        Get
            Return Me.samplingPeriodMinuteField
        End Get
        Set(ByVal value As Byte)
            Me.samplingPeriodMinuteField = value
        End Set
    End Property

    <XmlIgnoreAttribute()> _
    Public Property SamplingPeriodMinuteSpecified() As Boolean
        Get
            Return Me.samplingPeriodMinuteFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.samplingPeriodMinuteFieldSpecified = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property SamplingPeriodSeconds() As Byte
        Get
            Return Me.samplingPeriodSecondsField
        End Get
        Set(ByVal value As Byte)
            Me.samplingPeriodSecondsField = value
        End Set
    End Property

    <XmlIgnoreAttribute()> _
    Public Property SamplingPeriodSecondsSpecified() As Boolean
        Get
            Return Me.samplingPeriodSecondsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.samplingPeriodSecondsFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Reading XML that has a PressurePort attribute sets both this value and
    ''' PressurePortSpecified; writing it back needs the flag still True.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property PressurePort() As Byte
        Get
            Return Me.pressurePortField
        End Get
        Set(ByVal value As Byte)
            Me.pressurePortField = value
        End Set
    End Property

    <XmlIgnoreAttribute()> _
    Public Property PressurePortSpecified() As Boolean
        Get
            Return Me.pressurePortFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.pressurePortFieldSpecified = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property BreathToStack() As Byte
        Get
            Return Me.breathToStackField
        End Get
        Set(ByVal value As Byte)
            Me.breathToStackField = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this True while BreathToStack is still 0 writes BreathToStack="0" explicitly.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property BreathToStackSpecified() As Boolean
        Get
            Return Me.breathToStackFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.breathToStackFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The Specified flags are copied along with the values, so serializing the copy writes the
    ''' same attributes as serializing the original.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestParameterSettingPredefinedSettingPrefTypeID
        ' A new instance starts with every Specified flag False and every Byte 0, so each value
        ' and flag has to be copied below for the clone to serialize like the original.
        Dim prefTId As New ContinuousFlowTestParameterSettingPredefinedSettingPrefTypeID
        ' Every field is a Byte, Boolean or String, so field-by-field assignment gives a fully
        ' separate preset with no nested objects to clone.
        prefTId.BreathDetection = Me.BreathDetection
        prefTId.BreathToStack = Me.BreathToStack
        ' Strings are immutable, so sharing the DisplayName reference between original and copy
        ' cannot let one change the other.
        prefTId.DisplayName = Me.DisplayName
        prefTId.FlowPort = Me.FlowPort
        prefTId.ParamID = Me.ParamID
        prefTId.PressurePort = Me.PressurePort
        prefTId.SamplingPeriodMinute = Me.SamplingPeriodMinute
        prefTId.SamplingPeriodSeconds = Me.SamplingPeriodSeconds
        prefTId.TrendTimeHours = Me.TrendTimeHours
        prefTId.TrendTimeMinutes = Me.TrendTimeMinutes
        prefTId.TrendTimeSeconds = Me.TrendTimeSeconds
        ' The setters are plain stores with no effect on each other, so copying flags after values
        ' gives the same result as any other order; a field added to the class has to be added
        ' here as well or the copy drops it.
        prefTId.BreathToStackSpecified = Me.BreathToStackSpecified
        prefTId.FlowPortSpecified = Me.FlowPortSpecified
        prefTId.PressurePortSpecified = Me.PressurePortSpecified
        prefTId.SamplingPeriodMinuteSpecified = Me.SamplingPeriodMinuteSpecified
        prefTId.SamplingPeriodSecondsSpecified = Me.SamplingPeriodSecondsSpecified
        prefTId.TrendTimeHoursSpecified = Me.TrendTimeHoursSpecified
        prefTId.TrendTimeMinutesSpecified = Me.TrendTimeMinutesSpecified
        prefTId.TrendTimeSecondsSpecified = Me.TrendTimeSecondsSpecified
        Return prefTId
    End Function
End Class
