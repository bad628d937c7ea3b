' Stand-in for a data cursor of the ActiveX plot control (iPlotLibrary's data cursor object): it
' keeps what it is given; its two pointers are at percents of the axes, and ValueX/ValueY are the
' distance between them on the X and Y axis.
Public Class PlotDataCursor
    Implements iPlotDataCursorX

    Private ReadOnly xAxis As iPlotAxisX
    Private ReadOnly yAxis As iPlotAxisX

    Public Sub New(ByVal xAxis As iPlotAxisX, ByVal yAxis As iPlotAxisX)
        Me.xAxis = xAxis
        Me.yAxis = yAxis
    End Sub

    Public Property ChannelName As String = "" Implements iPlotDataCursorX.ChannelName
    Public Property Color As UInteger Implements iPlotDataCursorX.Color
    Public Property Style As TxiPlotDataCursorStyle Implements iPlotDataCursorX.Style
    Public Property HintPosition As Double Implements iPlotDataCursorX.HintPosition
    Public Property MenuItemVisibleDeltaX As Boolean = True Implements iPlotDataCursorX.MenuItemVisibleDeltaX
    Public Property MenuItemVisibleDeltaY As Boolean = True Implements iPlotDataCursorX.MenuItemVisibleDeltaY
    Public Property MenuItemVisibleInverseDeltaX As Boolean = True Implements iPlotDataCursorX.MenuItemVisibleInverseDeltaX
    Public Property MenuItemVisibleValueX As Boolean = True Implements iPlotDataCursorX.MenuItemVisibleValueX
    Public Property MenuItemVisibleValueXY As Boolean = True Implements iPlotDataCursorX.MenuItemVisibleValueXY
    Public Property MenuItemVisibleValueY As Boolean = True Implements iPlotDataCursorX.MenuItemVisibleValueY
    Public Property PopupEnabled As Boolean = True Implements iPlotDataCursorX.PopupEnabled
    Public Property Visible As Boolean Implements iPlotDataCursorX.Visible
    Public Property Pointer1Position As Double = 25 Implements iPlotDataCursorX.Pointer1Position
    Public Property Pointer2Position As Double = 75 Implements iPlotDataCursorX.Pointer2Position

    Public ReadOnly Property ValueX As Double Implements iPlotDataCursorX.ValueX
        Get
            Return xAxis.Span * (Pointer2Position - Pointer1Position) / 100
        End Get
    End Property

    Public ReadOnly Property ValueY As Double Implements iPlotDataCursorX.ValueY
        Get
            Return yAxis.Span * (Pointer2Position - Pointer1Position) / 100
        End Get
    End Property
End Class
