' Runs a timed test from the test-guide toolbar and handles manual and automatic zeroing.
' AxXTgToolbar_StartNewTest resets the form's run state, selects the chosen standard, raises
' TestGuide_StartingTest, prepares the full-screen view and starts a one-second ccrpTimer. Each
' tick of that timer goes to mccrpTimer_Timer, which counts seconds against iTestDuration, drives
' the zeroing reminder, and at the end shows pass or fail and either auto-advances or ends the
' sequence. Zeroing maps the preference zero mode, the toolbar's selected mode and the connected
' device to an AxXTgToolbar_ZeroingMode call or to the isAutomaticRemainder flag. The handlers
' share form fields such as isRunning, iSecondsElapsed, iTestDuration and remainderTime.
Imports DeviceAccess
Imports AnsurTypeLib
Imports PlugInDTO
Imports Common
Imports System.Threading
Imports PlugInPresenter
Imports System.Globalization
Imports AnsurLng
Imports System.Threading.Thread
Imports System.Math
Imports Graph
Imports ansurCore


Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements ITestGuideView
#Region "member decleration"

    ''' <summary>
    ''' Created on first use in AxXTgToolbar_StartNewTest and then reused. Because it is declared
    ''' WithEvents, its Timer event reaches mccrpTimer_Timer on every tick.
    ''' </summary>
    Private WithEvents Timer_MccrpTimer As ccrpTimers6.ccrpTimer
#End Region


    ''' <summary>
    '''New test can be started from test guide
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AxXTgToolbar_StartNewTest() Handles AxXTgToolbar.StartNewTest
        ' Resets per-run state, clears previous results and then starts the run. Any exception is
        ' logged and rethrown to the toolbar event's raiser, and the cursor is restored either
        ' way.
        Dim standardSelected As IStandard
        Try
            txtDeviceSerialNumber.Text = vbNullString
            ' Clears the counters and flags left over from the previous run before any device work
            ' starts.
            PlugInConstants.counterFlag = 0
            retryCount = 0
            timerStatus = False
            ITestSetupObj = UcDeviceUnderTest1.SaveDetails
            Dim alphaStandard As String = String.Empty
            EnableTBar(False)
            If Not AxXTgToolbar.lblStadard.Text.Length = 0 Then
                ' Expects a fixed 19-character prefix before the standard's complete name in the
                ' label. A nonempty text shorter than that throws, and the general catch below
                ' logs and rethrows it.
                TestResultView.selectedStandard = AxXTgToolbar.lblStadard.Text.Substring(19).Trim
            End If
            Dim iPref As PlugInDTO.IPreference = CObj(ITestElementobj).PreferenceEntity
            Dim iStandard_coll As ILimitData = ITestElementobj.Limits
            ' The collection is indexed from 1 here. If Standards is Nothing the loop runs zero
            ' times. With several matching names the last one wins, and with none alphaStandard
            ' stays empty.
            For i = 1 To If(iStandard_coll.Standards Is Nothing, 0, iStandard_coll.Standards.Count)
                If iStandard_coll.Standards.Item(i).CompleteName = TestResultView.selectedStandard Then
                    alphaStandard = iStandard_coll.Standards.Item(i).AlphaName
                End If
            Next
            ' Clears the status of each default result so that the new run does not show verdicts
            ' from the last one.
            For count As Integer = 0 To defaultresultobj.Count - 1
                defaultresultobj(count).Status = Nothing
            Next
            ' The same Nothing check as the loop, so the full-screen view gets Nothing when no
            ' standards are defined.
            standardSelected = If(iStandard_coll.Standards Is Nothing, Nothing, iStandard_coll.Standards.Item(0, alphaStandard, TestResultView.selectedStandard))
            UCFullScreen.SelectStandard(standardSelected)
            UcTestResult1.ClearGrid()
            ' The min/max/average display is sized by the same duration that the tick handler
            ' counts toward.
            UcMinMAxAvg1.Initialize(iTestDuration)
            ' Next stays disabled until the tick handler reaches iTestDuration and enables it
            ' again with the normal arrow image.
            AxXTgToolbar.TBarBTnNext.Image = My.Resources.right_arrow_dis
            AxXTgToolbar.TBarBTnNext.Enabled = False
            isRunning = True
            Dim toolBarViewObj As New ToolbarView
            'Checking no of devices connected
            DeviceConfiguration.FirstCounter = 1

            PlugInConstants.ConstCounter = 0
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            ' Handlers run synchronously, so the serial number read on the next line is whatever
            ' PlugInConstants.SerialNumber holds after they return.
            RaiseEvent TestGuide_StartingTest(defaultresultobj, testGuidePresenterObject.DeviceConnected)
            txtDeviceSerialNumber.Text = PlugInConstants.SerialNumber
            RaiseEvent UpdateSerialNumber(vbNullString, Nothing, PlugInConstants.SerialNumber)

            Dim iPref1 As PlugInDTO.IPreference = CObj(ITestElementobj).PreferenceEntity
            ' Sets the tick count between automatic zeroing reminders, which mccrpTimer_Timer uses
            ' when isAutomaticRemainder is set.
            remainderTime = iPref1.VentilatorTestSettingsField.VTMobile.ZeroingMode.RemainderTime

            ' Checked again after the starting event's handlers have run. The full-screen setup
            ' and the timer start happen only if the run is still marked as running.
            If isRunning Then
                WaveformPipeline.IsStarted = True
                ' The full-screen view shows this run live: its menu lists the result's data, and its
                ' snapshots and records are made on the result (and its trends started below). A
                ' full-breath test's panes start with the waveforms its predefined setting names.
                Dim preDefinedTest As String = ""
                If ITestElementobj.TestID = Common.PlugInConstants.FullBreadthParameterTestId Then preDefinedTest = CStr(CObj(ITestElementobj.Configuration).FullBreathObject.ParameterSetting.PredefinedSetting.DefaultValue)
                UCFullScreen.Initialize(ITestElementobj, Me, True, CObj(ITestElementobj.Result).ParamsList, preDefinedTest:=preDefinedTest)
                UCFullScreen.StartTest()
                UCFullScreen.TestGuideResultObj = Me
                ' Automatic trending starts a trend at once. Otherwise the user gets the manual
                ' zero tools and the new-trend button.
                If (IsAutomaticTrendEnabled) Then
                    UCFullScreen.IsAutomaticTrendEnabled = True
                    UCFullScreen.UCxfvmMenu_StartTrend("StartNewTest")
                Else
                    EnableManualZeroTools()
                    UCFullScreen.UCxfvmMenu.btnTrendNew.Enabled = True
                End If
                ' Leak tests always get the manual zero tools, even when automatic trending is on.
                If (TestID = Common.PlugInConstants.LeakTestId) Then
                    EnableManualZeroTools()
                End If

                If Timer_MccrpTimer Is Nothing Then
                    Timer_MccrpTimer = New ccrpTimers6.ccrpTimer
                End If
                testPresenterObject.TranslateTestStatus()
                ' Restarts the second count so that the timer's comparison with iTestDuration
                ' begins from zero.
                iSecondsElapsed = 0

                If Not Timer_MccrpTimer Is Nothing Then
                    ' An interval of 1000 ms makes one tick stand for one second of test time in
                    ' iSecondsElapsed and in the reminder counter.
                    Timer_MccrpTimer.Interval = 1000
                    Timer_MccrpTimer.Stats.Frequency = 10
                    Timer_MccrpTimer.Enabled = True
                    ' The run starts as passed. The tick handler reads this value at the end to
                    ' choose the pass or fail text and colour.
                    UcTestResult1.merstatus = EResultStatus.ResultStatus_PASSED
                End If

                AxXTgToolbar.pbProgressBar.Enabled = True
                lblTestStatus.Visible = True
                AxXTgToolbar.lblStadard.Visible = False
                Me.Cursor = Cursors.Default
                Me.Refresh()

            End If
        Catch exp As GasFlowAnalyzerException
            ' All three catches log the stack trace with the current local time and rethrow with
            ' Throw, so the original exception and its stack reach the caller.
            LogClass.LogMessages(Me, "Exception while saying the test as NA." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + exp.StackTrace, Common.EnumMessageType.ERROR)
            Throw
        Catch eX As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + eX.StackTrace, Common.EnumMessageType.ERROR)
            Throw
        Catch expx As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + expx.StackTrace, Common.EnumMessageType.ERROR)
            Throw
        Finally
            ' Put back here because the WaitCursor set above would otherwise stay on when an
            ' exception ends the method early.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the zeroing command for the current test. The test type, the connected device and
    ''' the toolbar selection decide between a device mode code ("2", "H", "L", "F" or a translated
    ''' O2 name) and only marking that automatic reminders are wanted.
    ''' </summary>
    Public Sub Zeroing() Implements ITestGuideView.Zeroing
        Dim zeroMode As String = testGuidePresenterObject.LoadControls(ITestElementobj)
        customValueObject = customValuesViewObj
        ' Sends a manual command only when the toolbar holds a selection or the preference mode is
        ' "Manual" in any letter case. The VTMobile check at the end runs regardless of this
        ' condition.
        If ToolbarView.SelectedZeroMode IsNot Nothing OrElse String.Equals(zeroMode, "Manual", StringComparison.OrdinalIgnoreCase) Then
            If (ITestElementobj.TestID = Common.PlugInConstants.FullBreadthParameterTestId Or ITestElementobj.TestID = Common.PlugInConstants.ContinuosFlowTestId) Then
                ' On VTPlus the toolbar selection is passed through unchanged. Without a
                ' selection, a "Manual" preference falls back to mode "2".
                If testGuidePresenterObject.DeviceConnected = "VTPlus" Then
                    If ToolbarView.SelectedZeroMode IsNot Nothing Then
                        AxXTgToolbar_ZeroingMode("Manual", ToolbarView.SelectedZeroMode)
                    ElseIf zeroMode.ToUpper = "Manual".ToUpper Then
                        AxXTgToolbar_ZeroingMode("Manual", "2")
                    End If
                Else
                    If ToolbarView.SelectedZeroMode IsNot Nothing Then
                        ' Both sides are translated the same way, so the O2 sensor choice is
                        ' recognised in any language. Every other selection becomes mode "2".
                        If commonClassObject.LanguageSet.Translate("VTPlus", ToolbarView.SelectedZeroMode) <> commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor") Then
                            AxXTgToolbar_ZeroingMode("Manual", "2")
                        Else
                            AxXTgToolbar_ZeroingMode("Manual", commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor"))
                        End If
                    ElseIf zeroMode.ToUpper = "Manual".ToUpper Then
                        AxXTgToolbar_ZeroingMode("Manual", "2")
                    End If
                    ' Sets the flag used by mccrpTimer_Timer to call AutomaticRemainder every
                    ' remainderTime ticks.
                    If zeroMode.ToUpper = "Automatic Reminder".ToUpper Or zeroMode.ToUpper = "Automatic".ToUpper Then
                        isAutomaticRemainder = True
                    End If
                End If
            ElseIf ITestElementobj.TestID = Common.PlugInConstants.LeakTestId Then
                Dim pressurePortZeroMode As String = ""
                ' Finds the display name of the pressure-port list entry whose ID equals the saved
                ' SetValue. If several match, the last one wins. If none match, the name stays
                ' empty.
                For i As Integer = 0 To customValueObject.PreferenceObject.VentilatorTestSettings.Common.PressurePort.ListValue.Length - 1
                    Dim objListValue As Object = customValueObject.PreferenceObject.VentilatorTestSettings.Common.PressurePort.ListValue(i)
                    If objListValue.ListValueID = customValueObject.PreferenceObject.VentilatorTestSettings.Common.PressurePort.SetValue Then
                        pressurePortZeroMode = customValueObject.PreferenceObject.VentilatorTestSettings.Common.PressurePort.ListValue(i).DisplayName
                    End If
                Next
                ' The name is translated, and compared with "High", "Low" and "Airway" translated
                ' the same way. Any other result sends no zeroing command.
                pressurePortZeroMode = commonClassObject.LanguageSet.Translate("VTPlus", pressurePortZeroMode)
                If testGuidePresenterObject.DeviceConnected = "VTPlus" Then
                    ' When either value is Nothing, the ElseIf below still sends "2" for a
                    ' "Manual" preference. A port name outside High, Low and Airway sends nothing.
                    If pressurePortZeroMode IsNot Nothing AndAlso ToolbarView.SelectedZeroMode IsNot Nothing Then
                        If pressurePortZeroMode = commonClassObject.LanguageSet.Translate("VTPlus", "High") Then
                            AxXTgToolbar_ZeroingMode("Manual", "H")
                        ElseIf pressurePortZeroMode = commonClassObject.LanguageSet.Translate("VTPlus", "Low") Then
                            AxXTgToolbar_ZeroingMode("Manual", "L")
                        ElseIf pressurePortZeroMode = commonClassObject.LanguageSet.Translate("VTPlus", "Airway") Then
                            AxXTgToolbar_ZeroingMode("Manual", "F")
                        End If
                    ElseIf zeroMode.ToUpper = "Manual".ToUpper Then
                        AxXTgToolbar_ZeroingMode("Manual", "2")
                    End If
                Else
                    ' On devices other than VTPlus, the leak test sends mode "2" for any toolbar
                    ' selection, whatever the port is.
                    If ToolbarView.SelectedZeroMode IsNot Nothing Then
                        AxXTgToolbar_ZeroingMode("Manual", "2")
                    End If
                    If zeroMode.ToUpper = "Automatic Reminder".ToUpper Then
                        isAutomaticRemainder = True
                    End If
                End If
            End If
        End If
        ' Sets the reminder for VTMobile whenever the preference is "Automatic Reminder" and
        ' nothing is selected in the toolbar. That combination never passes the outer condition
        ' above.
        If testGuidePresenterObject.DeviceConnected = "VTMobile" Then
            If zeroMode.ToUpper = "Automatic Reminder".ToUpper And ToolbarView.SelectedZeroMode Is Nothing Then
                isAutomaticRemainder = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' To keep track of time.
    ''' </summary>
    ''' <param name="Milliseconds"></param>
    ''' <remarks></remarks>
    Private Sub mccrpTimer_Timer(ByVal Milliseconds As Integer) Handles Timer_MccrpTimer.Timer
        ' Runs once per timer tick. It restarts a stopped run, ends the test when the elapsed
        ' seconds reach the duration, and otherwise advances the clock and the zeroing reminder.
        Try
            ' A tick that arrives while no run is active starts the next run through NextStart. It
            ' also sets the flag that freezes iSecondsElapsed below.
            If Not isRunning Then
                isSuccessiveAutoAdvanceTestStarted = True
                NextStart()
                testPresenterObject.TranslateTestStatus()
                lblTestStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                lblTestStatus.Visible = True
            End If
            ' The comparison happens before the increment. With iTestDuration = 60, the 60th tick
            ' raises the count to 60 and the 61st tick ends the test.
            If (iTestDuration = iSecondsElapsed) Then
                ' A zero duration matches at the first tick, but this guard skips the ending. The
                ' count then rises past zero, so the test never ends here.
                If iTestDuration > 0 Then
                    AxXTgToolbar.pbProgressBar.Enabled = False
                    AxXTgToolbar.pbProgressBar.Visible = False
                    AxXTgToolbar.lblStadard.Visible = True
                    tmrGetDeviceData.Enabled = False
                    ResetTestGuide()

                    AxXTgToolbar.TBarBTnNext.Enabled = True
                    AxXTgToolbar.TBarBTnNext.Image = My.Resources.right_arrow
                    If (UcTestResult1.merstatus = EResultStatus.ResultStatus_PASSED) Then
                        AxXTgToolbar.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20973::Test Passed")
                        lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20973::Test Passed")
                        lblTestStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        SetBGColor(4)
                    ElseIf (UcTestResult1.merstatus = EResultStatus.ResultStatus_FAILED) Then
                        AxXTgToolbar.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                        lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                        lblTestStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        SetBGColor(3)
                    End If
                    ' A True group status is recorded as FAILED and False as PASSED. The string
                    ' form of that status goes with TestGuide_StopTest.
                    Dim groupStatus As Boolean = UcTestResult1.GetStatus()
                    Me.Refresh()
                    If groupStatus Then
                        TestResultView.resultStatus = EResultStatus.ResultStatus_FAILED
                    Else
                        TestResultView.resultStatus = EResultStatus.ResultStatus_PASSED
                    End If
                    RaiseEvent TestGuide_StopTest(CStr(TestResultView.resultStatus))
                    lblTestStatus.Visible = True
                    ' Runs after the stop event and before the presenter's StopTest, so the
                    ' automatic stop and the filter-stop flag are in place when the presenter
                    ' stops.
                    StopTest_Automatic(True)
                    VT305FilteringOption.FilterSettingStopStatus = True

                    testGuidePresenterObject.StopTest()
                    ' Continues to the next test only if this one passed and auto-advance is on. A
                    ' failure or manual mode ends the sequence and clears autoAdv and totalCount.
                    If UcTestResult1.merstatus = EResultStatus.ResultStatus_PASSED And autoAdv Then

                        totalCount = totalCount - 1
                        AutoAdvanceTag = True
                        lblTestStatus.Visible = False
                        RaiseEvent AutoAdvance()
                        ' Handlers of AutoAdvance run synchronously. If they start a new run, Stop
                        ' and Start are enabled again for it.
                        If isRunning Then
                            AxXTgToolbar.TBarBtnStop.Enabled = True
                            AxXTgToolbar.TBarBtnStop.Image = My.Resources.Stop_Sel
                            AxXTgToolbar.TBarBtnStart.Enabled = True
                            AxXTgToolbar.TBarBtnStart.Image = My.Resources.Start_dis
                        End If
                    Else
                        lblTestStatus.Visible = True
                        totalCount = 0
                        AutoAdvanceTag = False
                        autoAdv = False
                        ' The message box is modal, so this tick handler waits here until the user
                        ' dismisses it. The cleanup below runs afterwards.
                        MessageBox.Show(gtranslateobj.Translate("VTPlus", "20970::Test completed."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
                        TestResultView.counterPopUp = 0
                        TestResultView.messagePopped = False
                        If TestResultView.frmInvalidParamInfo IsNot Nothing Then
                            TestResultView.frmInvalidParamInfo.Close()
                            TestResultView.frmInvalidParamInfo.Dispose()
                        End If
                        SetDisplayMode(FullScreenDisplayMode.Windowed)
                        fullscreenCheck = False
                        cmbSelectGraph.Visible = False
                        btnFullScreenView.Visible = False
                    End If
                    ' Leaving here skips the increment, the time update and the reminder on the
                    ' tick that ends the test.
                    Exit Sub
                End If
            End If
            ' While the successive-auto-advance flag is set, the count stays put. The display and
            ' the reminder still update every tick.
            If Not isSuccessiveAutoAdvanceTestStarted Then
                iSecondsElapsed += 1
            End If
            UpdateTime(iSecondsElapsed)
            ' The counter rises once per tick, and AutomaticRemainder runs when it equals
            ' remainderTime before the counter resets. For example, 300 gives a call on every
            ' 300th tick, about five minutes. A remainderTime of zero or below never matches once
            ' the counter passes it.
            If isAutomaticRemainder Then
                remainderTimer += 1
                If remainderTimer = remainderTime Then
                    AutomaticRemainder()
                    remainderTimer = 0
                End If
            End If
        Catch Exceptionx As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + Exceptionx.StackTrace, Common.EnumMessageType.ERROR)
            Throw
        Catch eX As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + eX.StackTrace, Common.EnumMessageType.ERROR)
            Throw
        Catch expx As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + expx.StackTrace, Common.EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Filtering of new test
    ''' </summary>
    ''' <param name="stopTestExecution"></param>
    ''' <remarks></remarks>
    Public Sub AxXTgToolbar_FilterStopNewTest(ByRef stopTestExecution As Boolean) Handles AxXTgToolbar.FilterStopNewTest
    End Sub

End Class
