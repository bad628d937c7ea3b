Imports Xunit

Public Class TrendTests

    ' Three breaths' results go the way the result presenter stores them (calculation set, then a
    ' sample of the active trend); the trend graph draws their max, min and average.
    <Fact>
    Public Sub TrendPipelineGivesMaxMinAndAverageOfWhatItWasFed()
        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            Dim parameters As BEParameterList = FullBreathParameters()
            Dim trend As New BETrendData
            trend.Initialize("T0", parameters)
            trend.StoreTrendData("Trend", 1, 0)
            trend.StartTrend()
            Dim results As New BECalculationSet
            results.Initialize(parameters)
            Dim pip As BETrendParameter = trend("PIP")
            view.CreatePipeLine(pip, 0)
            Dim breaths(,) As Double = {{1, 5, 3}, {2, 8, 4}, {0, 6, 2}}
            For i As Integer = 0 To 2
                results.StoreResult("PIP", New Double() {breaths(i, 2), breaths(i, 1), breaths(i, 0), breaths(i, 2), 0, Double.MaxValue, Double.MaxValue}, breaths(i, 0), breaths(i, 1), breaths(i, 2))
                trend.CreateSample(results, i + 1)
            Next
            With view.PlotObject
                Assert.Equal(8.0, .Channel(1).GetYMax())
                Assert.Equal(0.0, .Channel(2).GetYMin())
                Assert.Equal(4.0, .Channel(3).GetYMax())
                Assert.Equal(2.0, .Channel(3).GetYMin())
            End With
            Assert.Equal(8.0F, pip.OverallMax)
            Assert.Equal(0.0F, pip.OverallMin)
        End Using
    End Sub

    ' Parameters with no trend parameter among them: the result presenter still resets its
    ' calculation set on a new breath rate and when the trend is inactive.
    <Fact>
    Public Sub CalculationSetWithoutTrendParametersResets()
        Dim parameters As New BEParameterList
        parameters.TestID = 1000
        parameters.AddParameter("20260::Flow", "FLOW", "l/min", 0)
        Dim results As New BECalculationSet
        results.Initialize(parameters)
        results.ResetCalculations()
        results.ResetValues()
        Assert.Equal(0, results.Count)
    End Sub

    ' A taken trend's parameter opened in a graph window as the result view opens it: the plot paints
    ' its samples and then rests (no paint while nothing changes).
    <Fact>
    Public Sub TrendWindowOfTheResultRestsOncePainted()
        Dim parameters As BEParameterList = FullBreathParameters()
        Dim trend As New BETrendData
        trend.Initialize("T0", parameters)
        trend.StoreTrendData("Trend", 1, 0)
        trend.StartTrend()
        Dim results As New BECalculationSet
        results.Initialize(parameters)
        For i As Integer = 0 To 2
            results.StoreResult("PIP", New Double() {3 + i, 5 + i, 1 + i, 3 + i, 0, Double.MaxValue, Double.MaxValue}, 1 + i, 5 + i, 3 + i)
            trend.CreateSample(results, i + 1)
        Next
        Dim view As GraphView = OpenGraphView()
        Dim form As System.Windows.Forms.Form = view.FindForm()
        view.CreatePipeLine(trend("PIP"), 0, False, False, True)
        ' Paints counted in the first second after showing and from then to 3 s; at 3 s the window is
        ' hidden (so that a plot painting without pause lets DoEvents return).
        Dim shown As DateTime = DateTime.Now
        Dim paints(1) As Integer
        AddHandler view.PlotObject.Paint,
            Sub()
                paints(If(DateTime.Now > shown.AddSeconds(1), 1, 0)) += 1
                If DateTime.Now > shown.AddSeconds(3) Then form.Hide()
            End Sub
        Using form
            While DateTime.Now < shown.AddSeconds(3)
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            End While
        End Using
        Assert.True(paints(0) > 0, "the window did not paint")
        Assert.InRange(paints(1), 0, 2)
    End Sub

    ' The parameter list, a trend, its calculation set, and the snapshots and recordings each hand
    ' out an enumerator of what they hold.
    <Fact>
    Public Sub EachCollectionEnumeratesWhatItHolds()
        Dim parameters As BEParameterList = FullBreathParameters()
        Dim trend As New BETrendData
        trend.Initialize("T0", parameters)
        Dim results As New BECalculationSet
        results.Initialize(parameters)
        Dim snapshots As New BESnapshotColl
        snapshots.Add(LiveWaveform("S0", parameters))
        Dim recordings As New BERecordOptionData
        recordings.Add(LiveWaveform("R0", parameters))
        Dim counts As New List(Of Integer)
        For Each holder As Object In {parameters, trend, results, snapshots, recordings}
            Dim items As System.Collections.IEnumerator = holder.NewEnum()
            counts.Add(0)
            While items.MoveNext()
                counts(counts.Count - 1) += 1
            End While
        Next
        Assert.Equal({7, 1, 1, 1, 1}, counts)
        Dim trendItems As System.Collections.IEnumerator = trend.NewEnum()
        trendItems.MoveNext()
        Assert.Same(trend("PIP"), trendItems.Current)
    End Sub
End Class
