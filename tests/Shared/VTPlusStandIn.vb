Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports PlugInDTO
Imports Xunit

''' <summary>
''' The VT Plus stand-in (stubs/VTPlusDevice) on a pseudo-terminal of its own, with the lines it
''' traces, for the tests that talk to a device (linked into each such test project).
''' </summary>
Public Class VTPlusStandIn
    Implements IDisposable

    ''' <summary>The setup object the test guide hands on (001's ConfigPresenter holds these).</summary>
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

    Public ReadOnly Link As String = Path.Combine(Path.GetTempPath(), "ttyVTPlus-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Trace As New List(Of String)
    Private device As Process

    ''' <summary>Starts the device with its trace on; returns once the line is up.</summary>
    Public Sub Start(ParamArray options As String())
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VTPlusDevice.exe")
        device = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & Link & " --trace " & String.Join(" ", options)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        device.StandardOutput.ReadLine() ' printed once the line is up
        Dim output As StreamReader = device.StandardOutput
        Call New Thread(Sub()
                            Dim line As String = output.ReadLine()
                            While line IsNot Nothing
                                SyncLock Trace
                                    Trace.Add(line)
                                End SyncLock
                                line = output.ReadLine()
                            End While
                        End Sub) With {.IsBackground = True}.Start()
    End Sub

    ''' <summary>Runs a call that talks to the device; a call that hangs (a message box) fails the test.</summary>
    Public Shared Sub Within(ByVal seconds As Integer, ByVal action As Action)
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

    Public Sub Dispose() Implements IDisposable.Dispose
        If device IsNot Nothing AndAlso Not device.HasExited Then device.Kill()
        File.Delete(Link)
    End Sub
End Class
