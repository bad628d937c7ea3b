Imports System.Collections.ObjectModel
Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports AnsurPresenter
Imports AnsurTypeLib
Imports Common
Imports PlugInDTO
Imports PlugInView
Imports Xunit

' Each test type performed as the host performs a test element, behind the licence check, against
' the VT Plus stand-in (stubs/VTPlusDevice) on its own pseudo-terminal: the test guide opens, Start
' starts the device's stream, the duration counts down, the test stops, and Next hands it on.
Public Class PerformTestTests
    Inherits PastTheLicence
    Implements IDisposable

    Private Const DeviceSettingsNode As String = "/DeviceCommunication/Devices/Device/DeviceSettings"
    Private ReadOnly link As String = Path.Combine(Path.GetTempPath(), "ttyVTPlus-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly device As Process
    ' What the run showed: the message boxes answered OK, the exceptions its events raised.
    Private ReadOnly boxes As New List(Of String)
    Private ReadOnly failures As New List(Of Exception)

    Public Sub New()
        ' The test template the host's key names, shipped beside PlugInBO.dll (SetupPresenter reads it).
        Registry.LocalMachine.CreateSubKey("Software\Fluke\ansur\VTPlus").SetValue("Configuration", AppDomain.CurrentDomain.BaseDirectory & "VTPlus.mpc")
        ' The master file's port names this test's device; BasePlugIn loads the device settings and graph values.
        Dim settings As DeviceSettings = CType(XmlParser.ReadFromXml(DeviceSettingsNode, New DeviceSettings), DeviceSettings)
        settings.SerialPortSettings.PortSettings.DefaultPort = link
        Call New XmlParser().WriteToXml(DeviceSettingsNode, settings)
        TestElementPresenter.DeviceSettingsData = settings
        TestElementPresenter.IsDeviceSettingsFinished = True
        TestElementPresenter.GraphValuesData = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/GraphValues", New GraphValues), GraphValues)
        TestElementPresenter.IsGraphValuesFinished = True
        device = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VTPlusDevice.exe") & """ " & link) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        device.StandardOutput.ReadLine() ' printed once the line is up
    End Sub

    ' What BasePlugInPresenter.Initialize builds after the check, and CreateTest's clone of one test
    ' with the master file's defaults, set to run for the given seconds.
    Private Function NewTest(ByVal id As Integer, ByVal seconds As Integer) As ITestElement
        Dim setup As New SetupPresenter()
        setup.Initialize()
        service.LoadXml(setup.FileName)
        Dim elements As New Collection(Of ITestElement)
        For index As Integer = 0 To service.GetTestCount - 1
            elements.Add(New TestElementPresenter())
        Next
        Dim test As ITestElement = service.ReadConfigFile(elements).FindElement(id).Clone()
        Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
        configuration.LoadDefaultSetting(service.LoadPreference(), service.LoadCustomControl(id))
        CType(test.Limits, LimitPresenter).LoadDefaultSetting(configuration)
        ' The test's expected results under one standard, as the host loads them with the test.
        Dim expected As New ansurCore.MetronXmlFile
        expected.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExpectedResult.xml"))
        test.Limits.Load(expected.documentElement, Nothing)
        ' The procedure's text for the test, shown by the guide (an HTML text goes to its browser).
        test.Info.Description = "<html><body>Connect the analyzer and press Start.</body></html>"
        Dim testObject As Object = If(id = 1000, configuration.FullBreathObject, If(id = 2000, CObj(configuration.LeakTestObject), configuration.ContinuousFlowTestObject))
        testObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = 0
        testObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = seconds
        Return test
    End Function

    Private Shared Function Find(ByVal parent As Control, ByVal name As String) As Control
        Return parent.Controls.Find(name, True).FirstOrDefault()
    End Function

    Private Shared Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ' Performs the test as a user does, within a bounded time: Start once the guide is shown, every
    ' message box answered OK, Next once the test has stopped.
    ' Returns the seconds from Start until the guide handed the test on.
    Private Function Perform(ByVal test As ITestElement, ByVal seconds As Integer) As Double
        Dim screen As TestGuideScreen = Nothing
        Dim started As Boolean
        Dim startedAt As DateTime
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Dim driver As New System.Windows.Forms.Timer With {.Interval = 100}
        Dim onException As ThreadExceptionEventHandler = Sub(sender, e) failures.Add(e.Exception)
        AddHandler Application.ThreadException, onException
        AddHandler driver.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    boxes.Add(If(text Is Nothing, box.Text, CStr(text.GetValue(box))))
                    box.DialogResult = DialogResult.OK
                    box.Close()
                    Return
                Next
                screen = Application.OpenForms.OfType(Of TestGuideScreen)().FirstOrDefault()
                If screen Is Nothing OrElse Not screen.Visible Then Return
                If DateTime.Now > deadline Then
                    screen.Hide()
                ElseIf Not started AndAlso Find(screen, "TBarBtnStart").Enabled Then
                    started = True
                    startedAt = DateTime.Now
                    Click(Find(screen, "TBarBtnStart"))
                ElseIf started AndAlso Not Find(screen, "TBarBtnStop").Enabled AndAlso Find(screen, "TBarBTnNext").Enabled Then
                    Click(Find(screen, "TBarBTnNext"))
                End If
            End Sub
        driver.Start()
        Try
            test.Perform(New ansurCore.CTestSetup())
        Finally
            driver.Stop()
            RemoveHandler Application.ThreadException, onException
            ' The guide's timers end with it, before the next test.
            If screen IsNot Nothing Then screen.Dispose()
        End Try
        Assert.True(failures.Count = 0, String.Join(vbLf, failures) & vbLf & "message boxes: " & String.Join(" | ", boxes))
        Assert.True(DateTime.Now <= deadline, "the test did not end within " & seconds & " s; message boxes: " & String.Join(" | ", boxes))
        ' A test performed before in this process must not leave the guide starting by itself.
        Assert.True(started, "the test started without Start")
        Return (DateTime.Now - startedAt).TotalSeconds
    End Function

    ' The samples of a waveform of the test's result, as its table stores them.
    Private Shared Function Samples(ByVal test As ITestElement, ByVal table As Func(Of Graph.BEWaveformData, Graph.BEGraphData)) As Single()
        Return table(CType(test.Result, ResultPresenter).WaveFormData).GetAsVariantArray(False)
    End Function

    <Fact>
    Public Sub FullBreathTestFillsItsResultFromTheStream()
        Dim test As ITestElement = NewTest(1000, 5)
        ' Loaded without expected results, as a test made fresh: it has no standards.
        test.Limits.Load(New ansurCore.MetronXmlFile().createElement("ExpectedResult"), Nothing)
        Assert.True(Perform(test, 90) >= 5, "the test stopped before its duration")
        ' The stand-in breathes 12 times a minute with a PEEP of 5 and a peak of 20 cmH2O, about 50 samples a second.
        Dim airway As Single() = Samples(test, Function(w) w.AirwayPressure)
        Assert.InRange(airway.Length, 150, 400)
        Assert.InRange(airway.Min(), 4.0F, 6.0F)
        Assert.InRange(airway.Max(), 15.0F, 30.0F)
        ' Each breath's parameter packet: 500 mL in and out, PIP up to about 21, PEEP 5 cmH2O.
        Dim calculations As Graph.BECalculationSet = CType(test.Result, ResultPresenter).Calculations
        Assert.Equal({500.0, 500.0}, {CDbl(calculations.Item("TVi").value), CDbl(calculations.Item("TVe").value)})
        Assert.InRange(CDbl(calculations.Item("PIP").value), 15.0, 22.0)
        Assert.Equal(5.0, CDbl(calculations.Item("PEEP").value))
        ' Stopped, the result takes the status its limits give (it has no standards to fail).
        Assert.Equal(EResultStatus.RESULT_STATUS_PASS, test.Result.Status)
        ' The master file's trend setting on: Start started the trend by itself.
        Assert.Equal(1, CType(test.Result, ResultPresenter).Trends.Count)
        ' Printed through the host's report, the setting column reads None (the master file's parameters set none).
        Dim report As New ExampleHost.HostReport()
        CType(test.Result, ResultPresenter).PrintReport(report, New ansurCore.CTestSetup())
        Assert.Contains("TVE", report.Texts)
        Assert.Contains("None", report.Texts)
    End Sub

    <Fact>
    Public Sub LeakTestFillsItsResultFromTheStream()
        Dim test As ITestElement = NewTest(2000, 5)
        ' The leak measured on the airway port, as the preference dialog sets it.
        CType(test.Configuration, ConfigPresenter).PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = EnumProximal.PROXIMAL_AIRWAYPRESSURE
        CType(test.Configuration, ConfigPresenter).LeakTestObject.TestSettings.DeviceSetting.Compliance.Value = 2
        Assert.True(Perform(test, 90) >= 5, "the test stopped before its duration")
        Dim airway As Single() = Samples(test, Function(w) w.AirwayPressure)
        Assert.InRange(airway.Length, 150, 400)
        Assert.InRange(airway.Min(), 4.0F, 6.0F)
        Assert.InRange(airway.Max(), 15.0F, 30.0F)
        ' The pressures in cmH2O, current, min, max and average alike.
        Dim calculations As Graph.BECalculationSet = CType(test.Result, ResultPresenter).Calculations
        For Each key As String In {"LC", "AP", "MP"}
            Dim pressure As Graph.BEMeasurement = calculations.Item(key)
            Assert.InRange(CDbl(pressure.MinValue), 4.0, 6.0)
            Assert.InRange(CDbl(pressure.MaxValue), 15.0, 30.0)
            Assert.InRange(CDbl(pressure.CurrentValue), CDbl(pressure.MinValue), CDbl(pressure.MaxValue))
            Assert.InRange(CDbl(pressure.AvgValue), CDbl(pressure.MinValue), CDbl(pressure.MaxValue))
        Next
        ' The drop from the first pressure to the last: times the compliance (2 mL/cmH2O) the volume
        ' lost, over the 5 s the leak rate.
        Dim lost As Double = (airway(0) - CDbl(calculations.Item("AP").CurrentValue)) * 2
        Assert.InRange(CDbl(calculations.Item("VL").CurrentValue), lost - 1, lost + 1)
        Assert.InRange(CDbl(calculations.Item("LR").CurrentValue), CDbl(calculations.Item("VL").CurrentValue) / 10 - 0.011, CDbl(calculations.Item("VL").CurrentValue) / 10 + 0.011)
        ' Printed through the host's report (the leak table leaves the setting column out), each in
        ' its unit: LC in the pressure unit, the leak rate in it per second, the volume lost in mL.
        Dim report As New ExampleHost.HostReport()
        CType(test.Result, ResultPresenter).PrintReport(report, New ansurCore.CTestSetup())
        Assert.Contains("Volume Lost", report.Texts)
        Assert.Equal({"cmH2O", "cmH2O/s", "ml"}, {"LC", "LR", "VL"}.Select(Function(key) calculations.Item(key).Unit))
        Assert.Contains("cmH2O/s", report.Texts)
    End Sub

    <Fact>
    Public Sub LeakTestOnTheHighPressurePortMeasuresTheDrop()
        ' The master file's port, the high pressure one, where the stand-in's closed circuit leaks.
        Dim test As ITestElement = NewTest(2000, 5)
        CType(test.Configuration, ConfigPresenter).LeakTestObject.TestSettings.DeviceSetting.Compliance.Value = 2
        Assert.True(Perform(test, 90) >= 5, "the test stopped before its duration")
        Dim high As Single() = Samples(test, Function(w) w.HighPressure)
        Dim drop As Double = high(0) - high(high.Length - 1)
        Assert.True(drop > 0, "no pressure drop: " & high(0) & " to " & high(high.Length - 1))
        ' Its graph titled by the port's name and the translated " Pressure".
        Assert.Equal("High Pressure", CType(test.Result, ResultPresenter).WaveFormData.HighPressure.Title)
        ' The volume lost, the drop times the compliance (2 mL/cmH2O); the leak rate, the drop over the 5 s.
        Dim calculations As Graph.BECalculationSet = CType(test.Result, ResultPresenter).Calculations
        Assert.InRange(CDbl(calculations.Item("VL").CurrentValue), 2 * drop - 0.25, 2 * drop + 0.25)
        Assert.InRange(CDbl(calculations.Item("LR").CurrentValue), drop / 5 - 0.05, drop / 5 + 0.05)
        ' From the first packet on, no leak rate above the whole drop (none is the pressure itself).
        Assert.InRange(CDbl(calculations.Item("LR").MaxValue), 0, drop)
    End Sub

    <Fact>
    Public Sub ContinuousFlowTestFillsItsResultFromTheStream()
        Dim test As ITestElement = NewTest(3000, 5)
        Assert.True(Perform(test, 90) >= 5, "the test stopped before its duration")
        ' The stand-in's flow: a half sine each way, up to about 50 L/min.
        Dim flow As Single() = Samples(test, Function(w) w.FlowTable)
        Assert.InRange(flow.Length, 150, 400)
        Assert.True(flow.Max() > 10.0F)
    End Sub

    <Fact>
    Public Sub APlainProcedureTextOpensAfterAShortOne()
        ' Next keeps the text on screen for the guide's next load: here one under six characters.
        For Each text As String In {"Note", "Connect the analyzer and press Start."}
            Dim test As ITestElement = NewTest(3000, 1)
            test.Info.Description = text
            Perform(test, 60)
        Next
    End Sub

    <Fact>
    Public Sub SelectPortListsTheDevicesPortAndHandsItOn()
        ' Where the start fails, the guide asks for a port: the device's link is listed and chosen.
        DeviceAccess.DeviceCommunication.IBEDeviceSettings = TestElementPresenter.DeviceSettingsData
        Using dialog As New SelectPort
            dialog.Show()
            Dim row As DataGridViewRow = Assert.Single(CType(Find(dialog, "DgvComportList"), DataGridView).Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(1).Value) = link)
            row.Cells(0).Value = True
            Click(Find(dialog, "btnOk"))
        End Using
        Assert.Equal(link, TestGuideScreen.SelectedPortName)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not device.HasExited Then device.Kill()
        File.Delete(link)
    End Sub

End Class
