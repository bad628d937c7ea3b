''' <summary>
''' The plot's limits as GraphView.InitGraph adds them: 0 the alarm limits, 1 the detect level.
''' </summary>
Public Enum GraphLimit
    HundredPercentLimit = 0
    VerticalLimit = 1
End Enum
