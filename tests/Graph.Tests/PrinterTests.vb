Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Linq
Imports Xunit

Public Class PrinterTests

    ' A trend of a few breaths printed on the example host's report: the trend's page shows its
    ' parameter, and everything drawn stays between the page's left, right and bottom margins. Its
    ' limit (high 20, low 5) gives the high and low series, and its legend's High and Low rows.
    <Fact>
    Public Sub TheTrendPrinterDrawsOnTheReportWithinThePage()
        Dim parameters As BEParameterList = FullBreathParameters()
        Dim trends As New BETrendCollection
        trends.Initialize(parameters)
        Dim trend As BETrendData = trends.AddNew("T0", parameters)
        trend.StoreTrendData("Trend 1", 1, 0)
        trend.StartTrend()
        Dim results As New BECalculationSet
        results.Initialize(parameters)
        For i As Integer = 1 To 20
            results.StoreResult("PIP", New Double() {10 + i Mod 5, 15, 8, 11, 0, Double.MaxValue, Double.MaxValue}, 8, 15, 10 + i Mod 5)
            trend.CreateSample(results, i)
        Next
        trend("PIP").PrintOnReport = True
        Dim limit As AnsurTypeLib.ILimit = New ansurCore.CLimit
        limit.Argument(AnsurTypeLib.ELimitValueType.LVT_Max) = 20
        limit.Argument(AnsurTypeLib.ELimitValueType.LVT_Min) = 5
        trend("PIP").LimitObject = limit
        trend("PIP").Settings.ShowLimits = True
        Assert.Equal({20.0F, 20.0F}, trend("PIP").GetHighValue().Take(2))
        Assert.Equal({5.0F, 5.0F}, trend("PIP").GetLowValue().Take(2))

        Dim report As New ExampleHost.HostReport
        trends.PrintReport(report)

        Assert.Contains(report.Texts, Function(text) text.Contains("PIP"))
        Assert.Contains(report.Texts, Function(text) text.EndsWith("High" & vbCrLf & "Low"))
        Assert.Contains(report.Texts, Function(text) text.EndsWith(vbCrLf & "20" & vbCrLf & "5"))
        Assert.True(report.LineCount > 20)
        Dim page As Bitmap = report.Pages(0)
        Dim inside As Rectangle = Rectangle.FromLTRB(report.PageLeft \ 15, 0, report.PageRight \ 15 + 1, report.PageBottom \ 15 + 1)
        Dim data As BitmapData = page.LockBits(New Rectangle(0, 0, page.Width, page.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Dim pixels(data.Stride * page.Height \ 4 - 1) As Integer
        Runtime.InteropServices.Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
        page.UnlockBits(data)
        For y As Integer = 0 To page.Height - 1
            For x As Integer = 0 To page.Width - 1
                If pixels(y * data.Stride \ 4 + x) <> Color.White.ToArgb() Then
                    Assert.True(inside.Contains(x, y), "drawn at " & x & "," & y)
                End If
            Next
        Next
    End Sub

    ' A snapshot taken from second 1 to second 4 prints its start and, as its Length, where it ends.
    <Fact>
    Public Sub ASnapshotPrintsItsStartAndLength()
        Dim parameters As BEParameterList = FullBreathParameters()
        Dim live As BEWaveformData = LiveWaveform("S0", parameters)
        live.EndTime = 4
        live.InitSnapshot(live.EndTime, 1, False)
        Dim snapshots As New BESnapshotColl
        snapshots.Add(live)
        Dim report As New ExampleHost.HostReport
        snapshots.PrintReport(report)
        Assert.Contains(report.Texts, Function(text) text.Contains("00:00:01    Length: 00:00:04"))
    End Sub

    ' Snapshots of 23 s (not a whole number of 11 s steps) and of 10 s (two steps of 5 s), from the
    ' start of the test or later: the time axis is labelled at each whole step from the start.
    <Theory>
    <InlineData(0, 23, "00:00:00", "00:00:11", "00:00:22")> <InlineData(0, 10, "00:00:00", "00:00:05", "00:00:10")>
    <InlineData(5, 28, "00:00:05", "00:00:16", "00:00:27")> <InlineData(5, 15, "00:00:05", "00:00:10", "00:00:15")>
    Public Sub ASnapshotsTimeAxisIsLabelledAtEachStep(ByVal first As Integer, ByVal last As Integer, ByVal ParamArray labels() As String)
        Dim live As New BEWaveformData
        live.Initialize("S0", FullBreathParameters())
        For Each table As BEGraphData In {live.FlowTable, live.AirwayPressure, live.VolumeTable, live.LowPressure, live.HighPressure, live.OxygenTable}
            For t As Integer = first To last
                table.StoreResult(Packet(260 + t), t, t)
            Next
        Next
        live.EndTime = last
        live.InitSnapshot(live.EndTime, first, False)
        Dim snapshots As New BESnapshotColl
        snapshots.Add(live)
        Dim report As New ExampleHost.HostReport
        snapshots.PrintReport(report)
        Assert.Equal(labels, report.Texts.Where(Function(text) text.StartsWith("00:00:")).Take(3))
    End Sub
End Class
