''' <summary>
''' The three test ids, as the custom setup presenter names them.
''' </summary>
Public Enum TestCaseEnum
    FULL_BREATH_CONTINUOSFLOW = PlugInConstants.FullBreadthParameterTestId
    LEAKTEST = PlugInConstants.LeakTestId
    CONTINOUS_FLOW = PlugInConstants.ContinuosFlowTestId
End Enum
