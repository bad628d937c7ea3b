<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the result presenter builds behind the licence check for a full breath test (1000): the
''' six waveform parameters, and packets as the device access hands them on.
''' </summary>
Friend Module GraphFixture

    Friend Function FullBreathParameters() As BEParameterList
        Dim list As New BEParameterList
        list.TestID = 1000
        list.AddParameter("20260::Flow", "FLOW", "l/min", 0)
        list.AddParameter("20262::AirwayPressure", "AIRPRESS", "cmH2O", 0)
        list.AddParameter("20263::High Pressure", "HIGHPRESS", "psi", 0)
        list.AddParameter("20264::Low Pressure", "LOWPRESS", "cmH2O", 0)
        list.AddParameter("20261::Volume", "VOL", "ml", 0)
        list.AddParameter("20265::Oxygen", "OXY", "%", 0)
        list.AddParameter("20300::PIP", "PIP", "cmH2O", 1)
        Return list
    End Function

    ''' <summary>
    ''' A graph as the full screen view shows it: on a form, loaded (InitGraph sets up its channels,
    ''' limits and annotations). Dispose the form when done.
    ''' </summary>
    Friend Function OpenGraphView() As GraphView
        Dim form As New System.Windows.Forms.Form
        Dim view As New GraphView
        form.Size = New System.Drawing.Size(1100, 420)
        view.Dock = System.Windows.Forms.DockStyle.Fill
        form.Controls.Add(view)
        form.Show()
        view.LoadUsercontrols()
        Return view
    End Function

    ''' <summary>
    ''' The live waveform of a test, kept under key: five samples (260, 280, 300, 290, 270) in each of
    ''' its six tables, with their readouts since the start of the test.
    ''' </summary>
    Friend Function LiveWaveform(ByVal key As String, ByVal parameters As BEParameterList) As BEWaveformData
        Dim live As New BEWaveformData
        live.Initialize(key, parameters)
        For Each table As BEGraphData In {live.FlowTable, live.AirwayPressure, live.VolumeTable, live.LowPressure, live.HighPressure, live.OxygenTable}
            For Each value As Double In {260, 280, 300, 290, 270}
                table.StoreResult(New Double() {value, 500, 0.3, 257.07, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0}, table.Count, table.Count)
            Next
        Next
        Return live
    End Function

    ''' <summary>
    ''' One packet: the sample, then max, min and average of the breath, the rest unused.
    ''' </summary>
    Friend Function Packet(ByVal value As Double) As Double()
        Dim values(13) As Double
        values(0) = value
        values(1) = value
        values(2) = value
        values(3) = value
        Return values
    End Function
End Module
