''' <summary>
''' The three test ids, named by what the record option stores for each: every channel (full
''' breath), one pressure port (leak test), flow and oxygen (continuous flow).
''' </summary>
Public Enum EnumTestCase
    TC_NOISE = PlugInConstants.FullBreadthParameterTestId
    TC_COMPLIANCE = PlugInConstants.LeakTestId
    TC_AIRWAY_RESISTANCE = PlugInConstants.ContinuosFlowTestId
End Enum
