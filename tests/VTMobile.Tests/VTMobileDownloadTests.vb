Imports System.Diagnostics
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports System.Xml
Imports Microsoft.Win32
Imports VTMDataDownloadPresenter
Imports VTMobileDataDownLoad
Imports Xunit

''' <summary>
''' The download program's jobs through its presenter and model, against the VT Mobile stand-in
''' (stubs/VTMobileDevice, recordings in slots 1, 11 and 16). Each test starts its own device on its
''' own pseudo-terminal, named in its own copy of VTPlusMaster.xml (the shipped file stays untouched).
''' </summary>
Public Class VTMobileDownloadTests
    Implements IDisposable

    Private ReadOnly Link As String = Path.Combine(Path.GetTempPath(), "ttyVTM-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>Starts the device on a pseudo-terminal and stores its port in a copy of VTPlusMaster.xml, in a
    ''' folder the registry names as a user's setting would (read up to its last backslash; MONO_IOMAP maps it).</summary>
    Private Function StartDevice(ParamArray options As String()) As Process
        Dim master As New XmlDocument()
        master.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VTPlusMaster.xml"))
        CType(master.SelectSingleNode("//PortSettings"), XmlElement).SetAttribute("DefaultPort", Link)
        CType(master.SelectSingleNode("//SerialPortSettings"), XmlElement).SetAttribute("BaudRate", "115200")
        master.Save(Path.Combine(Folder, "VTPlusMaster.xml"))
        Registry.LocalMachine.CreateSubKey("Software\Fluke\ansur\VTPlus").SetValue("Configuration", Folder & "\VTPlusMaster.xml")
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VTMobileDevice.exe") & """ " & Link & " " & String.Join(" ", options))
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        Dim device As Process = Process.Start(start)
        device.StandardOutput.ReadLine() ' printed once the line is up
        Return device
    End Function

    ''' <summary>The view the presenter talks to; the .mtr document is made by the program's form.</summary>
    Private Class RecordingView
        Implements IVTMDataDisplayView
        Public ReadOnly Form As New VTMobileDataDisplay()
        Public Listed As String()
        Public Property FileName As String Implements IVTMDataDisplayView.FileName
        Public Property SelectedProtName As String Implements IVTMDataDisplayView.SelectedProtName

        Public Sub LoadGrid(parsedListData() As String) Implements IVTMDataDisplayView.LoadGrid
            Listed = parsedListData.TakeWhile(Function(entry) entry IsNot Nothing).ToArray()
        End Sub

        Public Sub CreateMtrFile(vtmDataParser As Object) Implements IVTMDataDisplayView.CreateMtrFile
            Form.CreateMtrFile(vtmDataParser)
        End Sub

        Public Sub Close(deviceCheck As Boolean) Implements IVTMDataDisplayView.Close
        End Sub

        Public Sub SelectPort() Implements IVTMDataDisplayView.SelectPort
        End Sub
    End Class

    Private Shared Function Names(view As RecordingView) As String()
        Return view.Listed.Select(Function(entry) entry.Split(" "c)(0) & " " & entry.Split(" "c)(1)).ToArray()
    End Function

    <Fact>
    Public Sub ListShowsTheDevicesRecordings()
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Dim device As Process = StartDevice()
        Try
            Dim view As New RecordingView()
            Dim presenter As New VTMDataDisplayPresenter(view)
            Assert.True(presenter.IsVTMobile)
            Assert.Equal({"[01] VENT-A-ROOM3 03/Nov/2026 09:15 AM", "[0B] ICU-BED11 20/Nov/2026 02:30 PM",
                          "[10] NEONATE-TEST 01/Dec/2026 11:59 PM"}, view.Listed)
        Finally
            device.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub DownloadMakesAnMtrFromTheRecording()
        ' Recording 16 with its second sample's flow and volume negative (two's complement, hundredths).
        Dim record As Byte() = File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "recordings", "16.rec"))
        BitConverter.GetBytes(CShort(-400)).CopyTo(record, 1010)
        BitConverter.GetBytes(-300).CopyTo(record, 1012)
        File.WriteAllBytes(Path.Combine(Folder, "16.rec"), record)
        Dim device As Process = StartDevice(Folder)
        Try
            Dim view As New RecordingView()
            Dim presenter As New VTMDataDisplayPresenter(view)
            presenter.DownloadFile("16")
            Assert.True(presenter.IsParsed)
            Assert.Equal("NEONATE-TEST", view.FileName)
            Dim mtr As XmlDocument = CType(GetType(VTMobileDataDisplay).GetField("mtrFIle", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(view.Form), XmlDocument)
            Dim file As String = Path.Combine(Folder, "VTMobile.Tests.mtr")
            mtr.Save(file)
            Dim saved As New XmlDocument()
            saved.Load(file)
            Dim taken As XmlElement = CType(saved.SelectSingleNode("//Info/Date"), XmlElement)
            Assert.Equal({"2026", "12", "1", "23", "59", "59"}, {"Year", "Month", "Day", "Hour", "Minute", "Seconds"}.Select(Function(name) taken.GetAttribute(name)).ToArray())
            Dim rate As Double = Double.Parse(saved.SelectSingleNode("//Measurement[Description='Breath Rate']/Value").InnerText, CultureInfo.CurrentCulture)
            Assert.Equal(15.21, rate, 4)
            ' The record's 50 samples in each signal; the first flow sample is 3000 hundredths.
            Dim flow As String() = saved.SelectSingleNode("//Signal/Samples").InnerText.Split(","c)
            Dim volume As String() = saved.SelectSingleNode("//Signal[Stats/Description='Volume']/Samples").InnerText.Split(","c)
            Assert.Equal({50, 50}, {flow.Length, volume.Length})
            Assert.Equal({"30", "-4", "-3"}, {flow(0), flow(1), volume(1)})
        Finally
            device.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ARefusedFirstDownloadIsReportedAsNotParsed()
        Dim device As Process = StartDevice()
        Try
            VTMobileDataDownloadModel.DeviceHelper.IsParsed = False ' as the program starts
            Dim presenter As New VTMDataDisplayPresenter(New RecordingView())
            presenter.DownloadFile("2") ' an empty slot: the device answers NACK
            Assert.False(presenter.IsParsed)
        Finally
            device.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileFromTheDevice()
        Dim device As Process = StartDevice()
        Try
            Dim presenter As New VTMDataDisplayPresenter(New RecordingView())
            presenter.DeleteFromMemory("Delete", 11)
            Assert.Equal("ACK", presenter.ParsedDeleteMessage)
            Dim view As New RecordingView()
            Dim again As New VTMDataDisplayPresenter(view)
            Assert.Equal({"[01] VENT-A-ROOM3", "[10] NEONATE-TEST"}, Names(view))
        Finally
            device.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub FrameWithAWrongChecksumIsDropped()
        Dim device As Process = StartDevice("--garble-slot", "11")
        Try
            Dim view As New RecordingView()
            Dim presenter As New VTMDataDisplayPresenter(view)
            Assert.Equal({"[01] VENT-A-ROOM3", "[10] NEONATE-TEST"}, Names(view))
        Finally
            device.Kill()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(Link)
        Directory.Delete(Folder, True)
    End Sub
End Class
