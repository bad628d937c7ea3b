' Runs the test-guide screen through the life of a test. StartTest finds a serial port and asks
' the presenter to start the test. If the device cannot be reached, it loops through a
' port-selection dialog. Once started, it records device details, sets auto-advance for the test
' type, switches to the waveform tab and locks the navigation toolbar. ResetTestGuide and
' EnableTBar return the toolbar to idle. The presenter sends data back through LoadTestResult,
' LoadTrendData and LoadGraphData, which fill the result grid or re-raise events for the graph and
' trend controls. Shared fields tie this together, mainly isRunning, isResultTrue, bNAButtonStatus
' and bSkipButtonStatus, so StartTest must set isRunning before it calls TabWaveform_Click.
Imports System
Imports System.Collections.Generic
Imports PlugInPresenter
Imports System.Drawing.Color
Imports System.IO.IsolatedStorage.IsolatedStorageFile
Imports System.Convert
Imports System.Globalization
Imports ITestGuideView = PlugInPresenter.ITestGuideView
Imports Common
Imports System.Resources
Imports System.Windows.Forms
Imports Graph
Imports PlugInView.PlugInView
Imports System.Runtime.InteropServices
Imports PlugInDTO
Imports DeviceAccess

Partial Public Class TestGuideScreen
    Inherits Form
    Implements ITestGuideView

    ''' <summary>
    ''' Waveform screen initialization
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Waveform screen initialization</remarks>
    Private Sub TabWaveform_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabWaveform1.Click
        Try
            ' The full-screen button and graph selector are shown only while isRunning is set, and
            ' the waveform is brought to the front with its title off and border on. When no test
            ' runs, both controls are hidden, so no graph can be selected without live data.
            ' StartTest calls this handler directly with a dummy sender and arguments, so the body
            ' must not depend on sender or e.
            If isRunning Then
                btnFullScreenView.Visible = True
                btnFullScreenView.BringToFront()
                cmbSelectGraph.Visible = True
                cmbSelectGraph.BringToFront()

                UCWaveform.TitleDisable = True
                UCWaveform.Border = True
                UCWaveform.Refresh()
                UCWaveform.BringToFront()
            Else
                btnFullScreenView.Visible = False
                cmbSelectGraph.Visible = False
            End If
            ' When StopCheck is set, the tab images and panels are left unchanged. Otherwise the
            ' waveform tab gets its active image, the other tabs get their dimmed images, and
            ' every other panel is hidden so only UCWaveform shows.
            If Not StopCheck Then
                lblTabDescription.Text = commonClassObject.languageSet.Translate("VTPlus", "20912::WaveForm")
                BackColor = FromArgb(214, 223, 247)
                TabWaveform1.Image = My.Resources.img_4
                btnTab1.Image = My.Resources.img_1_dis
                btnTab2.Image = My.Resources.img_2_dis
                btnTab3.Image = My.Resources.img_3_dis
                TabHelp.Image = My.Resources.img_5_dis
                btnMTIData.Image = My.Resources.img_6_dis
                UcHelpScreen1.Visible = False
                UcDeviceUnderTest1.Visible = False
                UcMinMAxAvg1.Visible = False
                tbComment.Visible = False
                UCWaveform.Visible = True
                pnlMTIData.Visible = False
            End If
        Catch objException As GasFlowAnalyzerException
            ' Each catch logs the failure with a timestamp and stack trace, then rethrows it
            ' unchanged so the caller still sees the original exception. The same three-handler
            ' pattern appears in most methods below.
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As COMException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As Exception
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This method enables/dissables TestguideToolbar buttons
    ''' </summary>
    ''' <param name="fEnabled">Boolean used in TestguideView</param>
    ''' <remarks>this method used Enable the buttons of TestGuide Toolbar</remarks>
    Private Sub EnableTBar(ByVal fEnabled As Boolean)
        Try
            ' Disabling only swaps Prev, NA and Skip to dimmed images and leaves Next untouched.
            ' Enabling restores their normal images.
            If Not fEnabled Then
                AxXTgToolbar.TBarBtnPrev.Image = My.Resources.left_arrow_dis
                AxXTgToolbar.TBarBtnNA.Image = My.Resources.NA_dis
                AxXTgToolbar.TBarBtnSkip.Image = My.Resources.Skip_dis
            Else
                AxXTgToolbar.TBarBtnPrev.Image = My.Resources.left_arrow
                AxXTgToolbar.TBarBtnNA.Image = My.Resources.NA
                AxXTgToolbar.TBarBtnSkip.Image = My.Resources.Skip
                ' Next is touched only when isResultTrue is set. Otherwise its current state and
                ' image stay as they were, which is why ResetTestGuide disables Next itself before
                ' calling this method.
                If Not isResultTrue Then
                Else
                    AxXTgToolbar.TBarBTnNext.Enabled = fEnabled
                    AxXTgToolbar.TBarBTnNext.Image = My.Resources.right_arrow
                End If
            End If
            AxXTgToolbar.TBarBtnPrev.Enabled = fEnabled
            AxXTgToolbar.TBarBtnNA.Enabled = fEnabled
            AxXTgToolbar.TBarBtnSkip.Enabled = fEnabled
            ' The per-test NA and Skip flags override fEnabled. For example, with fEnabled True
            ' and bSkipButtonStatus False, Prev and NA end up enabled while Skip is disabled with
            ' its dimmed image. So EnableTBar(True) never exposes a button the current test does
            ' not allow.
            If Not bNAButtonStatus Then
                AxXTgToolbar.TBarBtnNA.Image = My.Resources.NA_dis
                AxXTgToolbar.TBarBtnNA.Enabled = False
            End If

            If Not bSkipButtonStatus Then
                AxXTgToolbar.TBarBtnSkip.Image = My.Resources.Skip_dis
                AxXTgToolbar.TBarBtnSkip.Enabled = False
            End If

        Catch objException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while enabling the buttons of Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)

            Throw
        Catch objException As COMException
            LogClass.LogMessages(Me, "Exception while enabling the buttons of Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As Exception
            LogClass.LogMessages(Me, "Exception while enabling the buttons of Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Starts the Testguide TestExecution
    ''' </summary>
    ''' <param name="customValuesViewObj">Custom Values Configuration obj</param>
    ''' <param name="defaultresultobj"></param>
    ''' <param name="testCount">Test repeated count</param>
    ''' <remarks>this method used to start the Testguide procedure</remarks>
    Public Sub StartTest(ByVal customValuesViewObj As Object, ByVal defaultresultobj As List(Of TestGuideResults), ByVal testCount As Integer)

        Try
            Dim fSingularTest As Boolean
            ' An empty SelectedPortName falls back to the configured default port. If that is also
            ' empty, the final Else branch leaves the test idle.
            If (SelectedPortName = "") Then
                SelectedPortName = DeviceCommunication.IBEDeviceSettings.SerialPortSettings.PortSettings.DefaultPort
            End If
            If Not String.IsNullOrEmpty(SelectedPortName) Then
                Cursor.Current = Cursors.WaitCursor
                AxXTgToolbar.lblTestStatus.Text = commonClassObject.languageSet.Translate("VTPlus", "20990::Updating device configuration.")
                lblTestStatus.Text = commonClassObject.languageSet.Translate("VTPlus", "20990::Updating device configuration.")
                ' The start flags are raised and navigation is locked before the device is
                ' contacted, so the user cannot move between steps during configuration. Tools
                ' stays enabled.
                testStarted = True
                testGasSetting = True
                AxXTgToolbar.TBarBtnStart.Enabled = False
                AxXTgToolbar.TBarBtnStart.Image = My.Resources.Start_dis
                EnableTBar(False)
                AxXTgToolbar.tBarTools.Enabled = True
                ' A selected zero mode marks the run as singular and tells DeviceCommunication
                ' that a manual zero is in progress. fSingularTest is then passed on to the
                ' presenter's StartTest.
                If ToolbarView.SelectedZeroMode IsNot Nothing Then
                    fSingularTest = True
                    DeviceCommunication.IsManualZeroStarted = True
                Else
                    fSingularTest = False
                    DeviceCommunication.IsManualZeroStarted = False
                End If
                ' After each start attempt, the presenter's selectcom and Emsg flags decide what
                ' happens. If neither is set, the user is asked for a port and the start is
                ' retried. If either is set, the loop ends, and isRunning becomes True only when
                ' selectcom is set and Emsg is not.
                Do While (True)

                    testGuidePresenterObject.StartTest(customValuesViewObj, defaultresultobj, SelectedPortName, fSingularTest)
                    If Not testGuidePresenterObject.selectcom And Not testGuidePresenterObject.Emsg Then
                        Dim xmlParserObj As New XmlParser
                        Dim SelectPortTestguideObj As New SelectPort
                        ' isRunning is cleared before the dialog opens, so nothing treats the
                        ' screen as running while a port is being chosen.
                        isRunning = False
                        SelectPortTestguideObj.ShowDialog()
                        SelectPortTestguideObj.Dispose()
                        Me.Refresh()
                        ' A non-empty SelectedPortName after the dialog is saved as the default
                        ' port in the device-settings XML, and SetBGColor(2) is applied before the
                        ' next attempt. An empty one ends the loop with isRunning still False.
                        If Not String.IsNullOrEmpty(SelectedPortName) Then
                            Dim xmlReadData As PlugInDTO.DeviceSettings = New PlugInDTO.DeviceSettings()
                            DeviceCommunication.IBEDeviceSettings.SerialPortSettings.PortSettings.DefaultPort = SelectedPortName
                            xmlParserObj.WriteToXml("/DeviceCommunication/Devices/Device/DeviceSettings", DeviceCommunication.IBEDeviceSettings)
                            SetBGColor(2)
                        Else
                            Cursor.Current = Cursors.Default
                            Exit Do
                        End If
                    Else
                        If testGuidePresenterObject.selectcom And Not testGuidePresenterObject.Emsg Then
                            isRunning = True
                        End If
                        Exit Do
                    End If
                Loop
                ' customValueObject is stored whether or not the start succeeded, so the
                ' auto-advance checks below and any later reads use this call's configuration.
                customValueObject = customValuesViewObj

                If isRunning Then
                    FirmwareVersionNo = testGuidePresenterObject.VersionNumebr
                    DeviceConnectedName = testGuidePresenterObject.DeviceConnected
                    ' Auto-advance is set only for the full-breath, leak and continuous-flow test
                    ' IDs, and only when that test's checkbox is checked. This method never sets
                    ' autoAdv to False, so a True value from an earlier run stays until other code
                    ' changes it.
                    Select Case ITestElementobj.TestID

                        Case Common.PlugInConstants.FullBreadthParameterTestId
                            If customValueObject.FullBreathObject.TestGuideSetting.AutoAdvaneButton.Checked Then
                                autoAdv = True
                            End If

                        Case Common.PlugInConstants.LeakTestId
                            If customValueObject.LeakTestObject.TestGuideSetting.AutoAdvaneButton.Checked Then
                                autoAdv = True
                            End If
                        Case Common.PlugInConstants.ContinuosFlowTestId
                            If customValueObject.ContinuousFlowtestObject.TestGuideSetting.AutoAdvaneButton.Checked Then
                                autoAdv = True
                            End If

                    End Select

                    AxXTgToolbar.ResetCalculationsToolStripMenuItem.Enabled = True
                    AxXTgToolbar.TBarBtnStop.Enabled = True
                    AxXTgToolbar.TBarBtnStop.Image = My.Resources._Stop
                    ' The waveform tab is activated after isRunning is True, so its full-screen
                    ' and graph-selector controls appear. Prev, NA and Skip are then disabled
                    ' directly rather than through EnableTBar, so the NA and Skip flags are not
                    ' consulted.
                    TabWaveform_Click(New Object(), New System.EventArgs())
                    AxXTgToolbar.TBarBtnStart.Enabled = False
                    AxXTgToolbar.TBarBtnStart.Image = My.Resources.Start_dis
                    AxXTgToolbar.TBarBtnPrev.Enabled = False
                    AxXTgToolbar.TBarBtnNA.Enabled = False
                    AxXTgToolbar.TBarBtnSkip.Enabled = False

                    AxXTgToolbar.TBarBtnPrev.Image = My.Resources.left_arrow_dis
                    AxXTgToolbar.TBarBtnNA.Image = My.Resources.NA_dis
                    AxXTgToolbar.TBarBtnSkip.Image = My.Resources.Skip_dis
                    lblTestStatus.Visible = False
                    AxXTgToolbar.pbProgressBar.Visible = True
                    AxXTgToolbar.pbProgressBar.Enabled = True
                    AxXTgToolbar.lblStadard.Visible = False
                    ' TestProcedureStartTime is stamped only on the first repetition, while
                    ' StartTime is reset on every run. For example, on the third repetition only
                    ' StartTime changes, so the procedure time still spans all repetitions.
                    If testCount = 1 Then
                        TestProcedureStartTime = DateTime.Now
                    End If
                    StartTime = DateTime.Now
                End If

            Else
                ' Without any port the test cannot begin. The progress bar is hidden, the standard
                ' label returns, and only Prev is re-enabled so the user can leave the step.
                isRunning = False
                AxXTgToolbar.pbProgressBar.Visible = False
                AxXTgToolbar.pbProgressBar.Enabled = False
                AxXTgToolbar.lblStadard.Visible = True
                AxXTgToolbar.TBarBtnPrev.Enabled = True
                AxXTgToolbar.TBarBtnPrev.Image = My.Resources.left_arrow
            End If

        Catch objException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while starting the Test." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As COMException
            LogClass.LogMessages(Me, "Exception while starting the Test." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As Exception
            LogClass.LogMessages(Me, "Exception while starting the Test." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Finally
            ' The wait cursor is reset on every exit path, including a rethrown exception, an
            ' abandoned port selection and a successful start.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Enables the five zero items of the Tools menu. DisableManualZeroTools mirrors this list, so
    ''' any new zero item has to be added to both methods.
    ''' </summary>
    Public Sub EnableManualZeroTools()
        AxXTgToolbar.ZeroAllToolStripMenuItem.Enabled = True
        AxXTgToolbar.ZeroCalibrationO2SensorToolStripMenuItem.Enabled = True
        AxXTgToolbar.ZeroFlowToolStripMenuItem.Enabled = True
        AxXTgToolbar.ZeroHighPressureToolStripMenuItem.Enabled = True
        AxXTgToolbar.ZeroLowPressureToolStripMenuItem.Enabled = True
    End Sub


    ''' <summary>
    ''' Disables the same five zero items that EnableManualZeroTools turns on.
    ''' </summary>
    Public Sub DisableManualZeroTools()
        AxXTgToolbar.ZeroAllToolStripMenuItem.Enabled = False
        AxXTgToolbar.ZeroCalibrationO2SensorToolStripMenuItem.Enabled = False
        AxXTgToolbar.ZeroFlowToolStripMenuItem.Enabled = False
        AxXTgToolbar.ZeroHighPressureToolStripMenuItem.Enabled = False
        AxXTgToolbar.ZeroLowPressureToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Loading the values to testGuide datagreaview
    ''' </summary>
    ''' <param name="listTestGuideResults">Testguide results variables</param>
    ''' <param name="totalparamlistobj"> </param>
    ''' <remarks></remarks>
    Public Sub LoadTestResult(ByVal listTestGuideResults As List(Of TestGuideResults), ByVal totalparamlistobj As List(Of TestGuideResults), ByVal startTest As Double, ByVal endTest As Double) Implements ITestGuideView.LoadTestResult
        Try
            ' The start and end pressures are Doubles assigned to Text, so Visual Basic turns them
            ' into strings using the current culture.
            UcMinMAxAvg1.lblStartPressure.Text = startTest
            UcMinMAxAvg1.lblEndPressure.Text = endTest
            ' ConnectedDevice comes from DeviceConnectedName, which StartTest captures only after
            ' a successful start. Results bound before that carry whatever name the field held
            ' before.
            TestResultView.ConnectedDevice = DeviceConnectedName
            ' Live results are bound with the flag False and real pressures, whereas
            ' LoadDefaultValues binds its defaults with True and empty pressure values.
            UcTestResult1.BindResultSet(listTestGuideResults, totalparamlistobj, False, startTest, endTest)
        Catch objException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while the data to the Test Guide datagrid." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As COMException
            LogClass.LogMessages(Me, "Exception while the data to the Test Guide datagrid." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As Exception
            LogClass.LogMessages(Me, "Exception while the data to the Test Guide datagrid." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    Public Sub LoadTrendData(ByVal listTestGuideResults As List(Of TestGuideResults), ByVal IERatioValue As Double, Optional ByVal stackedVolumeCalculated As Double = 0) Implements ITestGuideView.LoadTrendData
        Try
            ' The trend values are forwarded unchanged to TestGuide_TrendValues subscribers.
            ' stackedVolumeCalculated is 0 when the caller omits it.
            RaiseEvent TestGuide_TrendValues(listTestGuideResults, IERatioValue, stackedVolumeCalculated)

        Catch objException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while the data to the Test Guide datagrid." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As COMException
            LogClass.LogMessages(Me, "Exception while the data to the Test Guide datagrid." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As Exception
            LogClass.LogMessages(Me, "Exception while the data to the Test Guide datagrid." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub
#Region "GraphValues"
    ''' <summary>
    ''' Raise the event for WaveForm 
    ''' </summary>
    ''' <param name="graphsValuesObj">waveform obj</param>
    ''' <param name="brdetect"> </param>
    ''' <remarks></remarks>
    Public Sub LoadGraphData(ByVal graphsValuesObj As DeviceAccess.GraphParameters, ByVal brdetect As Boolean, ByVal fzero As Boolean, ByVal calibration As Boolean) Implements ITestGuideView.LoadGraphData
        Try
            ' The graph event is raised first. The selector is filled only while it has no items,
            ' so the first graph sample decides the choices and later samples do not change them.
            ' Clearing cmbSelectGraph makes the next sample fill it again.
            RaiseEvent TestGuide_GraphValues(graphsValuesObj, brdetect, fzero, calibration)
            If cmbSelectGraph.Items.Count = 0 Then
                PopulateCmbSelectGraph(graphsValuesObj)
            End If
        Catch objException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As COMException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As Exception
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' To Load threshold values in gridview
    ''' </summary>
    ''' <param name="iTestDurn">TestChoose Test Duration</param>
    ''' <remarks>used to set the thresholod values</remarks>
    Public Sub LoadDefaultValues(ByVal resultListObj As List(Of TestGuideResults), ByVal iTestDurn As Long, ByVal LImitValuesList As List(Of KeyValuePair(Of Object, String)))
        Try
            ' The limits and default results are kept in fields for later use. The
            ' defaultresultobj field set here is separate from StartTest's parameter of the same
            ' name.
            LImitValuesListdefault = LImitValuesList
            defaultresultobj = resultListObj
            ' The defaults are bound with the flag True and empty start and end values, and the
            ' min/max/avg control is sized to the test duration, which is also stored in
            ' iTestDuration.
            UcTestResult1.BindResultSet(resultListObj, Nothing, True, "", "")
            UcMinMAxAvg1.Initialize(iTestDurn)
            iTestDuration = iTestDurn
        Catch objException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while loading the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As COMException
            LogClass.LogMessages(Me, "Exception while loading the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As Exception
            LogClass.LogMessages(Me, "Exception while loading the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' used to set defaulbuttons of Toolbar
    ''' </summary>
    ''' <remarks>used ResetTestGuide method</remarks>
    Private Sub ResetTestGuide()
        Try
            ' Returns the screen to idle: it stops the timer, disables Stop and Next, and enables
            ' Start and Tools. Next is disabled before EnableTBar(True) runs, so EnableTBar can
            ' enable it again only when isResultTrue is set, and the NA and Skip flags still
            ' apply.
            isRunning = False
            Timer_MccrpTimer.enabled = False
            With AxXTgToolbar
                .TBarBtnStop.Enabled = False
                .TBarBtnStop.Image = My.Resources.Stop_dis
                .TBarBTnNext.Enabled = False
                .TBarBTnNext.Image = My.Resources.right_arrow_dis
                .TBarBtnStart.Enabled = True
                .TBarBtnStart.Image = My.Resources.Start
                .tBarTools.Enabled = True
            End With
            EnableTBar(True)
        Catch objException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while enabling the buttons of Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As COMException
            LogClass.LogMessages(Me, "Exception while enabling the buttons of Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch objException As Exception
            LogClass.LogMessages(Me, "Exception while enabling the buttons of Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    Public Property TestRunning As Boolean
        Get
            ' Reports the isRunning field. The setter leaves the state unchanged, so the running
            ' state changes only through isRunning itself.
            Return isRunning
        End Get
        Set(value As Boolean)

        End Set
    End Property
End Class
