' Groups four trend-graph options, each held in its own object, with a DisplayName attribute.
' XmlSerializer writes the four option objects as child elements named after their properties.
' Clone makes a new holder but reuses the same four child objects. The original and the copy
' therefore share the children, and a change made through one shows in the other. For example,
' setting NoOfBreath.Value to 5 on the copy also sets it on the original.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestGraphSettingsTrendGraphSetting
    Private trendGraphField As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendGraph

    Private trendPeriodField As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriod

    Private samplingPeriodField As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriod

    Private noOfBreathField As ContinuousFlowTestGraphSettingsTrendGraphSettingNoOfBreath

    Private displayNameField As String

    ''' <summary>
    ''' This property and the next three object properties have no XmlAttributeAttribute, so each
    ''' one serializes as a child element rather than as an attribute.
    ''' </summary>
    Public Property TrendGraph() As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendGraph
        Get
            Return Me.trendGraphField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendGraph)
            Me.trendGraphField = value
        End Set
    End Property

    Public Property TrendPeriod() As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriod
        Get
            Return Me.trendPeriodField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingTrendPeriod)
            Me.trendPeriodField = value
        End Set
    End Property

    Public Property SamplingPeriod() As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriod
        Get
            Return Me.samplingPeriodField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingSamplingPeriod)
            Me.samplingPeriodField = value
        End Set
    End Property

    Public Property NoOfBreath() As ContinuousFlowTestGraphSettingsTrendGraphSettingNoOfBreath
        Get
            Return Me.noOfBreathField
        End Get
        Set(ByVal value As ContinuousFlowTestGraphSettingsTrendGraphSettingNoOfBreath)
            Me.noOfBreathField = value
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
    ''' <summary>
    ''' Shallow copy: only the holder is new. No child's Clone is called, so children that are
    ''' Nothing do not throw here and stay Nothing in the copy.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestGraphSettingsTrendGraphSetting
        Dim CloneObj As New ContinuousFlowTestGraphSettingsTrendGraphSetting
        CloneObj.DisplayName = DisplayName
        CloneObj.NoOfBreath = NoOfBreath
        CloneObj.SamplingPeriod = SamplingPeriod
        CloneObj.TrendGraph = TrendGraph
        CloneObj.TrendPeriod = TrendPeriod
        Return CloneObj
    End Function
End Class
