Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports AnsurPresenter
Imports AnsurTypeLib
Imports Common
Imports PlugInDTO
Imports PlugInView
Imports Xunit

' The full-screen view of a running test, used as a user uses it: it fills the screen and draws the
' waveform chosen in its menu; a snapshot, a recording and a trend requested with its menu's buttons
' reach the test element's result, the snapshot listed in the menu while the panes go on with the live
' curve, and the result's view shows the snapshot's graph; a continuous-flow test's panes paint in it
' without error, its flow on the axes its pipeline sets.
Public Class FullScreenTests
    Inherits PastTheLicence

    Private Shared Function Find(ByVal parent As Control, ByVal name As String) As Control
        Return parent.Controls.Find(name, True).First()
    End Function

    Private Shared Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ' Past the licence as BasePlugInPresenter.Initialize goes on, the master file's port naming the device: a
    ' test of the master file's defaults, with its expected results under one standard.
    Private Function NewTest(ByVal device As VTPlusStandIn, ByVal id As Integer) As ITestElement
        Registry.LocalMachine.CreateSubKey("Software\Fluke\ansur\VTPlus").SetValue("Configuration", AppDomain.CurrentDomain.BaseDirectory & "VTPlus.mpc")
        Dim settings As DeviceSettings = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", New DeviceSettings), DeviceSettings)
        settings.SerialPortSettings.PortSettings.DefaultPort = device.Link
        TestElementPresenter.DeviceSettingsData = settings
        TestElementPresenter.IsDeviceSettingsFinished = True
        TestElementPresenter.GraphValuesData = CType(XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/GraphValues", New GraphValues), GraphValues)
        TestElementPresenter.IsGraphValuesFinished = True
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
        Dim expected As New ansurCore.MetronXmlFile
        expected.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExpectedResult.xml"))
        test.Limits.Load(expected.documentElement, Nothing)
        test.Info.Description = "<html><body>Connect the analyzer and press Start.</body></html>"
        Return test
    End Function

    ' Performs the test, the driver's steps run every 100 ms on the guide once it shows. The failures: message
    ' boxes (but the guide's "Test completed."), exceptions of its events and paints, no end by the deadline.
    Private Shared Function PerformDriven(ByVal test As ITestElement, ByVal seconds As Integer, ByVal steps As Action(Of TestGuideScreen), Optional ByVal setup As ansurCore.CTestSetup = Nothing) As List(Of String)
        Dim failures As New List(Of String)
        Dim screen As TestGuideScreen = Nothing
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Dim driver As New Timer With {.Interval = 100}
        AddHandler driver.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    If text <> "Test completed." Then failures.Add("message box: " & text)
                    box.Close()
                    Return
                Next
                screen = Application.OpenForms.OfType(Of TestGuideScreen)().FirstOrDefault()
                If screen Is Nothing OrElse Not screen.Visible Then Return
                If DateTime.Now > deadline Then
                    failures.Add("the test did not end in time")
                    screen.Hide()
                Else
                    steps(screen)
                End If
            End Sub
        Dim onException As Threading.ThreadExceptionEventHandler = Sub(sender, e) failures.Add(e.Exception.ToString())
        AddHandler Application.ThreadException, onException
        driver.Start()
        Try
            test.Perform(If(setup, New ansurCore.CTestSetup()))
        Finally
            driver.Stop()
            RemoveHandler Application.ThreadException, onException
            If screen IsNot Nothing Then screen.Dispose()
        End Try
        Return failures
    End Function

    <Fact>
    Public Sub SnapshotAndRecordingFromTheFullScreenViewReachTheResult()
        Using device As New VTPlusStandIn
            device.Start()
            ' A full-breath test running 18 seconds (the steps below take 4; a trend takes its first sample at 15).
            Dim test As ITestElement = NewTest(device, 1000)
            Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
            configuration.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = 0
            configuration.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = 18
            ' Its automatic trend unchecked, as its setup dialog writes it: the trend is the menu's.
            configuration.FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = CStr(False)

            ' Start; 2 s into the run full screen, the flow waveform chosen in the menu and a snapshot; at 3 s the
            ' snapshot's entry in the menu and the flow pane's points since the snapshot taken, a record started and
            ' stopped at 4 s, a trend started (OK on its panel) and the flow waveform chosen in the menu; Next once the
            ' test stopped. Message boxes (but the guide's "Test completed.") and exceptions of its events and paints
            ' fail the test.
            Dim startedAt As DateTime = DateTime.MaxValue
            Dim stepDone As Integer
            Dim fullScreenSize As Drawing.Size
            Dim pointsAtSnapshot, pointsAfterSnapshot As Integer
            Dim listedSnapshot As Object = Nothing
            Dim paneTitles As String() = Nothing
            Dim steps As Action(Of TestGuideScreen) =
                Sub(screen)
                    Dim menu As Control = screen.UCFullScreen.UCxfvmMenu
                    Dim elapsed As Double = (DateTime.Now - startedAt).TotalSeconds
                    If stepDone = 0 AndAlso Find(screen, "TBarBtnStart").Enabled Then
                        stepDone = 1
                        Click(Find(screen, "TBarBtnStart"))
                        startedAt = DateTime.Now
                    ElseIf stepDone = 1 AndAlso elapsed >= 2 Then
                        stepDone = 2
                        Click(Find(screen, "btnFullScreenView"))
                        fullScreenSize = screen.UCFullScreen.Size
                        paneTitles = {screen.UCFullScreen.UcGraphsTop, screen.UCFullScreen.UcGraphsMiddle, screen.UCFullScreen.UcGraphsBottom}.Select(Function(pane) Find(pane, "lblGraphTitle").Text).ToArray()
                        screen.UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(Nothing, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                    ElseIf stepDone = 2 Then
                        stepDone = 3
                        Click(Find(menu, "btnSnapShotCreate"))
                        pointsAtSnapshot = screen.UCFullScreen.UcGraphsTop.PlotObject.Channel(Graph.GraphChannel.Waveform).Count
                    ElseIf stepDone = 3 AndAlso elapsed >= 3 Then
                        stepDone = 4
                        pointsAfterSnapshot = screen.UCFullScreen.UcGraphsTop.PlotObject.Channel(Graph.GraphChannel.Waveform).Count
                        Dim list As AxTListProLibCtl.AxTList = screen.UCFullScreen.UCxfvmMenu.AxtliList
                        listedSnapshot = Enumerable.Range(0, list.ListCount).Select(Function(i) list.get_ItemCell(i).Tag).LastOrDefault(Function(tag) TypeOf tag Is Graph.BEWaveformData)
                        Click(Find(menu, "btnRecordStart"))
                    ElseIf stepDone = 4 AndAlso elapsed >= 4 Then
                        stepDone = 5
                        Click(Find(menu, "btnRecordStop"))
                        Click(Find(menu, "btnTrendNew"))
                        Click(Find(Find(screen, "UcxstStartTrend"), "btnOk"))
                        screen.UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(Nothing, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                    ElseIf stepDone = 5 AndAlso Not Find(screen, "TBarBtnStop").Enabled AndAlso Find(screen, "TBarBTnNext").Enabled Then
                        stepDone = 6
                        Click(Find(screen, "TBarBTnNext"))
                    End If
                End Sub
            Dim failures As List(Of String) = PerformDriven(test, 90, steps)
            Assert.True(failures.Count = 0, String.Join(vbLf, failures))
            Assert.True(stepDone >= 5, "the test ended before the record stopped")
            Dim result As ResultPresenter = CType(test.Result, ResultPresenter)
            Assert.Equal(1, result.Snapshots.Count)
            ' The snapshot is listed in the full-screen menu, and the flow pane went on with the live curve after it.
            Assert.Same(result.Snapshots.LastItem, listedSnapshot)
            Assert.True(pointsAfterSnapshot > pointsAtSnapshot, "the flow pane stopped at the snapshot")
            Assert.Equal(1, result.RecordOption.Count)
            Assert.Equal(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Size, fullScreenSize)
            ' The panes started with the waveforms of the test's predefined setting (the master file's 1).
            Assert.Equal({"Flow", "AirwayPressure", "Volume"}, paneTitles)
            Assert.Equal(1, result.Trends.Count)
            Assert.True(result.Trends.LastItem.Count > 0, "the trend took no sample")
            ' The result's view lists the trend; a double-click on the snapshot's flow shows its graph window.
            Using view As ResultView = CType(result.CreateDialog(), ResultView)
                Dim tree As TreeView = CType(Find(view, "tvResult"), TreeView)
                Assert.NotEmpty(tree.Nodes.Find(result.Trends.LastItem.Key, True))
                tree.SelectedNode = tree.Nodes.Find(result.Snapshots.LastItem.Key & ";FLOW", True).First()
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tree, {EventArgs.Empty})
                Using graphWindow As ResultViewForm = Application.OpenForms.OfType(Of ResultViewForm)().Single()
                    Assert.True(graphWindow.Visible)
                    Assert.True(CType(graphWindow.GraphControl(), Graph.GraphView).PlotObject.Channel(Graph.GraphChannel.Waveform).Count > 0)
                End Using
            End Using
        End Using
    End Sub

    ' A full-breath test of 6 s run under its standard, which holds a limit for each of the test's parameters,
    ' with a trend and a record started from the full-screen menu: one of the trend's parameters selected there
    ' takes its limit from the standard; once the test stopped (which ends the menu's active trend), the
    ' trend's row selected in the menu: no exception.
    <Fact>
    Public Sub TrendSelectedInTheMenuTakesTheStandardsLimitAndAfterTheTestStoppedRaisesNoError()
        Using device As New VTPlusStandIn
            device.Start()
            Dim test As ITestElement = NewTest(device, 1000)
            Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
            configuration.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = 0
            configuration.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = 6
            configuration.FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = CStr(False)
            For Each parameter As Object In service.LoadCustomControl(1000).ParameterSetting.ParameterList
                Dim limit As ILimit = New ansurCore.CLimit()
                limit.Initialize(CStr(parameter.KeyName), "", "", "")
                test.Limits.Standards(1).AddLimit(limit)
            Next
            Dim setup As New ansurCore.CTestSetup()
            setup.SelectedStandards.Add(test.Limits.Standards(1))
            Dim startedAt As DateTime = DateTime.MaxValue
            Dim stepDone As Integer
            Dim selected As Graph.BETrendParameter = Nothing
            Dim steps As Action(Of TestGuideScreen) =
                Sub(screen)
                    Dim menu As FullScreenViewMenuView = screen.UCFullScreen.UCxfvmMenu
                    If stepDone = 0 AndAlso Find(screen, "TBarBtnStart").Enabled Then
                        stepDone = 1
                        Click(Find(screen, "TBarBtnStart"))
                        startedAt = DateTime.Now
                    ElseIf stepDone = 1 AndAlso (DateTime.Now - startedAt).TotalSeconds >= 1 Then
                        stepDone = 2
                        Click(Find(screen, "btnFullScreenView"))
                        Click(Find(menu, "btnTrendNew"))
                        Click(Find(Find(screen, "UcxstStartTrend"), "btnOk"))
                        Click(Find(menu, "btnRecordStart"))
                    ElseIf stepDone = 2 Then
                        stepDone = 3
                        Dim cell As TListProLibCtl.TListGridCell = menu.AxtliList.get_ItemGrid(TrendRow(menu)).Cells(1, 0)
                        selected = CType(cell.CellDef.Tag, Graph.BETrendParameter)
                        menu.AxtliList_GridCellClick(Nothing, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(cell, 1))
                    ElseIf stepDone = 3 AndAlso Not Find(screen, "TBarBtnStop").Enabled AndAlso Find(screen, "TBarBTnNext").Enabled Then
                        stepDone = 4
                        menu.AxtliList_ItemClick(Nothing, New AxTListProLibCtl._DTList7Events_ItemClickEvent(TrendRow(menu), 1))
                        Click(Find(screen, "TBarBTnNext"))
                    End If
                End Sub
            Dim failures As List(Of String) = PerformDriven(test, 60, steps, setup)
            Assert.True(failures.Count = 0, String.Join(vbLf, failures))
            Assert.Equal(4, stepDone)
            Assert.NotNull(selected.LimitObject)
            Assert.Equal(selected.Key, selected.LimitObject.Key)
        End Using
    End Sub

    Private Shared Function TrendRow(ByVal menu As FullScreenViewMenuView) As Integer
        Return Enumerable.Range(0, menu.AxtliList.ListCount).First(Function(i) TypeOf menu.AxtliList.get_ItemCell(i).Tag Is Graph.BETrendData)
    End Function

    ' A continuous-flow test of 5 s: Start, 1 s into the run full screen, Next once it stopped. Its panes paint
    ' without errors (message boxes but the guide's "Test completed." and exceptions of events and paints fail);
    ' at 3 s its FLOW pane shows the curve on its pipeline's axes: a sweep of 30 s, a Y axis holding the curve.
    <Fact>
    Public Sub ContinuousFlowTestInFullScreenPaintsWithoutError()
        Using device As New VTPlusStandIn
            device.Start()
            Dim test As ITestElement = NewTest(device, 3000)
            Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
            configuration.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = 0
            configuration.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = 5
            Dim startedAt As DateTime = DateTime.MaxValue
            Dim stepDone As Integer
            Dim flowPane As String = Nothing
            Dim xSpan, yMin, yMax, flowMin, flowMax As Double
            Dim steps As Action(Of TestGuideScreen) =
                Sub(screen)
                    If stepDone = 0 AndAlso Find(screen, "TBarBtnStart").Enabled Then
                        stepDone = 1
                        Click(Find(screen, "TBarBtnStart"))
                        startedAt = DateTime.Now
                    ElseIf stepDone = 1 AndAlso (DateTime.Now - startedAt).TotalSeconds >= 1 Then
                        stepDone = 2
                        Click(Find(screen, "btnFullScreenView"))
                    ElseIf stepDone = 2 AndAlso (DateTime.Now - startedAt).TotalSeconds >= 3 Then
                        stepDone = 3
                        flowPane = screen.UCFullScreen.UcGraphsTop.GraphData.Title
                        Dim plot As AxiPlotLibrary.AxiPlotX = screen.UCFullScreen.UcGraphsTop.PlotObject
                        xSpan = plot.XAxis(0).Span
                        yMin = plot.YAxis(0).Min
                        yMax = yMin + plot.YAxis(0).Span
                        flowMin = plot.Channel(Graph.GraphChannel.Waveform).GetYMin()
                        flowMax = plot.Channel(Graph.GraphChannel.Waveform).GetYMax()
                    ElseIf stepDone = 3 AndAlso Not Find(screen, "TBarBtnStop").Enabled AndAlso Find(screen, "TBarBTnNext").Enabled Then
                        stepDone = 4
                        Click(Find(screen, "TBarBTnNext"))
                    End If
                End Sub
            Dim failures As List(Of String) = PerformDriven(test, 60, steps)
            Assert.True(failures.Count = 0, String.Join(vbLf, failures))
            Assert.Equal(4, stepDone)
            Assert.Equal("Flow", flowPane)
            Assert.Equal(30.0, xSpan)
            Assert.True(flowMin < flowMax, "no flow curve")
            Assert.True(yMin <= flowMin AndAlso flowMax <= yMax, String.Format("the Y axis {0} .. {1} leaves out the flow {2} .. {3}", yMin, yMax, flowMin, flowMax))
        End Using
    End Sub

End Class
