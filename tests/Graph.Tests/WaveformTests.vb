Imports Xunit

Public Class WaveformTests

    ' A live volume trace fed for 40 s on the auto-scale sweep of 30 s: at the wrap the first sweep
    ' moves to the previous-sweep channel and the live channel starts again from the left.
    <Fact>
    Public Sub WaveformPipelineWrapsItsSweepAtTheSpan()
        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            Dim waveform As New BEWaveformData
            waveform.Initialize("W0", FullBreathParameters())
            view.CreatePipeLine(waveform.VolumeTable, 0, True)
            For t As Double = 0 To 40 Step 0.5
                waveform.VolumeTable.StoreResult(Packet(t), t, CInt(t))
                waveform.Display(True, False, False, t)
            Next
            With view.PlotObject
                Assert.Equal(60, .Channel(0).Count)
                Assert.Equal(29.5, .Channel(0).GetYMax())
                Assert.Equal(30.0, .Channel(3).RunningYMin)
                Assert.Equal(40.0, .Channel(3).GetYMax())
            End With
        End Using
    End Sub

    ' A live flow trace (-5 to 15 l/min) and a recording still running (260 to 300 l/min), both under Y
    ' auto scale: the axis spans at least the flow's scale bounds, -166.67 to 166.67, and holds the samples.
    <Theory>
    <InlineData("W0", -5, 5, -166.67, 333.34)> <InlineData("R0", 260, 10, 113.33, 333.34)>
    Public Sub AnAutoScaledFlowTraceSpansAtLeastItsScaleBounds(ByVal key As String, ByVal first As Double, ByVal stepValue As Double, ByVal min As Double, ByVal span As Double)
        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            Dim waveform As New BEWaveformData
            waveform.Initialize(key, FullBreathParameters())
            If key = "W0" Then view.CreatePipeLine(waveform.FlowTable, 0, True)
            For t As Integer = 0 To 4
                waveform.FlowTable.StoreResult(Packet(first + t * stepValue), t, t)
                If key = "W0" Then waveform.Display(True, False, False, t)
            Next
            If key = "R0" Then
                waveform.IsRecordStopped = False
                waveform.InitRecordOption(4, 0)
                view.CreatePipeLine(waveform.FlowTable, 0)
                waveform.FlowTable.CloseTimer()
            End If
            Assert.Equal({min, span}, {Math.Round(view.PlotObject.YAxis(0).Min, 2), Math.Round(view.PlotObject.YAxis(0).Span, 2)})
        End Using
    End Sub
End Class
