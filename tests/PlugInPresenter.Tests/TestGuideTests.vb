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

    Private ReadOnly device As New VTPlusStandIn
    Private ReadOnly guide As New TestGuidePresenter

    Public Sub New()
        ' What 001 hands the device part before a test starts: the device settings and graph values.
        DeviceCommunication.IBEDeviceSettings = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", New DeviceSettings), DeviceSettings)
        DeviceConfiguration.GraphValuesData = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/GraphValues", New GraphValues), GraphValues)
        device.Start()
    End Sub

    <Fact>
    Public Sub StartTestStreamsToTheGuideAndStopTestEndsTheStream()
        Dim screen As New FakeView(Of ITestGuideView)
        guide.Initialize(screen.View)
        Dim setup As New VTPlusStandIn.Setup With {.FullBreathObject = service.LoadCustomControl(1000), .PreferenceObject = service.LoadPreference()}

        VTPlusStandIn.Within(60, Sub() guide.StartTest(setup, New List(Of TestGuideResults), device.Link))
        Assert.True(guide.selectcom)
        Assert.False(guide.Emsg)
        Assert.Equal("VTPlus", guide.DeviceConnected)
        Dim deviceData As DeviceConfiguration = CType(Assert.Single(screen.CallsOf("GetDeviceData"))(0), DeviceConfiguration)
        Assert.True(deviceData.commPortObj.IsOpen)
        SyncLock device.Trace
            Assert.Contains("< M 3A-4D-06-33-C0-0D > 06", device.Trace)
        End SyncLock

        VTPlusStandIn.Within(30, Sub() guide.StopTest())
        Assert.False(deviceData.commPortObj.IsOpen)
        SyncLock device.Trace
            Assert.Contains("< M 3A-4D-06-58-E5-0D > 06", device.Trace)
        End SyncLock
    End Sub

    ' A language other than English.
    Private Class German
        Implements AnsurLng.CLanguageSet
        Public Sub Initialize(ByVal language As String) Implements AnsurLng.CLanguageSet.Initialize
        End Sub
        Public Function Translate(ByVal section As String, ByVal text As String) As String Implements AnsurLng.CLanguageSet.Translate
            Return If(text = "Manual", "Manuell", text)
        End Function
    End Class

    ' The guide compares the preferred zeroing mode with its English names, in any language.
    <Fact>
    Public Sub ZeroingModeComesUntranslated()
        CType(GetType(TestGuidePresenter).GetField("commonClassObject", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(guide), PlugInConstants).LanguageSet = New German
        Dim element = New With {.Configuration = New VTPlusStandIn.Setup With {.PreferenceObject = service.LoadPreference()}}
        Assert.Equal("Manual", guide.LoadControls(element))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        device.Dispose()
    End Sub

End Class
