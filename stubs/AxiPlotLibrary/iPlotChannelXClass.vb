' Stand-in for a channel of the ActiveX plot control (iPlotLibrary's channel object): it keeps its
' points (a null point breaks the line), its name, colour, line style and visibility; AxiPlotX
' paints it.
Namespace Global.iPlotLibrary

    Public Class iPlotChannelXClass
        Implements iPlotChannelX

        ' The points, in the order they came (AxiPlotX reads them to paint).
        Friend ReadOnly xValues As New List(Of Double)
        Friend ReadOnly yValues As New List(Of Double)
        Friend ReadOnly nulls As New List(Of Boolean)
        ' How many times the points were added to or cleared (AxiPlotX repaints when it moves).
        Friend changes As Integer

        Public Property Name As String = "" Implements iPlotChannelX.Name
        Public Property Color As UInteger = &HFFFFFFUI Implements iPlotChannelX.Color
        Public Property TraceLineStyle As TxiPlotLineStyle Implements iPlotChannelX.TraceLineStyle
        Public Property Visible As Boolean = True Implements iPlotChannelX.Visible
        Public Property VisibleInLegend As Boolean = True Implements iPlotChannelX.VisibleInLegend
        Public Property Enabled As Boolean = True Implements iPlotChannelX.Enabled
        Public Property PopupEnabled As Boolean = True Implements iPlotChannelX.PopupEnabled

        Public ReadOnly Property Count As Integer Implements iPlotChannelX.Count
            Get
                Return xValues.Count
            End Get
        End Property

        Public Function AddXY(ByVal X As Double, ByVal Y As Double) As Integer Implements iPlotChannelX.AddXY
            xValues.Add(X)
            yValues.Add(Y)
            nulls.Add(False)
            changes += 1
            Return xValues.Count - 1
        End Function

        Public Sub AddXNull(ByVal X As Double) Implements iPlotChannelX.AddXNull
            AddXY(X, 0)
            nulls(nulls.Count - 1) = True
        End Sub

        Public Sub AddXYArrays(ByVal XData As Object, ByVal YData As Object) Implements iPlotChannelX.AddXYArrays
            Dim xs As Array = CType(XData, Array)
            Dim ys As Array = CType(YData, Array)
            For i As Integer = 0 To xs.Length - 1
                AddXY(CDbl(xs.GetValue(i)), CDbl(ys.GetValue(i)))
            Next
        End Sub

        Public Sub Clear() Implements iPlotChannelX.Clear
            xValues.Clear()
            yValues.Clear()
            nulls.Clear()
            changes += 1
        End Sub

        Public Function DataNull(ByVal Index As Integer) As Boolean Implements iPlotChannelX.DataNull
            Return nulls(Index)
        End Function

        Public Function GetYMin() As Double Implements iPlotChannelX.GetYMin
            Dim values As List(Of Double) = NonNullY()
            Return If(values.Count = 0, 0, values.Min())
        End Function

        Public Function GetYMax() As Double Implements iPlotChannelX.GetYMax
            Dim values As List(Of Double) = NonNullY()
            Return If(values.Count = 0, 0, values.Max())
        End Function

        Public ReadOnly Property RunningYMin As Double Implements iPlotChannelX.RunningYMin
            Get
                Return GetYMin()
            End Get
        End Property

        Public ReadOnly Property RunningYMax As Double Implements iPlotChannelX.RunningYMax
            Get
                Return GetYMax()
            End Get
        End Property

        Private Function NonNullY() As List(Of Double)
            Return yValues.Where(Function(y, i) Not nulls(i)).ToList()
        End Function
    End Class

End Namespace
