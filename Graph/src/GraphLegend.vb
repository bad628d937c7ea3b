''' <summary>
''' GraphView's legends: 0 detect level, 1 max (red), 2 min (blue), 3 limits, 4 average.
''' </summary>
Public Enum GraphLegend
    DetectedLevel = 0
    MaximumAnnotation = 1
    MinimumAnnotation = 2
    Limit = 3
    AverageAnnotation = 4
End Enum
