''' <summary>
''' The three test ids, as the custom setup presenter names them.
''' </summary>
Public Enum EnumTestID
    FB1000 = PlugInConstants.FullBreadthParameterTestId
    Leak2000 = PlugInConstants.LeakTestId
    CF3000 = PlugInConstants.ContinuosFlowTestId
End Enum
