''' <summary>
''' The three test ids, as the custom setup presenter names them.
''' </summary>
Public Enum EnumPlugInTestId
    FullBreathTest = PlugInConstants.FullBreadthParameterTestId
    LeakTest = PlugInConstants.LeakTestId
    ContinuousFlowTest = PlugInConstants.ContinuosFlowTestId
End Enum
