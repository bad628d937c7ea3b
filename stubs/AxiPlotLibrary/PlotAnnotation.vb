' Stand-in for an annotation of the ActiveX plot control (iPlotLibrary's annotation object): it
' keeps what it is given.
Public Class PlotAnnotation
    Implements iPlotAnnotationX

    Public Property Reference As TxiPlotReferenceType Implements iPlotAnnotationX.Reference
    Public Property ChannelName As String = "" Implements iPlotAnnotationX.ChannelName
    Public Property Style As TxiPlotAnnotationStyle Implements iPlotAnnotationX.Style
    Public Property PenColor As UInteger Implements iPlotAnnotationX.PenColor
    Public Property PenStyle As TxPenStyle Implements iPlotAnnotationX.PenStyle
    Public Property PenWidth As Integer = 1 Implements iPlotAnnotationX.PenWidth
    Public Property FontColor As UInteger Implements iPlotAnnotationX.FontColor
    Public Property X As Double Implements iPlotAnnotationX.X
    Public Property Y As Double Implements iPlotAnnotationX.Y
    Public Property Visible As Boolean = True Implements iPlotAnnotationX.Visible
End Class
