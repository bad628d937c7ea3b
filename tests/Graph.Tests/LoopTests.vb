Imports Xunit

Public Class LoopTests

    ' The flow-volume loop of a live full breath test: each packet's flow and volume become one
    ' point, volume across and flow up.
    <Fact>
    Public Sub ALoopPlotsVolumeAgainstFlow()
        Using form As System.Windows.Forms.Form = OpenGraphView().FindForm()
            Dim view As GraphView = CType(form.Controls(0), GraphView)
            Dim waveform As New BEWaveformData
            waveform.Initialize("W0", FullBreathParameters())
            view.CreatePipeLine(waveform.FlowVolume, 0)
            Dim flows() As Double = {100, 250, -50}
            Dim volumes() As Double = {10, 20, 30}
            For i As Integer = 0 To 2
                waveform.FlowVolume.StoreResult(Packet(flows(i)), Packet(volumes(i)))
                waveform.Display()
            Next
            Dim flow As Common.IConverter = waveform.ParamDefList("FLOW").Converter
            Dim ys As New List(Of Double)
            With view.PlotObject
                For c As Integer = 5 To 8
                    If .Channel(c).Count > 0 Then
                        ys.Add(.Channel(c).GetYMin())
                        ys.Add(.Channel(c).GetYMax())
                    End If
                Next
            End With
            Assert.Equal(Math.Round(flow.ConvertFromInternalUnit(-50), 2), ys.Min(), 2)
            Assert.Equal(Math.Round(flow.ConvertFromInternalUnit(250), 2), ys.Max(), 2)
        End Using
    End Sub
End Class
