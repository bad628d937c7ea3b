Imports System.Linq
Imports Xunit

Public Class SnapshotTests

    ' A snapshot is copied out of the live waveform as the result presenter does it; the live data
    ' goes on growing, and the snapshot graph shows just what was copied.
    <Fact>
    Public Sub ASnapshotKeepsTheChannelsItCopied()
        Dim parameters As BEParameterList = FullBreathParameters()
        Dim live As New BEWaveformData
        live.Initialize("W0", parameters)
        For t As Integer = 0 To 9
            live.FlowTable.StoreResult(Packet(t), t, t)
            live.VolumeTable.StoreResult(Packet(100 + t), t, t)
        Next
        live.EndTime = 9
        Dim snapshot As New BEWaveformData
        snapshot.Initialize("S0", parameters, live)
        For i As Integer = 0 To live.FlowTable.Count - 1
            snapshot.FlowTable.StoreSnapshotResult(live.FlowTable.dataValues(i), live.FlowTable.dataTimeValues(i), live.FlowTable.dataXValues(i))
            snapshot.VolumeTable.StoreSnapshotResult(live.VolumeTable.dataValues(i), live.VolumeTable.dataTimeValues(i), live.VolumeTable.dataXValues(i))
        Next
        snapshot.EndTime = 9
        snapshot.InitSnapshot(snapshot.EndTime, snapshot.StartTime, False)
        live.VolumeTable.StoreResult(Packet(500), 10, 10)

        Assert.Equal(GraphType.SnapshotGraph, snapshot.VolumeTable.GraphType)
        Assert.Equal(10, snapshot.VolumeTable.Count)
        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            view.CreatePipeLine(snapshot.VolumeTable, 0)
            With view.PlotObject.Channel(3)
                Assert.Equal(10, .Count)
                Assert.Equal(100.0, .GetYMin())
                Assert.Equal(109.0, .GetYMax())
            End With
        End Using
    End Sub

    ' The live waveform taken as a snapshot within the first minute, or recorded from its start, as the
    ' result presenter takes them: its packets' readouts run since the start of the test, yet its graph
    ' window and its printed legend (current, min, max, average), before saving and after loading, are
    ' its own samples'.
    <Theory>
    <InlineData("S0")> <InlineData("R0")>
    Public Sub ASnapshotOrRecordingShowsAndPrintsTheReadoutsOfItsOwnSamples(ByVal key As String)
        Dim parameters As BEParameterList = FullBreathParameters()
        Dim live As BEWaveformData = LiveWaveform(key, parameters)
        live.EndTime = 4
        Dim made, loaded As Object
        If key = "S0" Then
            live.InitSnapshot(live.EndTime, 0, False)
            made = New BESnapshotColl : loaded = New BESnapshotColl
        Else
            live.InitRecordOption(live.EndTime, 0)
            made = New BERecordOptionData : loaded = New BERecordOptionData
        End If
        made.Add(live)
        loaded.Load(made.Save(New ansurCore.MetronXmlFile), parameters)

        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            view.CreatePipeLine(live.FlowTable, 0)
            Assert.Equal({"270", "300", "260", "280"}, {"Current", "Max", "Min", "Avg"}.Select(Function(name) view.Controls.Find("lbl" & name & "Value", True)(0).Text))
            ' Its Y axis fits its samples, 260 to 300, with the auto scale's margins (not the plot's 0 to 100).
            Assert.Equal({255.2, 48.0}, {Math.Round(view.PlotObject.YAxis(0).Min, 1), Math.Round(view.PlotObject.YAxis(0).Span, 1)})
        End Using
        For Each printed As Object In {made, loaded}
            Dim report As New ExampleHost.HostReport
            printed.PrintReport(report)
            Assert.Contains("270" & vbCrLf & "260" & vbCrLf & "300" & vbCrLf & "280", report.Texts)
        Next
    End Sub

    ' A snapshot or recording whose first sample lies before its start (second 0 of a window from
    ' second 1) or on it (second 2 of a window from second 2), as the result presenter opens it:
    ' its trace begins at the start of its window.
    <Theory>
    <InlineData("S0", 0, 1)> <InlineData("S0", 2, 2)> <InlineData("R0", 0, 1)> <InlineData("R0", 2, 2)>
    Public Sub ASnapshotOrRecordingTraceBeginsAtItsStart(ByVal key As String, ByVal first As Integer, ByVal start As Integer)
        Dim live As New BEWaveformData
        live.Initialize(key, FullBreathParameters())
        For t As Integer = first To 6
            live.FlowTable.StoreResult(Packet(260 + t), t, t)
        Next
        live.EndTime = 6
        If key = "S0" Then live.InitSnapshot(live.EndTime, start, False) Else live.InitRecordOption(live.EndTime, start)
        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            view.CreatePipeLine(live.FlowTable, 0)
            ' The plot stand-in keeps each channel's x values in its xValues field.
            Dim channel As Object = view.PlotObject.Channel(3)
            Dim xs As List(Of Double) = channel.GetType().GetField("xValues", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(channel)
            Assert.Equal(CDbl(start), xs(0))
        End Using
    End Sub

    ' A graph's title refreshed (as on a change of language) before it shows anything, and once it
    ' shows a snapshot: the snapshot's title keeps its [ Snapshot ] mark.
    <Fact>
    Public Sub ARefreshedTitleKeepsTheSnapshotMark()
        Dim live As BEWaveformData = LiveWaveform("S0", FullBreathParameters())
        live.EndTime = 4
        live.InitSnapshot(live.EndTime, 0, False)
        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            view.RefreshTitle()
            view.CreatePipeLine(live.FlowTable, 0)
            view.RefreshTitle()
            Assert.EndsWith("[ Snapshot ]", view.Controls.Find("lblGraphTitle", True)(0).Text)
        End Using
    End Sub

    ' A snapshot or finished recording whose packet counter wraps after 4 and rises again (1 to 4, then
    ' 1 to 5), as the result presenter opens it: after the wrap the trace goes on one step a sample.
    <Theory>
    <InlineData("S0")> <InlineData("R0")>
    Public Sub ASnapshotOrRecordingWhoseCounterWrapsGoesOnAtItsStep(ByVal key As String)
        Dim live As New BEWaveformData
        live.Initialize(key, FullBreathParameters())
        Dim counters() As Integer = {1, 2, 3, 4, 1, 2, 3, 4, 5}
        For t As Integer = 0 To counters.Length - 1
            live.FlowTable.StoreResult(Packet(260 + t), counters(t), t)
        Next
        live.EndTime = counters.Length - 1
        If key = "S0" Then live.InitSnapshot(live.EndTime, 0, False) Else live.InitRecordOption(live.EndTime, 0)
        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            view.CreatePipeLine(live.FlowTable, 0)
            Dim channel As Object = view.PlotObject.Channel(3)
            Dim xs As List(Of Double) = channel.GetType().GetField("xValues", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(channel)
            Assert.Equal(New Double() {0, 1, 2, 3, 3, 4, 5, 6, 7}, xs.ToArray())
        End Using
    End Sub
End Class
