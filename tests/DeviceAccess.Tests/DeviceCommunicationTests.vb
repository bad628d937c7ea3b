Imports System.Diagnostics
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Threading
Imports Common
Imports DeviceAccess
Imports PlugInDTO
Imports Xunit

''' <summary>
''' 005's jobs against the VT Plus stand-in (stubs/VTPlusDevice). Each test starts its own device on
''' its own pseudo-terminal, starts a full-breath test through DeviceCommunication and plays the test
''' guide's part: it reads the port and hands the bytes to ParameterValues, as 021's timers do.
''' </summary>
Public Class DeviceCommunicationTests
    Implements IDisposable

    ''' <summary>The setup object the test guide hands to StartRemote (001's ConfigPresenter holds these).</summary>
    Public Class Setup
        Public Property TestElement As New Element
        Public Property FullBreathObject As IFullBreathParameterTest
        Public Property LeakTestObject As ILeakTest
        Public Property ContinuousFlowTestObject As IContinuousFlowTest
        Public Property PreferenceObject As IPreference
    End Class

    Public Class Element
        Public Property TestID As Long = 1000
    End Class

    Private ReadOnly link As String = Path.Combine(Path.GetTempPath(), "ttyVTPlus-" & Guid.NewGuid().ToString("N"))
    Private device As Process
    Private ReadOnly trace As New List(Of String)
    Private ReadOnly communication As New DeviceCommunication()
    Private config As DeviceConfiguration
    Private ReadOnly results As New List(Of TestGuideResults) From {New TestGuideResults With {.KeyName = "BP"}}

    ''' <summary>The master file as the plug-in reads it after the licence check (a copy, as the plug-in writes to it).</summary>
    Shared Sub New()
        Dim master As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".xml")
        Using embedded = GetType(XmlParser).Assembly.GetManifestResourceStream("Common.GasFlowAnalyzerMaster.xml"), copy = File.Create(master)
            embedded.CopyTo(copy)
        End Using
        XmlParser.XmlFile = master
        DeviceCommunication.IBEDeviceSettings = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", New DeviceSettings), DeviceSettings)
        DeviceConfiguration.GraphValuesData = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/GraphValues", New GraphValues), GraphValues)
    End Sub

    Private Sub StartDevice(ParamArray options As String())
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VTPlusDevice.exe")
        Dim start As New ProcessStartInfo("mono", """" & exe & """ " & link & " --trace " & String.Join(" ", options))
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        device = Process.Start(start)
        device.StandardOutput.ReadLine() ' printed once the line is up
        Dim output As IO.StreamReader = device.StandardOutput
        Dim reader As New Thread(Sub()
                                     Dim line As String = output.ReadLine()
                                     While line IsNot Nothing
                                         SyncLock trace
                                             trace.Add(line)
                                         End SyncLock
                                         line = output.ReadLine()
                                     End While
                                 End Sub) With {.IsBackground = True}
        reader.Start()
    End Sub

    ''' <summary>Runs a call that talks to the device; a call that hangs (a message box) fails the test.</summary>
    Private Shared Sub Within(seconds As Integer, action As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         action()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub) With {.IsBackground = True}
        worker.Start()
        Assert.True(worker.Join(seconds * 1000), "no answer within " & seconds & " s")
        If failure IsNot Nothing Then Throw New Exception("the call failed", failure)
    End Sub

    ''' <summary>Starts a full-breath test with the master file's settings; returns once streaming.</summary>
    Private Sub StartTest()
        Dim setup As New Setup With {
            .FullBreathObject = CType(XmlParser.ReadFromXml(PlugInConstants.FullBreathNodeName, New FullBreathParameterTest), FullBreathParameterTest),
            .PreferenceObject = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference", New Preference), Preference)}
        AddHandler communication.GetDeviceData, Sub(deviceConfig) config = deviceConfig
        Within(60, Sub() communication.StartRemote(setup, results, link))
        Assert.True(communication.SelectComCheck)
        Assert.NotNull(config)
    End Sub

    ''' <summary>Reads the port into ParameterValues until <paramref name="count"/> graph updates came: counter, flow, volume, airway pressure.</summary>
    Private Function ReadGraphs(count As Integer) As List(Of Double())
        Dim graphs As New List(Of Double())
        AddHandler communication.UpdateGraph, Sub(graph, breath, zero, calibrate) graphs.Add({Math.Round(graph.Counter * 50), graph.Flow(0), graph.Volume(0), graph.AirwayPressure(0)})
        Dim received As New List(Of Byte)
        Within(20, Sub()
                       While graphs.Count < count
                           Dim bytes(config.commPortObj.BytesToRead - 1) As Byte
                           config.commPortObj.Read(bytes, 0, bytes.Length)
                           received.AddRange(bytes)
                           config.ParameterValues(received)
                           Thread.Sleep(50)
                       End While
                   End Sub)
        Thread.Sleep(200)
        Return graphs
    End Function

    ''' <summary>The signal packets the device sent, by counter: flow, volume, airway pressure, garbled.</summary>
    Private Function SentPackets() As Dictionary(Of Double, String())
        SyncLock trace
            Return trace.Where(Function(line) line.StartsWith("s ")).Select(Function(line) line.Split(" "c)).
                ToDictionary(Function(fields) Double.Parse(fields(1), CultureInfo.InvariantCulture), Function(fields) fields.Skip(2).ToArray())
        End SyncLock
    End Function

    <Fact>
    Public Sub StartRemoteStreamsTheFlowPressureAndVolumeTheDeviceSent()
        StartDevice()
        StartTest()
        Dim graphs As List(Of Double()) = ReadGraphs(100) ' two seconds: expiration and inspiration
        Dim sent As Dictionary(Of Double, String()) = SentPackets()
        For Each graph As Double() In graphs
            Assert.True(sent.ContainsKey(graph(0)), "no packet with counter " & graph(0))
            Dim values As Double() = sent(graph(0)).Take(3).Select(Function(text) Double.Parse(text, CultureInfo.InvariantCulture)).ToArray()
            Assert.Equal(values, graph.Skip(1).ToArray())
        Next
        Assert.Contains(graphs, Function(graph) graph(1) > 0)
        Assert.Contains(graphs, Function(graph) graph(1) < 0)
        Assert.Equal(760.0, Double.Parse(results(0).Current, CultureInfo.InvariantCulture)) ' the signal packet's BP, 760 mmHg
    End Sub

    <Fact>
    Public Sub EndRemoteStopsTheStreamAndClosesThePort()
        StartDevice()
        StartTest()
        ReadGraphs(5)
        Within(30, Sub() communication.EndRemote())
        Assert.False(config.commPortObj.IsOpen)
        SyncLock trace
            Assert.Contains("< M 3A-4D-06-58-E5-0D > 06", trace)
        End SyncLock
        Dim before As Integer = SentPackets().Count
        Thread.Sleep(1000)
        Assert.Equal(before, SentPackets().Count)
    End Sub

    <Fact>
    Public Sub APacketWithAWrongChecksumIsDropped()
        StartDevice("--garble", "3")
        StartTest()
        Dim counters As Double() = ReadGraphs(30).Select(Function(graph) graph(0)).ToArray()
        Dim sent As Dictionary(Of Double, String()) = SentPackets()
        Dim inRange = sent.Keys.Where(Function(counter) counter >= counters.Min() AndAlso counter <= counters.Max()).ToList()
        Assert.Contains(inRange, Function(counter) sent(counter).Contains("garbled"))
        Assert.Equal(inRange.Where(Function(counter) Not sent(counter).Contains("garbled")), counters)
    End Sub

    <Fact>
    Public Sub StatusTemperaturesAreReadInKelvinAndOnlyTheDifferingOneIsSet()
        ' The device holds 20 °C ambient and 37 °C inspiratory and expiratory gas; the master file
        ' sets 22, 37 and 37 °C.
        StartDevice()
        StartTest()
        Assert.Equal({20 + 273, 37 + 273, 37 + 273}, {config.iAmbientTemp, config.iInspGasTemp, config.iExpGasTemp})
        SyncLock trace
            Dim temperatures As String() = trace.Where(Function(line) line.StartsWith("< T ")).ToArray()
            Assert.Equal({"< T 3A-54-08-41-01-27-FF-0D > 06"}, temperatures) ' 'A', 22 + 273 = 0x127
        End SyncLock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            communication.StopTest()
        Finally
            If device IsNot Nothing AndAlso Not device.HasExited Then device.Kill()
            File.Delete(link)
        End Try
    End Sub
End Class
