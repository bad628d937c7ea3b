Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports Common
Imports DeviceAccess
Imports PlugInDTO
Imports PlugInPresenter
Imports Xunit

' A test started and stopped from the test guide, as TestGuideScreen drives its presenter, against
' the VT Plus stand-in (stubs/VTPlusDevice) on its own pseudo-terminal.
Public Class TestGuideTests
    Inherits PastTheLicence
    Implements IDisposable

    ' The setup the test guide hands on (001's ConfigPresenter holds these).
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
    Private ReadOnly device As Process
    Private ReadOnly trace As New List(Of String)
    Private ReadOnly guide As New TestGuidePresenter

    Public Sub New()
        ' What 001 hands the device part before a test starts: the device settings and graph values.
        DeviceCommunication.IBEDeviceSettings = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", New DeviceSettings), DeviceSettings)
        DeviceConfiguration.GraphValuesData = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/GraphValues", New GraphValues), GraphValues)
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VTPlusDevice.exe") & """ " & link & " --trace") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        device = Process.Start(start)
        device.StandardOutput.ReadLine() ' printed once the line is up
        Dim output As StreamReader = device.StandardOutput
        Call New Thread(Sub()
                            Dim line As String = output.ReadLine()
                            While line IsNot Nothing
                                SyncLock trace
                                    trace.Add(line)
                                End SyncLock
                                line = output.ReadLine()
                            End While
                        End Sub) With {.IsBackground = True}.Start()
    End Sub

    ' A call that hangs (a message box) fails the test.
    Private Shared Sub Within(ByVal seconds As Integer, ByVal action As Action)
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

    <Fact>
    Public Sub StartTestStreamsToTheGuideAndStopTestEndsTheStream()
        Dim screen As New FakeView(Of ITestGuideView)
        guide.Initialize(screen.View)
        Dim setup As New Setup With {.FullBreathObject = service.LoadCustomControl(1000), .PreferenceObject = service.LoadPreference()}

        Within(60, Sub() guide.StartTest(setup, New List(Of TestGuideResults), link))
        Assert.True(guide.selectcom)
        Assert.False(guide.Emsg)
        Assert.Equal("VTPlus", guide.DeviceConnected)
        Dim deviceData As DeviceConfiguration = CType(Assert.Single(screen.CallsOf("GetDeviceData"))(0), DeviceConfiguration)
        Assert.True(deviceData.commPortObj.IsOpen)
        SyncLock trace
            Assert.Contains("< M 3A-4D-06-33-C0-0D > 06", trace)
        End SyncLock

        Within(30, Sub() guide.StopTest())
        Assert.False(deviceData.commPortObj.IsOpen)
        SyncLock trace
            Assert.Contains("< M 3A-4D-06-58-E5-0D > 06", trace)
        End SyncLock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not device.HasExited Then device.Kill()
        File.Delete(link)
    End Sub

End Class
