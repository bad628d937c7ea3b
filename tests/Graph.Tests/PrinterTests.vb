Imports System.Drawing
Imports System.Drawing.Imaging
Imports Xunit

Public Class PrinterTests

    ' A trend of a few breaths printed on the example host's report: the trend's page shows its
    ' parameter, and everything drawn stays between the page's left, right and bottom margins.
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

        Dim report As New ExampleHost.HostReport
        trends.PrintReport(report)

        Assert.Contains(report.Texts, Function(text) text.Contains("PIP"))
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
End Class
