''' <summary>
''' The three test ids, as the custom setup presenter names them (the leak test delivers gas).
''' </summary>
Public Enum EnumTest
    FullBreath = PlugInConstants.FullBreadthParameterTestId
    GasDelivery = PlugInConstants.LeakTestId
    ContinuousFlow = PlugInConstants.ContinuosFlowTestId
End Enum
