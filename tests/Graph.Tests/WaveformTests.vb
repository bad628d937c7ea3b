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
End Class
