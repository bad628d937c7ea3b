''' <summary>
''' The plot's annotations as GraphView.InitGraph adds them: 0 the average line, 1 and 2 the max
''' and min texts.
''' </summary>
Public Enum GraphAnnotation
    Average = 0
    Maximum = 1
    Minimum = 2
End Enum
