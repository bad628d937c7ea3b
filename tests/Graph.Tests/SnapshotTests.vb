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
End Class
