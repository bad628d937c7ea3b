''' <summary>
''' The plot's channels as the pipelines use them: 0 previous sweep, 1 max, 2 min, 3 the trace
''' (the trend's average), 4 and up the breath marks and level lines.
''' </summary>
Public Enum GraphChannel
    AverageLine = 0
    MaximumLine = 1
    MinimumLine = 2
    Waveform = 3
    DetectedBreath = 4
    DeletedBreath = 5
    UndeletedBreath = 6
    DetectedLevelLine = 7
    DeletedLevelLine = 8
    UndetectedLevelLine = 9
End Enum
