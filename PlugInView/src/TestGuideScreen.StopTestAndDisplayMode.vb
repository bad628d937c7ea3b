' Stops a running test and switches the form between windowed and full-screen layout, keeping the
' elapsed and remaining time display current. A stop comes either from the toolbar or from the
' automatic path, and each raises an event whose ByRef flag decides whether teardown goes ahead.
' When it does, the device configuration, data timers and presenter are halted. Pass or fail is
' then read from the result control and passed on by event, the toolbar buttons are reset, and
' EndTime is stamped and reported. Form flags such as StopCheck, testStarted and isRunning are
' shared with the rest of the class. SetDisplayMode saves the window rectangle when entering full
' screen and reuses it when restoring, so a Windowed switch only has meaningful bounds after a
' FullScreen switch.
#Region "Directives"

Imports ccrpTimers6
Imports System.Management
Imports System.Threading
Imports System.Linq
Imports Common
Imports PlugInPresenter
Imports System.Globalization

#End Region

Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form

#Region "Private Global Instances"

#End Region

#Region "Global Variables"

    'Used to know whether the timer is currently running by other classes

#End Region

#Region "Events"

#End Region

#Region "Events"

#End Region

#Region "Controls"

#End Region

#Region "Tool bar event calls"

    ''' <summary>
    ''' Method for the form to know when the user requested for the test to NOT proceed.
    ''' </summary>
    ''' <param name="stopTestExecution"></param>
    ''' <remarks></remarks>
    Public Sub AxXTgToolbar_StopNewTest(ByRef stopTestExecution As Boolean) Handles AxXTgToolbar.StopNewTest

        Try
            Dim tempSavedChanges As Boolean
            Dim StopTestProcess As Boolean
            Dim oControl As Object
            ' isReset is cleared on every call, whether or not the stop is confirmed below.
            isReset = False
            ' The device-under-test details are saved before the StopTest event, so they are
            ' captured even when a handler declines the stop.
            ITestSetupObj = UcDeviceUnderTest1.SaveDetails()
            ' StopTestProcess starts as False, so teardown only runs if a StopTest handler sets it
            ' True. With no handler, or one that leaves it False, control goes to the Else branch,
            ' which touches only the trend and record buttons.
            RaiseEvent StopTest(StopTestProcess)
            stopTestExecution = StopTestProcess
            Me.Refresh()
            ' The X-scale button is hidden in both outcomes, before the flag is tested.
            UCWaveform.ScaleButtonX.Visible = False
            If StopTestProcess = True Then
                ' The device configuration is flagged and stopped before the polling timers, so
                ' the device side sees the stop first.
                deviceConfigObj.StopCheck = True
                deviceConfigObj.OnStop()
                tbComment.ReadOnly = True
                ' The shared receive flag is cleared here, whereas the automatic path clears it
                ' before its event is raised.
                PlugInConstants.mfStartReceivingData = False
                StopCheck = True
                UcDeviceUnderTest1.dgvDeviceUnderTest.Enabled = True
                testStarted = False
                Timer2.Enabled = False
                ' The wait cursor is restored in the Finally block, so it is reset even when a
                ' step below throws.
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                tmrGetDeviceData.Stop()
                tmrGetDeviceData.Enabled = False
                ' The ccrp timer is only disabled when it exists; it may be Nothing if it was
                ' never created.
                If Not Timer_MccrpTimer Is Nothing Then
                    Timer_MccrpTimer.Enabled = False
                End If
                VT305FilteringOption.FilterSettingStopStatus = True
                testGuidePresenterObject.StopTest()
                AutoAdvanceTag = False
                TestResultView.messagePopped = False


                ' A True result from GetStatus is mapped to RS_FAIL and False to RS_PASS. So if
                ' GetStatus returns True, listeners receive RS_FAIL and the label reads "Test
                ' Failed".
                tempSavedChanges = UcTestResult1.GetStatus()
                If tempSavedChanges Then
                    TestResultView.resultStatus = AnsurTypeLib.EResultStatus.RS_FAIL
                Else
                    TestResultView.resultStatus = AnsurTypeLib.EResultStatus.RS_PASS
                End If
                ' Listeners receive the result only after the presenter has stopped, so the status
                ' they get is final for this run.
                RaiseEvent TestGuide_StopTest(TestResultView.resultStatus)

                AxXTgToolbar.ResetCalculationsToolStripMenuItem.Enabled = False

                ' The popup counter and flag are reset so that the next test starts counting
                ' invalid-parameter popups from zero.
                TestResultView.counterPopUp = 0
                TestResultView.messagePopped = False
                ' The invalid-parameter form is closed and disposed only if one is referenced; the
                ' field itself is not cleared here.
                If Not TestResultView.frmInvalidParamInfo Is Nothing Then
                    TestResultView.frmInvalidParamInfo.Close()
                    TestResultView.frmInvalidParamInfo.Dispose()
                End If

                btnFullScreenView.Visible = False
                cmbSelectGraph.Visible = False
                With Me.AxXTgToolbar
                    .TBarBtnStop.Enabled = False
                    .TBarBtnStop.Image = My.Resources.Stop_dis
                    .TBarBTnNext.Enabled = True
                    .TBarBTnNext.Image = My.Resources.right_arrow
                    .TBarBtnStart.Enabled = True
                    .TBarBtnStart.Image = My.Resources.Start
                    .tBarTools.Enabled = True
                    .PbPauseResume.Visible = False
                    .LblPauseResume.Visible = False
                    .informationIcon.Visible = False
                End With
                ' EnableTBar(True) runs after the individual button states above have been set.
                EnableTBar(True)
                EnableManualZeroTools()
                tmrVTMAutoReminder.Stop()
                tmrVTMAutoReminder.Enabled = False


                ' EndTime is taken after teardown, so the reported span includes the stop work.
                ' The event carries StartTime, EndTime and TestProcedureStartTime together.
                EndTime = DateTime.Now
                RaiseEvent UpdateTimerData(StartTime, EndTime, TestProcedureStartTime)

                ' The same GetStatus result selects the label text and the background:
                ' SetBGColor(3) for a fail and SetBGColor(4) for a pass. The ElseIf covers exactly
                ' the remaining case.
                If tempSavedChanges Then
                    AxXTgToolbar.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                    Me.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")

                    Me.lblTestStatus.Font = New Font("Microsoft Sans Serif", 10.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

                    SetBGColor(3)
                ElseIf Not tempSavedChanges Then
                    AxXTgToolbar.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20973::Test Passed")
                    Me.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20973::Test Passed")

                    Me.lblTestStatus.Font = New Font("Microsoft Sans Serif", 10.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

                    SetBGColor(4)
                End If
                autoAdv = False

                ' ToArray takes a snapshot first, because disposing a form removes it from
                ' OpenForms while the loop is running. The name and dispose calls are late-bound
                ' through Object.
                For Each oControl In Application.OpenForms.Cast(Of Object)().ToArray()
                    If oControl.name = "WaitScreen" Then
                        oControl.dispose()
                    End If
                Next

                ' Recording in the full-screen menu is stopped only when its stop button is
                ' enabled, which marks a recording as running.
                If UCFullScreen.UCxfvmMenu.btnRecordStop.Enabled Then
                    UCFullScreen.UCxfvmMenu.StopTest()
                End If


                ' The run flags are cleared last. StopCheck was True during teardown and is False
                ' again here, and all four gas-setting flags are reset as well.
                isRunning = False
                StopCheck = False
                testGasSetting = False
                GasSettingVTPlus = False
                GasSettingVTMobile = False
                GasSettingVT305 = False
            Else
                ' The stop was declined here. Because IsActive is False inside this block, the
                ' assignments disable Trend Stop and Delete and enable Trend New.
                If Not UCFullScreen.UCxfvmMenu.activeTrend.IsActive Then
                    UCFullScreen.UCxfvmMenu.btnTrendStop.Enabled = UCFullScreen.UCxfvmMenu.activeTrend.IsActive()
                    UCFullScreen.UCxfvmMenu.btnTrendNew.Enabled = Not UCFullScreen.UCxfvmMenu.activeTrend.IsActive()
                    UCFullScreen.UCxfvmMenu.btnTrendDelete.Enabled = UCFullScreen.UCxfvmMenu.activeTrend.IsActive()
                End If
                ' An active recording is still stopped when the test itself continues: its stop
                ' button is enabled first, then StopTest is called.
                If IsActiveRecord = True Then
                    UCFullScreen.UCxfvmMenu.btnRecordStop.Enabled = True
                    UCFullScreen.UCxfvmMenu.StopTest()
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            ' All three handlers log the same message with a timestamp and stack trace, then
            ' rethrow with Throw so the original stack is kept for the caller.
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Catch ex As System.runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Finally
            'Setting the cursor icon to default
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        End Try


    End Sub

    ''' <summary>
    ''' The automatic stop presets StopTestProcess to True, so a StopTest_Auto handler must set it
    ''' False to cancel. The receive flag, StopCheck, testStarted and Timer2 are changed before the
    ''' event, so they stay changed even if a handler cancels.
    ''' </summary>
    Public Sub StopTest_Automatic(ByRef stopTestExecution As Boolean)

        Try

            Dim tempSavedChanges As Boolean
            Dim StopTestProcess As Boolean


            PlugInConstants.mfStartReceivingData = False
            StopCheck = True
            testStarted = False
            Timer2.Enabled = False
            ITestSetupObj = UcDeviceUnderTest1.SaveDetails()

            StopTestProcess = True
            RaiseEvent StopTest_Auto(StopTestProcess)

            stopTestExecution = StopTestProcess
            If StopTestProcess = True Then
                deviceConfigObj.StopCheck = True
                deviceConfigObj.OnStop()
                ' The wait cursor is reset at the end of this branch and again in Finally.
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


                tmrGetDeviceData.Stop()
                tmrGetDeviceData.Enabled = False
                If Not Timer_MccrpTimer Is Nothing Then
                    Timer_MccrpTimer.Enabled = False
                End If
                VT305FilteringOption.FilterSettingStopStatus = True
                testGuidePresenterObject.StopTest()

                ' GetStatus is mapped here the same way as in the toolbar stop: True means RS_FAIL
                ' and False means RS_PASS.
                tempSavedChanges = UcTestResult1.GetStatus()
                If tempSavedChanges Then
                    TestResultView.resultStatus = AnsurTypeLib.EResultStatus.RS_FAIL
                Else
                    TestResultView.resultStatus = AnsurTypeLib.EResultStatus.RS_PASS
                End If
                RaiseEvent TestGuide_StopTest(TestResultView.resultStatus)

                btnFullScreenView.Visible = False
                cmbSelectGraph.Visible = False
                With Me.AxXTgToolbar
                    .TBarBtnStop.Enabled = False
                    .TBarBtnStop.Image = My.Resources.Stop_dis
                    .TBarBTnNext.Enabled = True
                    .TBarBTnNext.Image = My.Resources.right_arrow
                    .TBarBtnStart.Enabled = True
                    .TBarBtnStart.Image = My.Resources.Start
                    .tBarTools.Enabled = True
                    .PbPauseResume.Visible = False
                    .LblPauseResume.Visible = False
                    .informationIcon.Visible = False
                End With
                EnableTBar(True)

                tmrVTMAutoReminder.Stop()
                tmrVTMAutoReminder.Enabled = False
                'Test start and stop time catpure
                EndTime = DateTime.Now
                RaiseEvent UpdateTimerData(StartTime, EndTime, TestProcedureStartTime)

                ' The reset-calculations menu item is disabled after a stop, as it is in the
                ' toolbar path.
                AxXTgToolbar.ResetCalculationsToolStripMenuItem.Enabled = False


                ' Unlike the toolbar path, this branch sets only the label text and font; no
                ' background colour is applied.
                If tempSavedChanges Then
                    AxXTgToolbar.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                    Me.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                    Me.lblTestStatus.Font = New Font("Microsoft Sans Serif", 10.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                ElseIf Not tempSavedChanges Then
                    AxXTgToolbar.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20973::Test Passed")
                    Me.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20973::Test Passed")
                    Me.lblTestStatus.Font = New Font("Microsoft Sans Serif", 10.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                End If

                ' The form is forced back to windowed. SetDisplayMode does nothing if the form is
                ' already windowed, but fullscreenCheck is cleared either way.
                SetDisplayMode(FullScreenDisplayMode.Windowed)
                fullscreenCheck = False
                If UCFullScreen.UCxfvmMenu.btnRecordStop.Enabled Then
                    UCFullScreen.UCxfvmMenu.StopTest()
                End If

                ' Each graph pipeline is cleared only when it exists, so data from the finished
                ' run is not kept in the full-screen graphs.
                If Not UCFullScreen.UcGraphsBottom.gphPipeline Is Nothing Then
                    UCFullScreen.UcGraphsBottom.gphPipeline.Clear()
                End If
                If Not UCFullScreen.UcGraphsMiddle.gphPipeline Is Nothing Then
                    UCFullScreen.UcGraphsMiddle.gphPipeline.Clear()
                End If

                If Not UCFullScreen.UcGraphsTop.gphPipeline Is Nothing Then
                    UCFullScreen.UcGraphsTop.gphPipeline.Clear()
                End If

                ' Only isRunning and StopCheck are reset here; autoAdv and the gas-setting flags
                ' are left as they are.
                isRunning = False
                StopCheck = False
                'Setting the cursor icon to default
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End If

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Catch ex As System.runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Finally
            'Setting the cursor icon to default
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        End Try


    End Sub

#End Region
    ''' <summary>
    ''' Update Elapsed time of Test
    ''' </summary>
    ''' <param name="iElapsed"></param>
    ''' <remarks></remarks>
    Public Sub UpdateTime(ByVal iElapsed As Long)

        Dim iRemaining As Integer
        Dim sElapsed As String
        Dim sRemaining As String


        Try
            ' The full-screen control receives the elapsed seconds on every call, even after the
            ' test duration has passed.
            UCFullScreen.ElapsedTime = iElapsed

            ' Remaining time is the duration minus elapsed time. For example, a 300 s duration at
            ' 120 s elapsed gives 180, and both values are formatted for the status bar. At 310 s
            ' elapsed it gives -10, so the status bar is not updated.
            iRemaining = iTestDuration - iElapsed
            If iRemaining >= 0 Then
                sElapsed = BaseConverter.SecondsToTimeString(iElapsed)
                sRemaining = BaseConverter.SecondsToTimeString(iRemaining)

                'Call to update the Status Bar on Custom Item Test screen
                UcMinMAxAvg1.UpdateTimer(sElapsed, sRemaining)
            End If

            ' UpdateElapsedTime is raised on every call, including calls where the remaining time
            ' has gone negative.
            RaiseEvent UpdateElapsedTime(iElapsed)

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Catch ex As System.runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        End Try

    End Sub

    Private Sub SetDisplayMode(ByVal edmode As FullScreenDisplayMode)
        Try
            ' displayModeObj holds the current mode, so asking for the mode already in effect is a
            ' no-op. This is what makes the Windowed call in StopTest_Automatic harmless.
            If edmode <> displayModeObj Then
                displayModeObj = edmode
                Select Case edmode
                    Case FullScreenDisplayMode.FullScreen

                        ' Store the current window state.
                        If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                            Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                        End If

                        ' The saved rectangle is in pixels and is read back when the Windowed case
                        ' restores the form.
                        Me.rectObj.iTop = Me.Top
                        Me.rectObj.iLeft = Me.Left
                        Me.rectObj.iWidth = Me.Width
                        Me.rectObj.iHeight = Me.Height

                        ' Hide the window borders.
                        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                        ' With no border and Normal state, the SetBounds call below makes the form
                        ' cover the whole primary screen.
                        Me.WindowState = System.Windows.Forms.FormWindowState.Normal

                        Me.UCFullScreen.BringToFront()
                        Me.UCFullScreen.Visible = True
                        ' Stretch the form to fill the screen.
                        Me.SetBounds(0, 0, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)
                        ' Each dimension is converted from pixels to twips and back, so the
                        ' full-screen control gets the form's size in pixels.
                        Me.UCFullScreen.SetBounds(0, 0, Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(Me.Width)), Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY(Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(Me.Height)))

                        Me.UCFullScreen.Visible = True

                    Case FullScreenDisplayMode.Windowed
                        ' Restore the display.
                        ' Show the window borders.
                        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable

                        ' The caption is rebuilt from the current test element each time the form
                        ' returns to windowed.
                        Dim oGAnsurCoreUtils As New ansurCore.GAnsurCoreUtils
                        Me.Text = oGAnsurCoreUtils.CreateTestGuideCaption(Me.ITestElementobj)
                        oGAnsurCoreUtils = Nothing

                        ' The control is inset by 5 and shrunk by the saved Left/Top values plus
                        ' 10. For example, a saved 800 by 600 rectangle at Left 100 and Top 50
                        ' gives a width of 800-100-10 = 690 and a height of 600-50-10 = 540.
                        Me.UCFullScreen.SetBounds(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(Me.rectObj.iTop), _
                                                    Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(Me.rectObj.iLeft) + 5, _
                                               Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(Me.rectObj.iWidth)) - Me.rectObj.iLeft - 10, _
                                              Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY(Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(Me.rectObj.iHeight)) - Me.rectObj.iTop - 10)

                        'Position the Form accordingly
                        Me.SetBounds(Me.rectObj.iTop, _
                                                  Me.rectObj.iLeft, _
                                             Me.rectObj.iWidth - Me.rectObj.iLeft - 10, _
                                            Me.rectObj.iHeight - Me.rectObj.iTop - 10)


                        ' CenterToScreen runs after SetBounds, so the final form position is
                        ' centred; only the size from SetBounds remains.
                        Me.CenterToScreen()
                        ' The full-screen control and its query and start-trend panels are hidden,
                        ' and the menu's controls are re-enabled for windowed use.
                        Me.UCFullScreen.Visible = False
                        Me.UCFullScreen.UcxqryQuery.Visible = False
                        Me.UCFullScreen.UcxstStartTrend.Visible = False
                        Me.UCFullScreen.UCxfvmMenu.EnableDControls()
                End Select
            End If


        Catch ex As GasFlowAnalyzerException
            ' These handlers log with the graph-initialisation wording and rethrow, so callers
            ' such as StopTest_Automatic still see the exception.
            LogClass.LogMessages(Me, "Exception while initializing the Graph component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Catch ex As System.runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while initializing the Graph component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while initializing the Graph component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.GasFlowAnalyzerError)
            Throw
        End Try

    End Sub



    ''' <summary>
    ''' The handler has no body, so a click on the status label has no effect.
    ''' </summary>
    Private Sub lblTestStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTestStatus.Click

    End Sub

End Class
