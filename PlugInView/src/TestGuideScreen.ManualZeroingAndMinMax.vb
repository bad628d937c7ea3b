' Partial form code that walks the user through manual sensor zeroing and calibration, and keeps
' the min/max/average panel and toolbar in step with the running test. The zeroing steps are a
' chain of non-modal prompt forms. Each OK click re-enters the click handler with the form's
' optSelected value, which sends the presenter zeroing commands and then shows the next prompt.
' Other members forward child-control events, show the filtering dialog while its data timer is
' paused, lay out the min/max panel for the chosen ports and test type, and reset the screen when
' a test fails.
Imports System.Text
Imports System.Resources
Imports System.Threading
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports Common.ErrorKeys
Imports Common
Imports PlugInDTO
Imports Graph
Imports PlugInPresenter
Imports DeviceAccess


Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements ITestGuideView

#Region "Variable Declartion"

#End Region

#Region "ManualZeroing"

    ''' <summary>
    ''' Handles OK on the current manual-zeroing prompt; opt is that prompt's optSelected value.
    ''' manualZeroEventForm is a WithEvents field, so assigning a new form to it moves this Handles
    ''' subscription to the new form. Only the newest prompt's clicks reach here. Every case needs
    ''' retryCount below 5 (0 to 4); at 5 or more an OK click does nothing.
    ''' </summary>
    Private Sub manualZeroEventForm_okClickHandle(ByVal opt As String) Handles manualZeroEventForm.okClickHandle
        Try
            ' The "SensorMess" cases form a three-step sequence. Each one sets the next prompt's
            ' optSelected to the next case label: 1 leads to 2, and 2 leads to 3.
            Select Case opt
                Case "SensorMess1"
                    ' The three sensor steps are skipped entirely when the presenter reports the
                    ' "VT305" device name, so that device never sees these prompts.
                    If testGuidePresenterObject.DeviceConnected <> "VT305" Then
                        If retryCount < 5 Then
                            Dim str As New StringBuilder
                            str.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20950::Connect the High-Flow Sensor and then apply dry air (20.9 % oxygen) at 10 lpm to"))
                            str.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20978::either side of the sensor and click OK."))
                            ' The first step sends nothing to the device. It only replaces the
                            ' prompt with the instructions for the dry-air step and points it at
                            ' "SensorMess2".
                            manualZeroEventForm = New frmManualZeroing
                            manualZeroEventForm.rtbZeroMessage.Text = str.ToString
                            manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor")
                            manualZeroEventForm.optSelected = "SensorMess2"
                            manualZeroEventForm.BringToFront()
                            manualZeroEventForm.TopMost = True
                            ' Nudges OK 5 pixels right and hides Cancel, so this prompt offers
                            ' only OK.
                            manualZeroEventForm.btnOK.Location = New System.Drawing.Point(manualZeroEventForm.btnOK.Location.X + 5, manualZeroEventForm.btnOK.Location.Y)
                            manualZeroEventForm.btnCancel.Visible = False
                            manualZeroEventForm.Show()
                            Refresh()
                        End If
                    End If
                Case "SensorMess2"
                    If testGuidePresenterObject.DeviceConnected <> "VT305" Then
                        If retryCount < 5 Then
                            ' Sets the shared flag before zeroing starts, so code reading it
                            ' during the zero sees a manual zero in progress.
                            DeviceCommunication.IsManualZeroStarted = True
                            ' Sends the zero mode with the "O" argument; the later step uses "C".
                            ' StartZeroing must follow SetZeroingModeToDevice, because it runs
                            ' with the mode that was just set.
                            testGuidePresenterObject.SetZeroingModeToDevice(zeroMode, "O", isVTMobile)
                            testGuidePresenterObject.StartZeroing(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)
                            ' Stores 120 in the shared delay value before the wait screen opens,
                            ' so anything reading it during the wait sees that number.
                            PlugInConstants.delay = 120
                            wtScreen = New WaitScreen()
                            wtScreen.Owner = Me
                            wtScreen.Timer1.Enabled = True
                            wtScreen.Timer2.Enabled = True
                            ' ShowDialog blocks here until the wait screen closes. Its timers are
                            ' enabled beforehand and disabled afterwards, so they tick only while
                            ' the dialog is up.
                            wtScreen.ShowDialog()
                            wtScreen.Timer1.Enabled = False
                            wtScreen.Timer2.Enabled = False
                            wtScreen.Close()
                            ' If the screen was disposed during the wait, it stops here rather
                            ' than building a new prompt on a torn-down form.
                            If (autoDisposed) Then
                                Return
                            End If
                            ' Builds the 100 % oxygen prompt and points it at "SensorMess3" for
                            ' the final step.
                            manualZeroEventForm = New frmManualZeroing
                            manualZeroEventForm.rtbZeroMessage.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20951::Apply 100 % oxygen at 10 lpm and click OK.")
                            manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor")
                            manualZeroEventForm.optSelected = "SensorMess3"
                            manualZeroEventForm.BringToFront()
                            manualZeroEventForm.TopMost = True
                            manualZeroEventForm.Show()
                            Refresh()
                        End If
                    End If
                Case "SensorMess3"
                    If testGuidePresenterObject.DeviceConnected <> "VT305" Then
                        If retryCount < 5 Then
                            DeviceCommunication.IsManualZeroStarted = True
                            ' Same sequence as the second step, but with the "C" argument to the
                            ' zero-mode call.
                            testGuidePresenterObject.SetZeroingModeToDevice(zeroMode, "C", isVTMobile)
                            testGuidePresenterObject.StartZeroing(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)
                            PlugInConstants.delay = 120
                            wtScreen = New WaitScreen()
                            wtScreen.Owner = Me
                            wtScreen.Timer1.Enabled = True
                            wtScreen.Timer2.Enabled = True
                            wtScreen.ShowDialog()
                            wtScreen.Timer1.Enabled = False
                            wtScreen.Timer2.Enabled = False
                            wtScreen.Close()
                            If (autoDisposed) Then
                                Return
                            End If
                            ' Last step: no optSelected is set, so it ends the sequence. Like the
                            ' first prompt, it shows only OK.
                            Dim str As New StringBuilder
                            str.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20952::View the Oxygen measurment on the device when the calibration is complete and"))
                            str.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20953::verify that the O2 reading is 100 ±0.1 %"))
                            manualZeroEventForm = New frmManualZeroing
                            manualZeroEventForm.rtbZeroMessage.Text = str.ToString
                            manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor")
                            manualZeroEventForm.btnOK.Location = New System.Drawing.Point(manualZeroEventForm.btnOK.Location.X + 5, manualZeroEventForm.btnOK.Location.Y)
                            manualZeroEventForm.btnCancel.Visible = False
                            manualZeroEventForm.BringToFront()
                            manualZeroEventForm.TopMost = True
                            manualZeroEventForm.Show()
                            Refresh()
                        End If
                    End If

                ' The four "Zero… 1" cases behave identically. Unlike the sensor steps, they have
                ' no device-name check, pass the manualZero field as the mode argument and pass
                ' False instead of isVTMobile. No prompt or wait screen follows.
                Case "ZeroAll 1"
                    If retryCount < 5 Then
                        DeviceCommunication.IsManualZeroStarted = True
                        testGuidePresenterObject.SetZeroingModeToDevice(zeroMode, manualZero, False)
                        testGuidePresenterObject.StartZeroing(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)
                    End If
                Case "ZeroFlow 1"
                    If retryCount < 5 Then
                        DeviceCommunication.IsManualZeroStarted = True
                        testGuidePresenterObject.SetZeroingModeToDevice(zeroMode, manualZero, False)
                        testGuidePresenterObject.StartZeroing(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)
                    End If
                Case "ZeroHigh 1"
                    If retryCount < 5 Then
                        DeviceCommunication.IsManualZeroStarted = True
                        testGuidePresenterObject.SetZeroingModeToDevice(zeroMode, manualZero, False)
                        testGuidePresenterObject.StartZeroing(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)
                    End If
                Case "ZeroLow 1"
                    If retryCount < 5 Then
                        DeviceCommunication.IsManualZeroStarted = True
                        testGuidePresenterObject.SetZeroingModeToDevice(zeroMode, manualZero, False)
                        testGuidePresenterObject.StartZeroing(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)
                    End If
            End Select
        Catch ex As Exception
            ' Any failure in a step is logged as FATAL with the time and stack trace and then
            ' swallowed. The current prompt stays as it was, and no further step is shown.
            LogClass.LogMessages(Me, DateTime.Now.ToString(CultureInfo.CurrentCulture) + Environment.NewLine + ex.StackTrace, EnumMessageType.FATAL)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Exposes the presenter's connected-device name to callers outside the form.
    ''' </summary>
    Public Function DeviceName() As String

        Return testGuidePresenterObject.DeviceConnected
    End Function

#Region "SnapShot"

    ''' <summary>
    ''' After the full-screen view takes its automatic snapshot, the shared snapshot-clicked flag is
    ''' cleared so the next snap starts from a false state.
    ''' </summary>
    Private Sub UcTestResult1_AutomaticSnap() Handles UcTestResult1.AutomaticSnap
        UCFullScreen.AutoSnap()
        WaveformPipeline.isSnaphotClicked = False
    End Sub

#End Region

#Region "Clicked Parameter MinMax"

    ''' <summary>
    ''' Passes the parameter the user clicked in the results control, with its min, max and optional
    ''' start/end values, to the min/max/average panel. Blank strings are passed on when the
    ''' optional values are omitted.
    ''' </summary>
    Private Sub UcTestResult1_UpdateParamDetails(ByVal selectedParameter As String, ByVal selectedMin As String, ByVal selectedMax As String, Optional ByVal startTestVale As String = "", Optional ByVal endTestValue As String = "") Handles UcTestResult1.UpdateParamDetails
        UcMinMAxAvg1.UpdateParameterDetails(selectedParameter, selectedMin, selectedMax, startTestVale, endTestValue)
    End Sub
#End Region

#Region "VT305 Filter Popup"

    Public Sub CallVT305FilteringWindow()

        Try

            ' Uses DeviceConnectedName, the screen's own copy of the name, not the presenter. For
            ' that device the correction-mode label is hidden and the help icon is brought forward
            ' in its place.
            If (DeviceConnectedName = "VT305") Then
                Me.UcMinMAxAvg1.lblCorecMode.Visible = False
                Me.UcMinMAxAvg1.pbHelpCorrUnit.BringToFront()
                Me.UcMinMAxAvg1.pbHelpCorrUnit.Visible = True
            End If
            ' The dialog is primed with the current shared filtering mode each time, so it opens
            ' showing what the device is using.
            changeFilterMode.FilterMode = DeviceCommunication.filteringMode

            ' Any mode other than INTELLIGENT clears both suppression flags, so the dialog can
            ' appear again even if the user chose not to be asked.
            If changeFilterMode.FilterMode <> FilterModee.INTELLIGENT Then
                VT305FilteringOption.IsDonotAnnoyMeChecked = False
                VT305FilteringOption.previousChecked = False
            End If
            ' The dialog opens only while a test is running and neither suppression flag is set.
            ' For example, when the mode is INTELLIGENT with the "do not annoy" box ticked,
            ' nothing is shown.
            If VT305FilteringOption.IsDonotAnnoyMeChecked = False And isRunning = True And VT305FilteringOption.previousChecked = False Then
                ' The device-data timer is paused during the modal dialog, so device polling
                ' doesn't run while the user decides.
                tmrGetDeviceData.Stop()
                changeFilterMode.ShowDialog()
                tmrGetDeviceData.Start()

            End If
        Catch ex As Exception
            LogClass.LogMessages(Me, DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.FATAL)
        Finally
            ' Restarts the data timer on every path, including when no dialog was shown or an
            ' exception was caught. After this method the timer is always running.
            tmrGetDeviceData.Start()
        End Try
    End Sub

#End Region

#Region "MinMaxAvgVIew Toolbar Updation"
    ''' <summary>
    ''' Fills the settings labels of the min/max panel and positions its value labels for the given
    ''' test. If FlowPort is non-empty it takes priority. Only when FlowPort is empty and
    ''' PressurePOrt is not does the wider pressure-port layout apply. When both are empty, the port
    ''' labels are left as they were.
    ''' </summary>
    Sub UpdateMaxMinSettings(ByVal FlowPort As String, ByVal PressurePOrt As String, ByVal CorrrectionMode As String, ByVal ZeroMode As String, ByVal TestID As Integer)
        Try

            Dim startPressure As String
            Dim endPressure As String
            ' ZeroMode arrives as "1" or "0" and is shown as "ON" or "OFF". Any other value is
            ' displayed unchanged.
            If FlowPort <> "" Then
                If ZeroMode = "1" Then
                    ZeroMode = "ON"
                ElseIf ZeroMode = "0" Then
                    ZeroMode = "OFF"
                End If
                ' For the test ID in LeakTestId, the port label reads as a pressure port and shows
                ' the translated pressure port, even when a flow port was supplied.
                If TestID = Common.PlugInConstants.LeakTestId Then 'Resistance test
                    UcMinMAxAvg1.lblFlowPort.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20512::Pressure Port")
                    UcMinMAxAvg1.lblFlowPortSelected.Text = commonClassObject.LanguageSet.Translate("VTPlus", PressurePOrt)
                Else
                    UcMinMAxAvg1.lblFlowPort.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20306::Flow Port/Sensor")
                    UcMinMAxAvg1.lblFlowPortSelected.Text = commonClassObject.LanguageSet.Translate("VTPlus", FlowPort)
                End If

                UcMinMAxAvg1.lblCorecMode.Text = CorrrectionMode
                UcMinMAxAvg1.lblAutoZero.Text = ZeroMode

                UcMinMAxAvg1.lblStartPressureLabel.Visible = False
                UcMinMAxAvg1.lblEndPressureLabel.Visible = False
            ElseIf PressurePOrt <> "" Then
                If TestID = Common.PlugInConstants.LeakTestId Then 'Resistance test
                    UcMinMAxAvg1.lblFlowPort.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20512::Pressure Port")
                    UcMinMAxAvg1.lblFlowPortSelected.Text = commonClassObject.LanguageSet.Translate("VTPlus", PressurePOrt)
                Else
                    UcMinMAxAvg1.lblFlowPort.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20306::Flow Port/Sensor")
                    UcMinMAxAvg1.lblFlowPortSelected.Text = commonClassObject.LanguageSet.Translate("VTPlus", FlowPort)
                End If

                UcMinMAxAvg1.lblStartPressureLabel.Visible = False
                UcMinMAxAvg1.lblEndPressureLabel.Visible = False
                UcMinMAxAvg1.lblCorrectionMode.AutoSize = False
                UcMinMAxAvg1.lblCorrectionMode.Visible = True
                UcMinMAxAvg1.lblCorecMode.Visible = True
                UcMinMAxAvg1.lblCorecMode.AutoSize = False
                UcMinMAxAvg1.lblCorecMode.Text = CorrrectionMode
                UcMinMAxAvg1.lblFlowPort.AutoSize = False
                UcMinMAxAvg1.lblFlowPortSelected.Location = New System.Drawing.Point(100, 4)
                UcMinMAxAvg1.lblFlowPort.Width = 100
                UcMinMAxAvg1.lblFlowPortSelected.Width = 100
                UcMinMAxAvg1.lblFlowPortSelected.AutoSize = False ' to keep the label size and if string is smaller we can display more string
                ' Overwrites the translated port text set just above with the raw PressurePOrt
                ' string.
                UcMinMAxAvg1.lblFlowPortSelected.Text = PressurePOrt
                If ZeroMode = "1" Then
                    ZeroMode = "ON"
                ElseIf ZeroMode = "0" Then
                    ZeroMode = "OFF"
                End If
                UcMinMAxAvg1.lblAutoZerolabel.Width = 100
                UcMinMAxAvg1.lblAutoZero.AutoSize = True
                UcMinMAxAvg1.lblAutoZerolabel.AutoSize = False ' to keep the label size and if string is smaller we can display more string
                UcMinMAxAvg1.lblAutoZero.Visible = True
                UcMinMAxAvg1.lblAutoZero.Location = New System.Drawing.Point(100, 26)
                UcMinMAxAvg1.lblAutoZerolabel.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20308::Auto Zero")
                UcMinMAxAvg1.lblAutoZero.Text = ZeroMode
                PressurePOrt = commonClassObject.LanguageSet.Translate("VTPlus", PressurePOrt)
                UcMinMAxAvg1.lblAutoZerolabel.Visible = True
                UcMinMAxAvg1.lblAutoZero.Text = ZeroMode
            End If

            ' Toolbar buttons change only when the NA status is False. NA is then disabled, and
            ' Skip takes bSkipButtonStatus; when NA is True, neither button is touched.
            If bNAButtonStatus = False Then
                Me.AxXTgToolbar.TBarBtnNA.Enabled = bNAButtonStatus
                Me.AxXTgToolbar.TBarBtnSkip.Enabled = bSkipButtonStatus
            End If

            'Change the ExpiratorySpontaneousFlowVolume alignment
            If TestID = Common.PlugInConstants.FullBreadthParameterTestId Or TestID = Common.PlugInConstants.ContinuosFlowTestId Then
                ' The full-breath and continuous-flow tests have no start/end pressure. The
                ' splitter moves to 270 and the value labels shift right to fill the space.
                UcMinMAxAvg1.SplitContainer1.SplitterDistance = 270
                UcMinMAxAvg1.lblMinimumValue.Location = New System.Drawing.Point(53, 78)
                UcMinMAxAvg1.lblMaximumValue.Location = New System.Drawing.Point(53, 95)
                UcMinMAxAvg1.lblElapsedTimeLabel.Location = New System.Drawing.Point(53, 112)
                UcMinMAxAvg1.lblRemainTimeLabel.Location = New System.Drawing.Point(53, 129)

                UcMinMAxAvg1.lblMinValue.Location = New System.Drawing.Point(166, 82)
                UcMinMAxAvg1.lblMaxValue.Location = New System.Drawing.Point(166, 97)
                UcMinMAxAvg1.lblElapsedTime.Location = New System.Drawing.Point(166, 112)
                UcMinMAxAvg1.lblRemainingTime.Location = New System.Drawing.Point(166, 128)

                UcMinMAxAvg1.lblStartPressureLabel.Visible = False
                UcMinMAxAvg1.lblEndPressureLabel.Visible = False
                UcMinMAxAvg1.lblStartPressure.Visible = False
                UcMinMAxAvg1.lblEndPressure.Visible = False

            Else
                startPressure = commonClassObject.LanguageSet.Translate("VTPlus", "20327::Start Pressure")
                endPressure = commonClassObject.LanguageSet.Translate("VTPlus", "20329::End Pressure")


                ' Breaks each translated caption at its first space so it fits in two lines. For
                ' example, "Start Pressure" becomes "Start" and "Pressure" on separate lines,
                ' while a caption without a space stays on one line.
                If startPressure.Contains(" ") Then
                    startPressure = startPressure.Substring(0, startPressure.IndexOf(" ")) & vbNewLine & startPressure.Substring(startPressure.IndexOf(" ") + 1)
                End If
                If endPressure.Contains(" ") Then
                    endPressure = endPressure.Substring(0, endPressure.IndexOf(" ")) & vbNewLine & endPressure.Substring(endPressure.IndexOf(" ") + 1)
                End If

                ' Other tests use a narrower 240 splitter, with the start/end pressure captions
                ' and values placed to the right of the min/max column.
                UcMinMAxAvg1.SplitContainer1.SplitterDistance = 240
                UcMinMAxAvg1.lblMinimumValue.Location = New System.Drawing.Point(2, 78)
                UcMinMAxAvg1.lblMaximumValue.Location = New System.Drawing.Point(2, 95)
                UcMinMAxAvg1.lblElapsedTimeLabel.Location = New System.Drawing.Point(2, 112)
                UcMinMAxAvg1.lblRemainTimeLabel.Location = New System.Drawing.Point(2, 129)
                UcMinMAxAvg1.lblElapsedTime.Location = New System.Drawing.Point(108, 112)
                UcMinMAxAvg1.lblRemainingTime.Location = New System.Drawing.Point(108, 128)
                UcMinMAxAvg1.lblMinValue.Location = New System.Drawing.Point(108, 82)
                UcMinMAxAvg1.lblMaxValue.Location = New System.Drawing.Point(108, 97)
                UcMinMAxAvg1.lblStartPressureLabel.Location = New System.Drawing.Point(179, 82)
                UcMinMAxAvg1.lblEndPressureLabel.Location = New System.Drawing.Point(179, 110)
                UcMinMAxAvg1.lblStartPressure.Location = New System.Drawing.Point(243, 88)
                UcMinMAxAvg1.lblEndPressure.Location = New System.Drawing.Point(243, 114)

                UcMinMAxAvg1.lblStartPressureLabel.Visible = True
                UcMinMAxAvg1.lblStartPressureLabel.Text = startPressure
                UcMinMAxAvg1.lblEndPressureLabel.Text = endPressure
                UcMinMAxAvg1.lblEndPressureLabel.Visible = True
                UcMinMAxAvg1.lblStartPressure.Visible = True
                UcMinMAxAvg1.lblEndPressure.Visible = True
            End If

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.FATAL)
            ' Each catch logs the failure as FATAL and rethrows with Throw, which keeps the
            ' original stack trace for the caller. All three handlers behave the same way.
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.FATAL)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.FATAL)
            Throw
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Re-raises the results control's parameter list as this form's UpdateParameterResult event,
    ''' so listeners on the form receive it.
    ''' </summary>
    Private Sub UcTestResult1_UpdateParameterList(ByVal testResult As System.Collections.Generic.List(Of TestGuideResults)) Handles UcTestResult1.UpdateParameterList
        RaiseEvent UpdateParameterResult(testResult)
    End Sub

#Region "Automatic Remainder"

    Private Sub AutomaticRemainder()
        ' Shows the reminder only while the shared isReminderVisible flag is set. Clearing
        ' isAutomaticRemainder marks the pending reminder as handled.
        If VTMobileZeroingMode.isReminderVisible = True Then
            vtmMobileZeroingmode = New VTMobileZeroingMode("Automatic Reminder")
            isAutomaticRemainder = False
            vtmMobileZeroingmode.BringToFront()
            vtmMobileZeroingmode.TitleTranslate()
            vtmMobileZeroingmode.Owner = Me
            ' Show is non-modal and the form owns the reminder, so the test screen keeps running
            ' and the reminder stays above it.
            vtmMobileZeroingmode.Show()
        End If
    End Sub
#End Region

#Region "SetToolBarStatus"

    Public Sub SetToolBarStatus() Implements ITestGuideView.SetToolBarStatus

        ' Run when a test fails: it resets the guide and then stops both timers, so no further
        ' device data or timer ticks update the screen afterwards.
        ResetTestGuide()
        Timer_MccrpTimer.Enabled = False
        tmrGetDeviceData.Stop()
        tmrGetDeviceData.Enabled = False
        AxXTgToolbar.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20969::Test execution failed.")
        lblTestStatus.Text = Nothing

        ' Hides and disables the progress bar and shows the standard label in its place, with the
        ' failure message in the toolbar status.
        AxXTgToolbar.pbProgressBar.Enabled = False
        AxXTgToolbar.pbProgressBar.Visible = False
        AxXTgToolbar.lblStadard.Visible = True

    End Sub
#End Region

End Class
