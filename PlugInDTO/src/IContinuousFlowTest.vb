''' <summary>
''' Contract grouping one test's test, parameter, graph, test-guide and gas settings with its help
''' text and an Isdragged flag; GetListItem returns a list-item array and Clone returns another
''' IContinuousFlowTest.
''' </summary>
Public Interface IContinuousFlowTest
    Property TestSettings() As ContinuousFlowTestTestSettings
    Property ParameterSetting() As ContinuousFlowTestParameterSetting
    Property GraphSettings() As ContinuousFlowTestGraphSettings
    Property TestGuideSetting() As ContinuousFlowTestTestGuideSetting
    Property GasSetting() As ContinuousFlowTestGasSetting
    Property HelpText() As String

    Property Isdragged() As Boolean
    Function GetListItem() As ContinuousFlowTestListItem()
    Function Clone() As IContinuousFlowTest

End Interface
