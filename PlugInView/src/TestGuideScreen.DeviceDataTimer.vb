' Polls a measuring device on a form timer, appending each batch of received bytes to the byte
' list held by the device configuration object, and treats 25 empty polls in a row as a
' communication failure. On failure it stops every timer, closes the port, resets the toolbar to a
' failed-test state and reports the error. StartTimer, StopTimer, GetData and GetDeviceData switch
' the poll timer on or off and hand over the configuration object that each tick reads, so
' deviceConfigObj must be assigned before the first tick. AutoAdvEvent and NextStart prepare and
' start the one-second auto-advance timer, and keyboard shortcuts call the same toolbar handlers
' as the buttons. The write-only properties push label text into the toolbar and into the
' min/max/average view.
#Region "Imports"
Imports PlugInPresenter

Imports DeviceAccess.DeviceConfiguration

Imports Common
Imports Common.PlugInConstants
Imports System.Globalization
Imports System.Runtime.InteropServices

Imports ansurCore


Imports AnsurLng


Imports AnsurTypeLib


Imports PlugInDTO

#End Region

Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.ITestGuideView

    'for autoadvance events

    Private Sub tmrGetDeviceData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrGetDeviceData.Tick
        ' While StopCheck is set the tick does nothing at all. The timer keeps its current Enabled
        ' state, so the poll resumes on its own once StopCheck is cleared.
        If Not StopCheck Then
            Try
                ' The timer is switched off for the duration of the handler because a modal
                ' message box keeps pumping messages and would otherwise let further ticks run
                ' inside this one. The Finally block decides whether the timer comes back on.
                tmrGetDeviceData.Enabled = False
                ' Marks a read as in progress for the rest of the form; it is cleared on every
                ' exit path in the Finally block.
                comReadstatus = True
                ' A read is attempted only when the port is open and the shared
                ' mfStartReceivingData flag is set. In any other case nothing is read and no retry
                ' is counted, and the Finally block re-enables the timer for the next tick.
                If deviceConfigObj.commPortObj.IsOpen And PlugInConstants.mfStartReceivingData Then
                    ' timerStatus latches on the first data tick of a run, so Timer2 is started
                    ' once per run and not on every poll.
                    If Not timerStatus Then
                        ' For a successive auto-advance test, both elapsed-time counters are set
                        ' back to -1 before its first data. The flag is then cleared so this reset
                        ' happens only once per test.
                        If isSuccessiveAutoAdvanceTestStarted Then
                            iSecondsElapsed = -1
                            UCFullScreen.ElapsedTime = -1
                            isSuccessiveAutoAdvanceTestStarted = False
                        End If
                        timerStatus = True
                        'Code for by passing the Stop functionality in case of communication error and initiate for the repote
                        Timer2.Enabled = True
                    End If
                    ' The VT Mobile branch reads no bytes here and only hands the port over as
                    ' EventCommObj if none is set yet. For this device the empty-list check below
                    ' therefore depends on RefStByteList being filled by other code.
                    If deviceConfigObj.bVTMobile = True Then
                        If deviceConfigObj.EventCommObj Is Nothing Then
                            deviceConfigObj.EventCommObj = deviceConfigObj.commPortObj
                        End If
                    Else
                        nbytes = deviceConfigObj.commPortObj.BytesToRead
                        ' The array bound is nbytes - 1 because VB takes the upper index, not the
                        ' length, so the array has exactly nbytes elements. With 0 bytes waiting
                        ' the array is empty.
                        Dim myByte(nbytes - 1) As Byte
                        deviceConfigObj.ElapsedTime = UCFullScreen.ElapsedTime
                        deviceConfigObj.commPortObj.Read(myByte, 0, nbytes)
                        ' Bytes accumulate across ticks; this code never clears the list on
                        ' success, only in StartTimer and on failure.
                        deviceConfigObj.RefStByteList.AddRange(myByte)
                    End If

                    ' The elapsed time is stored again here so both the VT Mobile and the serial
                    ' branch leave the current value in the configuration object.
                    deviceConfigObj.ElapsedTime = UCFullScreen.ElapsedTime
                    ' An empty list counts as one failed poll, and only consecutive failures add
                    ' up. At the 50 ms interval set by GetData, 25 failures means at least about
                    ' 1.25 seconds without any data.
                    If deviceConfigObj.RefStByteList.count = 0 Then
                        retryCount += 1
                        If retryCount >= 25 Then
                            ' Failure path: the poll timer, the auto-advance timer and Timer2 are
                            ' all stopped before the device is told to stop, so no tick runs
                            ' against a closed port.
                            tmrGetDeviceData.Stop()
                            tmrGetDeviceData.Enabled = False
                            Me.Timer_MccrpTimer.Enabled = False
                            Timer2.Stop()
                            Timer2.Enabled = False
                            deviceConfigObj.onstop()
                            ' The port is left open for a VT305; every other device's port is
                            ' closed here.
                            If DeviceConnectedName <> "VT305" Then deviceConfigObj.commPortObj.close()
                            ' Clearing the list means the next run starts its empty-poll count
                            ' from an empty buffer.
                            deviceConfigObj.RefStByteList.clear()
                            Me.AxXTgToolbar.Enabled = True
                            btnFullScreenView.Visible = False
                            Me.AxXTgToolbar.pbProgressBar.Visible = False
                            AxXTgToolbar.lblStadard.Visible = True
                            AxXTgToolbar.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20969::Test execution failed.")
                            Me.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20969::Test execution failed.")

                            ' The toolbar is put back into an idle state: Stop and Next are
                            ' disabled, Start is enabled again, and the progress bar is hidden
                            ' behind the standard label.
                            EnableTBar(True)
                            AxXTgToolbar.TBarBtnStop.Enabled = False
                            Me.AxXTgToolbar.TBarBtnStop.Image = My.Resources.Resources.Stop_dis
                            AxXTgToolbar.TBarBtnStart.Enabled = True
                            AxXTgToolbar.TBarBtnStart.Image = My.Resources.Resources.Start
                            AxXTgToolbar.TBarBTnNext.Image = My.Resources.Resources.right_arrow_dis
                            AxXTgToolbar.TBarBTnNext.Enabled = False
                            SetBGColor(3)
                            ' The error box appears only when isRunning is True. Its answer is
                            ' kept in MsgOk for the Finally block; without the box MsgOk is set
                            ' to OK so the Finally block still leaves the timer off.
                            If isRunning Then MsgOk = MessageBox.Show(gtranslateobj.Translate("VTPlus", "20966::Error while communicating to the device."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0)
                            If Not isRunning Then MsgOk = DialogResult.OK

                            If fullscreenCheck Then UCFullScreen_ExitFullScreen()
                            Me.Cursor = Cursors.Default
                            ' Exit Sub still runs the Finally block, which reads the MsgOk value
                            ' set just above.
                            Exit Sub
                        End If
                    Else
                        ' Any data at all resets the counter. For example, 24 empty polls followed
                        ' by one with bytes start the count again from 0.
                        retryCount = 0
                    End If


                End If

            Catch ex As GasFlowAnalyzerException
                ' All three handlers log the same text and swallow the exception. Because MsgOk is
                ' not OK in this case, the Finally block re-enables the timer, so a lasting error
                ' is logged again on every tick.
                LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Catch ex As COMException
                LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Catch ex As Exception
                LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Finally
                'Message box is clicked 
                If MsgOk = DialogResult.OK Then
                    ' Only an OK in MsgOk, set by the failure path, leaves the timer off, and MsgOk is then
                    ' reset so a later run does not inherit that answer. Every other outcome, a
                    ' caught exception included, re-enables the timer so the read is tried again
                    ' on the next tick.
                    tmrGetDeviceData.Enabled = False
                    MsgOk = DialogResult.None
                Else
                    tmrGetDeviceData.Enabled = True
                End If
                ' Cleared on success, failure and exception alike, so other code never sees a read
                ' stuck in progress.
                comReadstatus = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Handles the toolbar's stop event. It halts polling and the auto-advance timer and hides the
    ''' full-screen and graph controls. It neither closes the port nor clears the byte list, and
    ''' Timer2 keeps its current state.
    ''' </summary>
    Sub StopTimer() Handles AxXTgToolbar.StopTimer
        tmrGetDeviceData.Stop()
        tmrGetDeviceData.Enabled = False
        btnFullScreenView.Visible = False
        cmbSelectGraph.Visible = False
        If Me.Timer_MccrpTimer IsNot Nothing Then Me.Timer_MccrpTimer.Enabled = False
    End Sub
    Sub StartTimer() Handles AxXTgToolbar.StartTimer
        ' Stale bytes from an earlier run are cleared first, so they are not taken as fresh data
        ' by the empty-list check in the tick.
        deviceConfigObj.RefStByteList.clear()
        ' A 1 ms interval asks the timer to tick as often as it can; a Windows Forms timer cannot
        ' tick faster than its system resolution allows.
        tmrGetDeviceData.Interval = 1
        tmrGetDeviceData.Enabled = True
        ' EventCommObj is taken from the port the same way as in the VT Mobile branch of the tick,
        ' and only if none is set yet.
        If deviceConfigObj.EventCommObj Is Nothing Then
            deviceConfigObj.EventCommObj = deviceConfigObj.commPortObj
        End If
        tmrGetDeviceData.Start()
        btnFullScreenView.Visible = True
        cmbSelectGraph.Visible = True
        ' The auto-advance timer may not exist yet, because AutoAdvEvent creates it, which is why
        ' it is checked for Nothing here and in StopTimer.
        If Me.Timer_MccrpTimer IsNot Nothing Then Me.Timer_MccrpTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' Sets the fixed 50 ms poll rate and stores the configuration object that every later tick
    ''' reads. The parameter is typed Object, so its conversion to the field's type happens only at
    ''' run time.
    ''' </summary>
    Public Sub GetData(ByVal Deviceconfig As Object)
        tmrGetDeviceData.Interval = 50 ' read rawdata from device at static interval.
        tmrGetDeviceData.Enabled = True
        deviceConfigObj = Deviceconfig
    End Sub

    Public Sub GetDeviceData(ByVal deviceConfig As DeviceAccess.DeviceConfiguration) Implements ITestGuideView.GetDeviceData

        ' A VT305 is not polled by this timer, so its timer is switched off; every other device is
        ' polled at whatever interval is currently set. In both cases the Stop button is enabled.
        If bVT305 Then
            tmrGetDeviceData.Enabled = False

        Else
            tmrGetDeviceData.Enabled = True
        End If

        Me.AxXTgToolbar.TBarBtnStop.Enabled = True
        Me.AxXTgToolbar.TBarBtnStop.Image = My.Resources.Resources._Stop
        deviceConfigObj = deviceConfig
    End Sub

    ''' <summary>
    ''' Sets the Abort label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property AbortLabel() As String Implements PlugInPresenter.ITestGuideView.AbortLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblAbort.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the NA label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property NALabel() As String Implements PlugInPresenter.ITestGuideView.NALabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblNA.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Next label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property NextLabel() As String Implements PlugInPresenter.ITestGuideView.NextLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblNext.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Pause label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property PauseLabel() As String Implements PlugInPresenter.ITestGuideView.PauseLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblPauseResume.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Previous label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property PreviousLabel() As String Implements PlugInPresenter.ITestGuideView.PreviousLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblPrev.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Skip label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property SkipLabel() As String Implements PlugInPresenter.ITestGuideView.SkipLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblSkip.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Start label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property StartLabel() As String Implements PlugInPresenter.ITestGuideView.StartLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblStart.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Stop label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property StopLabel() As String Implements PlugInPresenter.ITestGuideView.StopLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblStop.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Test Status label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property TestStatusLabel() As String Implements PlugInPresenter.ITestGuideView.TestStatusLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.lblTestStatus.Text = value
            ' The form's own status label is kept equal to the toolbar's; the failure path in the
            ' tick writes both in the same way.
            Me.lblTestStatus.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Tools label property of the <see cref="ToolbarView"/>.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public WriteOnly Property ToolsLabel() As String Implements PlugInPresenter.ITestGuideView.ToolsLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.LblTools.Text = value
        End Set
    End Property

    Public WriteOnly Property TestguideTitle() As String Implements PlugInPresenter.ITestGuideView.TestguideTitle
        Set(ByVal value As String)
            ' The value becomes the form's caption.
            Me.Text = value
        End Set
    End Property

    Public Sub AutoAdvEvent()
        Try
            ' Each call replaces the auto-advance timer with a new one. The new timer is kept
            ' disabled while the toolbar is prepared and is only enabled in the last step.
            Timer_MccrpTimer = New ccrpTimers6.ccrpTimer
            Timer_MccrpTimer.Enabled = False

            Dim toolbarObj As New ToolbarView
            ' isRunning is true only while the toolbar is disabled and the min/max/avg view is
            ' initialized for iTestDuration. It is false again when this method returns.
            isRunning = True
            EnableTBar(False)
            UcMinMAxAvg1.Initialize(iTestDuration)

            Me.AxXTgToolbar.TBarBTnNext.Image = My.Resources.Resources.right_arrow_dis
            Me.AxXTgToolbar.TBarBTnNext.Enabled = False
            Me.AxXTgToolbar.TBarBtnStart.Image = My.Resources.Resources.Start_dis
            Me.AxXTgToolbar.TBarBtnStart.Enabled = False
            isRunning = False
            Timer_MccrpTimer.Enabled = True
        Catch expn As GasFlowAnalyzerException
            ' Each failure is logged and then rethrown, so the caller must handle it.
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & expn.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMexcep As COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMexcep.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub
    Public Sub NextStart()
        'Raises the test starting event to do 
        'some other things (other than the event occured when Test START button is clicked)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' isRunning is read right after this event is raised, so its value at that point
            ' decides between starting the run and showing the failed status.
            RaiseEvent TestGuide_StartingTest(defaultresultobj, testGuidePresenterObject.DeviceConnected)
            If isRunning Then
                If IsAutomaticTrendEnabled Then
                    UCFullScreen.IsAutomaticTrendEnabled = True
                    UCFullScreen.UCxfvmMenu_StartTrend("AutoAdvanceEvent")
                End If
                testPresenterObject.TranslateTestStatus()
                iSecondsElapsed = 0
                If Me.Timer_MccrpTimer IsNot Nothing Then
                    ' Sets a one-second interval for the auto-advance timer. The result status
                    ' starts as OK when the run begins.
                    Me.Timer_MccrpTimer.Interval = 1000
                    Me.Timer_MccrpTimer.Stats.Frequency = 10
                    Me.Timer_MccrpTimer.Enabled = True
                    UcTestResult1.merstatus = EResultStatus.RESULT_OK
                End If

                Me.AxXTgToolbar.pbProgressBar.Enabled = True
                Me.AxXTgToolbar.pbProgressBar.Visible = True
                AxXTgToolbar.lblStadard.Visible = False
                Cursor.Current = Cursors.Default
            Else
                ' When the run does not start, only the form's status label gets the failure text;
                ' the toolbar is left as it was.
                lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20969::Test execution failed.")
            End If
            Me.Cursor = Cursors.Default
        Catch expn As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & expn.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMexcep As COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMexcep.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' These menu-item labels belong to the toolbar's zero-calibration menu, one property for each
    ''' item.
    ''' </summary>
    Public WriteOnly Property ManualZeroLabel() As String Implements PlugInPresenter.ITestGuideView.ManualZeroLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.AToolStripMenuItem.Text = value
        End Set
    End Property
    Public WriteOnly Property ZeroAllLabel() As String Implements PlugInPresenter.ITestGuideView.ZeroAllLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.ZeroAllToolStripMenuItem.Text = value
        End Set
    End Property
    Public WriteOnly Property ZeroCalibrationO2SensorLabel() As String Implements PlugInPresenter.ITestGuideView.ZeroCalibrationO2SensorLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.ZeroCalibrationO2SensorToolStripMenuItem.Text = value
        End Set
    End Property
    Public WriteOnly Property ZeroFlowLabel() As String Implements PlugInPresenter.ITestGuideView.ZeroFlowLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.ZeroFlowToolStripMenuItem.Text = value
        End Set
    End Property
    Public WriteOnly Property ZeroHighPressureLabel() As String Implements PlugInPresenter.ITestGuideView.ZeroHighPressureLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.ZeroHighPressureToolStripMenuItem.Text = value
        End Set
    End Property
    Public WriteOnly Property ZeroLowPressureLabel() As String Implements PlugInPresenter.ITestGuideView.ZeroLowPressureLabel
        Set(ByVal value As String)
            Me.AxXTgToolbar.ZeroLowPressureToolStripMenuItem.Text = value
        End Set
    End Property
    ''Minimum and maximum view
    Public WriteOnly Property AutoZeroTitle() As String Implements PlugInPresenter.ITestGuideView.AutoZeroTitle
        Set(ByVal value As String)
            Me.UcMinMAxAvg1.lblAutoZerolabel.Text = value
        End Set
    End Property
    Public WriteOnly Property CorrectionModeTitle() As String Implements PlugInPresenter.ITestGuideView.CorrectionModeTitle
        Set(ByVal value As String)
            Me.UcMinMAxAvg1.lblCorrectionMode.Text = value
        End Set
    End Property
    Public WriteOnly Property ElapsedTimeTitle() As String Implements PlugInPresenter.ITestGuideView.ElapsedTimeTitle
        Set(ByVal value As String)
            Me.UcMinMAxAvg1.lblElapsedTimeLabel.Text = value
        End Set
    End Property
    Public WriteOnly Property MaximumValueTitle() As String Implements PlugInPresenter.ITestGuideView.MaximumValueTitle
        Set(ByVal value As String)
            Me.UcMinMAxAvg1.lblMaximumValue.Text = value
        End Set
    End Property
    Public WriteOnly Property MinimumValueTitle() As String Implements PlugInPresenter.ITestGuideView.MinimumValueTitle
        Set(ByVal value As String)
            Me.UcMinMAxAvg1.lblMinimumValue.Text = value
        End Set
    End Property
    Public WriteOnly Property RemainingTimeTitle() As String Implements PlugInPresenter.ITestGuideView.RemainingTimeTitle
        Set(ByVal value As String)
            Me.UcMinMAxAvg1.lblRemainTimeLabel.Text = value
        End Set
    End Property
    Public WriteOnly Property FlowPortTitle() As String Implements PlugInPresenter.ITestGuideView.FlowPortTitle
        Set(ByVal value As String)
            Me.UcMinMAxAvg1.lblFlowPort.Text = value
            ' For a leak test the given text is replaced by a fixed, untranslated label. This
            ' depends on TestID being set before this property is assigned.
            If TestID = Common.PlugInConstants.LeakTestId Then Me.UcMinMAxAvg1.lblFlowPort.Text = "Pressure Port:"
        End Set
    End Property

    'Handles the keydown enent of the form.When Start button is active,user can press F9 to start a test. 
    Private Sub TestGuideScreen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each shortcut works only while the matching toolbar button is enabled, so the keyboard
        ' can never do more than the buttons allow: F9 starts, Ctrl+E stops, Esc aborts, Ctrl+B
        ' goes back, Ctrl+N goes forward, Ctrl+A marks NA and Ctrl+K skips.
        If e.KeyCode = Keys.F9 Then
            If AxXTgToolbar.TBarBtnStart.Enabled = True Then
                AxXTgToolbar_StartNewTest()
            End If
        ElseIf e.Control And e.KeyCode = Keys.E Then
            ' Full-screen view is left first, so the toolbar changes made after the stop apply to
            ' the normal view.
            If fullscreenCheck Then UCFullScreen_ExitFullScreen()
            If AxXTgToolbar.TBarBtnStop.Enabled = True Then
                Call AxXTgToolbar_StopNewTest(StopCheck)
                AxXTgToolbar.lblStadard.Visible = True
                AxXTgToolbar.pbProgressBar.Enabled = False
                AxXTgToolbar.pbProgressBar.Visible = False
                lblTestStatus.Visible = True
                AxXTgToolbar.lblStadard.Visible = True
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' In full screen, Esc only leaves full screen; it aborts the test only from the normal
            ' view.
            If fullscreenCheck = False Then
                If (AxXTgToolbar.TBarBtnAbort.Enabled = True) Then
                    Call AxXTgToolbar_AbortNewTest()
                End If
            Else
                If fullscreenCheck Then UCFullScreen_ExitFullScreen()
            End If
        ElseIf e.Control And e.KeyCode = Keys.B Then
            If AxXTgToolbar.TBarBtnPrev.Enabled = True Then
                Call AxXTgToolbar_PreviousNewTest()
            End If
        ElseIf e.Control And e.KeyCode = Keys.N Then
            If AxXTgToolbar.TBarBTnNext.Enabled = True Then
                Call AxXTgToolbar_NextNewTest()
            End If
        ElseIf e.Control And e.KeyCode = Keys.A Then
            If AxXTgToolbar.TBarBtnNA.Enabled = True Then
                Call AxXTgToolbar_NANewTest()
            End If
        ElseIf e.Control And e.KeyCode = Keys.K Then
            If AxXTgToolbar.TBarBtnSkip.Enabled = True Then
                AxXTgToolbar_SkipTest()
            End If
        End If

    End Sub




    ''' <summary>
    ''' Next is first enabled and then at once disabled again if a run is active. In the end, while
    ''' running, Next stays disabled; when idle, Next is enabled and Stop is disabled.
    ''' </summary>
    Public Sub EnableNextButton()
        Me.AxXTgToolbar.TBarBTnNext.Enabled = True
        Me.AxXTgToolbar.TBarBTnNext.Image = My.Resources.Resources.right_arrow
        If isRunning = True Then
            Me.AxXTgToolbar.TBarBTnNext.Enabled = False
            Me.AxXTgToolbar.TBarBTnNext.Image = My.Resources.Resources.right_arrow_dis
        Else
            Me.AxXTgToolbar.TBarBtnStop.Enabled = False
            Me.AxXTgToolbar.TBarBtnStop.Image = My.Resources.Resources.Stop_dis
        End If
    End Sub

    Public Sub SetStatus()
        Dim currentStatusval As Boolean
        ' A True status from the result control maps to a failed result and False to a passed one.
        ' The value is stored in the shared TestResultView.resultStatus before the stop event
        ' carries it on.
        currentStatusval = UcTestResult1.GetStatus()
        If currentStatusval = True Then
            TestResultView.resultStatus = EResultStatus.RESULT_NOK
        Else
            TestResultView.resultStatus = EResultStatus.RESULT_OK
        End If
        RaiseEvent TestGuide_StopTest(TestResultView.resultStatus)
    End Sub

    Private Sub btnFullScreenView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFullScreenView.Click
        SetDisplayMode(FullScreenDisplayMode.FullScreen)
        ' fullscreenCheck is what Esc, Ctrl+E and the tick's failure path check to decide whether
        ' they must leave full screen first.
        fullscreenCheck = True

    End Sub

    Private Sub TestGuideScreen_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        ' While StopCheck is set, which also makes the poll tick do nothing, clicks on the form,
        ' the result control or the waveform only show a wait message.
        If StopCheck = True Then
            MessageBox.Show("Pls wait")
        End If
    End Sub
    Private Sub UcTestResult1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UcTestResult1.MouseClick
        If StopCheck = True Then
            MessageBox.Show("Pls wait")
        End If
    End Sub

    Private Sub UCWaveform_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UCWaveform.MouseClick
        If StopCheck = True Then
            MessageBox.Show("Pls wait")
        End If
    End Sub


End Class
