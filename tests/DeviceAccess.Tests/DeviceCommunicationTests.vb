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

    Private ReadOnly device As New VTPlusStandIn
    Private ReadOnly communication As New DeviceCommunication()
    Private config As DeviceConfiguration
    ''' <summary>The master file's settings, which a test may change before StartTest.</summary>
    Private ReadOnly setup As New VTPlusStandIn.Setup With {
        .FullBreathObject = CType(XmlParser.ReadFromXml(PlugInConstants.FullBreathNodeName, New FullBreathParameterTest), FullBreathParameterTest),
        .PreferenceObject = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference", New Preference), Preference)}
    Private ReadOnly results As New List(Of TestGuideResults) From {New TestGuideResults With {.KeyName = "BP"}, New TestGuideResults With {.KeyName = "TVe"}}

    ''' <summary>The master file as the plug-in reads it after the licence check (a copy, as the plug-in writes to it).</summary>
    Shared Sub New()
        Dim master As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".xml")
        Using embedded = GetType(XmlParser).Assembly.GetManifestResourceStream("Common.GasFlowAnalyzerMaster.xml"), copy = File.Create(master)
            embedded.CopyTo(copy)
        End Using
        Dim settings As New Xml.XmlDocument()
        settings.Load(master)
        CType(settings.SelectSingleNode("//SerialPortSettings"), Xml.XmlElement).SetAttribute("BaudRate", "115200") ' a common rate above 65535
        settings.Save(master)
        XmlParser.XmlFile = master
        DeviceCommunication.IBEDeviceSettings = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", New DeviceSettings), DeviceSettings)
        DeviceConfiguration.GraphValuesData = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/GraphValues", New GraphValues), GraphValues)
    End Sub

    ''' <summary>Starts a full-breath test with <see cref="setup"/>; returns once streaming.</summary>
    Private Sub StartTest()
        AddHandler communication.GetDeviceData, Sub(deviceConfig) config = deviceConfig
        VTPlusStandIn.Within(60, Sub() communication.StartRemote(setup, results, device.Link))
        Assert.True(communication.SelectComCheck)
        Assert.NotNull(config)
    End Sub

    ''' <summary>Reads the port into ParameterValues until <paramref name="count"/> graph updates came: counter, flow, volume, airway pressure.</summary>
    Private Function ReadGraphs(count As Integer) As List(Of Double())
        Dim graphs As New List(Of Double())
        AddHandler communication.UpdateGraph, Sub(graph, breath, zero, calibrate) graphs.Add({Math.Round(graph.Counter * 50), graph.Flow(0), graph.Volume(0), graph.AirwayPressure(0)})
        Dim received As New List(Of Byte)
        VTPlusStandIn.Within(20, Sub()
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
        SyncLock device.Trace
            Return device.Trace.Where(Function(line) line.StartsWith("s ")).Select(Function(line) line.Split(" "c)).
                ToDictionary(Function(fields) Double.Parse(fields(1), CultureInfo.InvariantCulture), Function(fields) fields.Skip(2).ToArray())
        End SyncLock
    End Function

    <Fact>
    Public Sub StartRemoteStreamsTheFlowPressureAndVolumeTheDeviceSent()
        device.Start()
        StartTest()
        DeviceConfiguration.totalParametersselected = results ' the parameters the guide shows, as 001 hands them on
        Dim graphs As List(Of Double()) = ReadGraphs(120) ' over two seconds: expiration, the breath's parameter packet, inspiration
        Dim sent As Dictionary(Of Double, String()) = SentPackets()
        For Each graph As Double() In graphs
            Assert.True(sent.ContainsKey(graph(0)), "no packet with counter " & graph(0))
            Dim values As Double() = sent(graph(0)).Take(3).Select(Function(text) Double.Parse(text, CultureInfo.InvariantCulture)).ToArray()
            Assert.Equal(values, graph.Skip(1).ToArray())
        Next
        Assert.Contains(graphs, Function(graph) graph(1) > 0)
        Assert.Contains(graphs, Function(graph) graph(1) < 0)
        Assert.Equal(760.0, Double.Parse(results(0).Current, CultureInfo.InvariantCulture)) ' the signal packet's BP, 760 mmHg
        Assert.Equal(500.0, Double.Parse(results(1).Current, CultureInfo.InvariantCulture)) ' the parameter packet's TVe, 500 mL
    End Sub

    <Fact>
    Public Sub EndRemoteStopsTheStreamAndClosesThePort()
        device.Start()
        StartTest()
        ReadGraphs(5)
        VTPlusStandIn.Within(30, Sub() communication.EndRemote())
        Assert.False(config.commPortObj.IsOpen)
        SyncLock device.Trace
            Assert.Contains("< M 3A-4D-06-58-E5-0D > 06", device.Trace)
        End SyncLock
        Dim before As Integer = SentPackets().Count
        Thread.Sleep(1000)
        Assert.Equal(before, SentPackets().Count)
    End Sub

    <Fact>
    Public Sub APacketWithAWrongChecksumIsDropped()
        device.Start("--garble", "3")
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
        device.Start()
        StartTest()
        Assert.Equal({20 + 273, 37 + 273, 37 + 273}, {config.iAmbientTemp, config.iInspGasTemp, config.iExpGasTemp})
        SyncLock device.Trace
            Dim temperatures As String() = device.Trace.Where(Function(line) line.StartsWith("< T ")).ToArray()
            Assert.Equal({"< T 3A-54-08-41-01-27-FF-0D > 06"}, temperatures) ' 'A', 22 + 273 = 0x127
        End SyncLock
    End Sub

    <Fact>
    Public Sub MolecularWeightAndViscosityGoOutAsHexBytes()
        ' The master file sets 28.96 and 18.20, which go out divided by 100, in hundredths: 29
        ' (0x1D) and 18 (0x12).
        device.Start()
        StartTest()
        SyncLock device.Trace
            Assert.Equal({"< W 3A-57-08-49-00-1D-FF-0D > 06", "< W 3A-57-08-45-00-1D-FB-0D > 06"}, device.Trace.Where(Function(line) line.StartsWith("< W ")).ToArray())
            Assert.Equal({"< V 3A-56-08-49-00-12-F3-0D > 06", "< V 3A-56-08-45-00-12-EF-0D > 06"}, device.Trace.Where(Function(line) line.StartsWith("< V ")).ToArray())
        End SyncLock
    End Sub

    <Fact>
    Public Sub AViscosityWithOneDecimalGoesOutInHundredths()
        ' 1810 divided by 100 is 18.1, which goes out as 1810 hundredths (0x712).
        Dim gas = CType(setup.PreferenceObject, Preference).AdvanceGasSettings
        gas.InspiratoryGasSettings.InspiratoryViscosity.SetValue = "1810"
        gas.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue = "1810"
        device.Start()
        StartTest()
        SyncLock device.Trace
            Assert.Equal({"< V 3A-56-08-49-07-12-FA-0D > 06", "< V 3A-56-08-45-07-12-F6-0D > 06"}, device.Trace.Where(Function(line) line.StartsWith("< V ")).ToArray())
        End SyncLock
    End Sub

    <Fact>
    Public Sub TheStackedVolumeIsTheSumOfTheLastBreathsToStack()
        ' Two breaths stacked on TVE, with TVE and PIP shown: after 100, 200, 300 and 400 mL the sums
        ' are 300, 500 and 700, each breath stacked once however many parameters are shown.
        setup.FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Value = 2
        setup.FullBreathObject.GraphSettings.StackedSetting.StackVolumeApply.StackVolumeApply(0).KeyName = "TVE"
        device.Start()
        StartTest()
        DeviceConfiguration.totalParametersselected = New List(Of TestGuideResults) From {New TestGuideResults With {.KeyName = "TVe"}, New TestGuideResults With {.KeyName = "PIP"}}
        DeviceConfiguration.noofBreaths = 0 : DeviceConfiguration.incrementStackedIndex = 0 : DeviceConfiguration.stackedValueCalculated = 0
        DeviceConfiguration.countBreathDetected = 2 ' as the signal packets count them
        Dim sums As New List(Of Double)
        For Each tve As Integer In {1000, 2000, 3000, 4000} ' in 1/10 mL, at bytes 9-10 of a parameter packet
            Dim packet(40) As Byte
            packet(0) = &H3A : packet(1) = Asc("j"c) : packet(2) = 41 : packet(9) = CByte(tve >> 8) : packet(10) = CByte(tve And &HFF) : packet(40) = &HD
            packet(39) = CByte(packet.Take(39).Sum(Function(b) CInt(b)) And &HFF)
            config.ParameterValues(packet.ToList())
            sums.Add(config.StackedVolumeValue)
        Next
        Assert.Equal({0.0, 300.0, 500.0, 700.0}, sums)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            communication.StopTest()
        Finally
            device.Dispose()
        End Try
    End Sub
End Class
