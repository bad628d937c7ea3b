''' <summary>
''' The buttons of the scale views, in image order. GraphView reads the X view's buttons as zoom and
''' scroll right/left and the Y view's as zoom and scroll up/down.
''' </summary>
Public Enum EGraphScaleAction As Integer
    ''' <summary>
    ''' Increases scale (scaleX)
    ''' </summary>
    IncreaseScale = 0
    ''' <summary>
    ''' Shifts graph viewing axis up (scaleY)
    ''' </summary>
    ShiftViewPointUp = 1
    ''' <summary>
    ''' Toggles auto scale.
    ''' </summary>
    ToggleAutoScale = 2
    ''' <summary>
    ''' Shifts graph viewing axis down (scaleY)
    ''' </summary>
    ShiftViewPointDown = 3
    ''' <summary>
    ''' Decreases horizontal scale (scaleX)
    ''' </summary>
    DecreaseScale = 4
    ZoomIn = IncreaseScale
    ZoomOut = DecreaseScale
    ScaleRight = ShiftViewPointUp
    ScaleLeft = ShiftViewPointDown
    ScaleUp = ShiftViewPointUp
    ScaleDown = ShiftViewPointDown
End Enum
