' Stand-in for a limit of the ActiveX plot control (iPlotLibrary's limit object): it keeps what it
' is given.
Public Class PlotLimit
    Implements iPlotLimitX

    Public Property Color As UInteger Implements iPlotLimitX.Color
    Public Property LineStyle As TxPenStyle Implements iPlotLimitX.LineStyle
    Public Property LineWidth As Integer = 1 Implements iPlotLimitX.LineWidth
    Public Property FillStyle As TxBrushStyle Implements iPlotLimitX.FillStyle
    Public Property Style As TxiPlotLimitStyle Implements iPlotLimitX.Style
    Public Property Enabled As Boolean = True Implements iPlotLimitX.Enabled
    Public Property PopupEnabled As Boolean = True Implements iPlotLimitX.PopupEnabled
    Public Property UserCanMove As Boolean = True Implements iPlotLimitX.UserCanMove
    Public Property Visible As Boolean = True Implements iPlotLimitX.Visible
    Public Property Line1Position As Double Implements iPlotLimitX.Line1Position
    Public Property Line2Position As Double Implements iPlotLimitX.Line2Position

    ''' <summary>Drops the limit's band elements: this stand-in keeps none (nothing here adds one).</summary>
    Public Sub ClearAllElements() Implements iPlotLimitX.ClearAllElements
    End Sub
End Class
