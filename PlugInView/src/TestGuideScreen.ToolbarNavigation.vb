' Handles the test guide form's toolbar commands and the comment box: abort, not applicable, next,
' previous, skip, reset of a running calculation, and the status colour scheme. The navigation
' handlers copy the comment, test description and device-under-test details into form fields
' before they raise their event, so listeners read current values. Abort asks for confirmation,
' then stops the timers and shared flags before calling the presenter's StopTest. Reset acts only
' while a test is running: it stops polling, clears graphs and menu entries, restarts the timers,
' and reselects graph items. Each event handler here logs an exception with a timestamp and stack
' trace, then rethrows it.
Imports System.Runtime
Imports System.Threading
Imports DeviceAccess.DeviceActionAdaptor
Imports System.ComponentModel
Imports PlugInPresenter.PlugInPresenterReports
Imports ITestGuideView = PlugInPresenter.ITestGuideView
Imports System.Globalization
Imports Common
Imports PlugInPresenter
Imports PlugInPresenter.ISteadyStatePresenterView
Imports DeviceAccess.DeviceConfiguration
Imports DeviceAccess
Imports ccrpTimers6
Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.ITestGuideView

#Region "Variable"

#End Region

#Region "Event"

#End Region

#Region "Functions"

    ''' <summary>
    ''' Raises UpdateComment with the full current text on every change to the box, so listeners
    ''' always receive the whole comment rather than the change alone.
    ''' </summary>
    Private Sub tbComment_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbComment.TextChanged
        Try
            RaiseEvent UpdateComment(sender, e, tbComment.Text)
        Catch ex As GasFlowAnalyzerException
            ' VB does not process escape sequences, so the log text contains a literal backslash
            ' and n rather than a line break; the three catch blocks log the same message and
            ' rethrow.
            LogClass.LogMessages(Me, "Exception while loading the Comment component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while loading the Comment component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while loading the Comment component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Timer2 is disabled before the confirmation query, so it stays off even when the user
    ''' declines the abort.
    ''' </summary>
    Private Sub AxXTgToolbar_AbortNewTest() Handles AxXTgToolbar.AbortNewTest
        Try
            Timer2.Enabled = False
            ' The teardown below runs only when QueryAbortTest returns True; when it returns
            ' False, only Timer2 and the cursor reset in Finally take effect.
            If gAnsurCoreUtilsObj.QueryAbortTest() Then
                AutoAdvanceTag = False
                autoAdv = False
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' This timer is checked for Nothing before it is disabled, because the abort can
                ' happen before the timer has been created.
                If Not Timer_MccrpTimer Is Nothing Then
                    Timer_MccrpTimer.Enabled = False
                End If
                isRunning = False
                ' Device polling stops, and the shared StopCheck, startplotting and StartUpdating
                ' flags are set, before StopTest and TestGuide_AbortTest run, so code reached from
                ' those calls sees the stopped state.
                tmrGetDeviceData.Stop()
                DeviceAccess.DeviceConfiguration.StopCheck = True
                DeviceAccess.DeviceConfiguration.startplotting = False
                PlugInConstants.StartUpdating = False
                tmrGetDeviceData.Enabled = False
                ' Clears the start and end values held on TestResultView, so the next test does
                ' not inherit the aborted test's range.
                TestResultView.startTestValue = Nothing
                TestResultView.endTestValue = Nothing
                VT305FilteringOption.FilterSettingStopStatus = True
                testGuidePresenterObject.StopTest()
                RaiseEvent TestGuide_AbortTest()
                ' Resets the popup counter and flag on TestResultView, then closes and disposes
                ' the invalid-parameter form if one is open.
                TestResultView.counterPopUp = 0
                TestResultView.messagePopped = False
                If TestResultView.frmInvalidParamInfo IsNot Nothing Then
                    TestResultView.frmInvalidParamInfo.Close()
                    TestResultView.frmInvalidParamInfo.Dispose()
                End If
                ' Clears the selected zero mode on the toolbar view.
                ToolbarView.SelectedZeroMode = Nothing
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while aborting the Test." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while aborting the Test." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while aborting the Test." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Finally
            ' Restores the default cursor on every path, including a declined abort and a rethrown
            ' exception.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Marks the test as not applicable. The inputs are captured into fields before any event is
    ''' raised, and actionStatus and IsAutomaticTrendEnabled are set before ResumeWaveFormGraphs and
    ''' TestGuide_NATest, so handlers of either event see them.
    ''' </summary>
    Private Sub AxXTgToolbar_NANewTest() Handles AxXTgToolbar.NANewTest
        Try
            commentDetails = tbComment.Text
            testDescription = UcMinMAxAvg1.tbTestDesc.Text
            ITestSetupObj = UcDeviceUnderTest1.SaveDetails()
            actionStatus = "NOT APPLICABLE"
            IsAutomaticTrendEnabled = False
            RaiseEvent ResumeWaveFormGraphs()
            RaiseEvent TestGuide_NATest()
            Me.Refresh()
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Captures the same three inputs as the not-applicable path, but leaves actionStatus and the
    ''' automatic trend flag untouched before it raises TestGuide_NextTest.
    ''' </summary>
    Private Sub AxXTgToolbar_NextNewTest() Handles AxXTgToolbar.NextNewTest
        Try
            commentDetails = tbComment.Text
            testDescription = UcMinMAxAvg1.tbTestDesc.Text
            ITestSetupObj = UcDeviceUnderTest1.SaveDetails()
            RaiseEvent TestGuide_NextTest()
            Me.Refresh()
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The capture order differs from the other handlers, but all three values are stored before
    ''' TestGuide_PreviousButton is raised, so listeners see the same state.
    ''' </summary>
    Private Sub AxXTgToolbar_PreviousNewTest() Handles AxXTgToolbar.PreviousNewTest
        Try
            testDescription = UcMinMAxAvg1.tbTestDesc.Text
            commentDetails = tbComment.Text
            ITestSetupObj = UcDeviceUnderTest1.SaveDetails()
            RaiseEvent TestGuide_PreviousButton()
            Me.Refresh()
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Public as well as a toolbar handler. It does nothing unless isRunning is True; otherwise it
    ''' clears the current results and restarts the timers and graphs from zero.
    ''' </summary>
    Public Sub AxXTgToolbar_ResetCalc() Handles AxXTgToolbar.ResetCalc
        Dim senderObj As Object
        Try
            If isRunning Then
                ' Zeroing the snapshot counter and elapsed value keeps the full-screen snapshot
                ' numbering in step with the restarted timer.
                FullScreenView.snapShotCounter = 0
                FullScreenView.snapElapseValue = 0
                isReset = True
                ' Both timers are stopped before the grid, graphs and menu are cleared, and
                ' restarted only after the clearing is done.
                Timer_MccrpTimer.Enabled = False
                tmrGetDeviceData.Stop()
                tmrGetDeviceData.Enabled = False
                ' A shared comment value is cleared only when it matches the box exactly. With a
                ' stored "abc", a box reading "abc" clears it and "abd" keeps it; a stored Nothing
                ' never equals the box text.
                If String.Compare(ResultViewPresenter.str_FullBreadthCommentValue, tbComment.Text) = 0 Then
                    ResultViewPresenter.str_FullBreadthCommentValue = Nothing
                End If
                If String.Compare(ResultViewPresenter.str_LeaktestCommentValue, tbComment.Text) = 0 Then
                    ResultViewPresenter.str_LeaktestCommentValue = Nothing
                End If
                ' An enabled stop button means a recording is in progress. It is ended with the
                ' "Reset" option, and the start button is re-enabled for the restarted run.
                If UCFullScreen.UCxfvmMenu.btnRecordStop.Enabled Then
                    FullScreenViewMenuView.IsRecordStart = True
                    FullScreenViewMenuView.IsRecordStopped = False
                    UCFullScreen.UCxfvmMenu.btnRecordStop.Enabled = False
                    UCFullScreen.UCxfvmMenu.LblRecordOption.Visible = False
                    UCFullScreen.UCxfvmMenu_RecordOption("Reset")
                    FullScreenViewMenuView.IsRecordStopped = False
                    UCFullScreen.UCxfvmMenu.btnRecordStart.Enabled = True
                End If
                ' After ResetGraph is raised, every key in the snapshot, record option and trend
                ' lists is removed from the full-screen menu; a list that is Nothing or empty is
                ' skipped.
                RaiseEvent TestGuide_ResetGraph(listOfSnapshotKeys, listOfRecordOption, listOfTrend)
                If listOfSnapshotKeys IsNot Nothing Then
                    If listOfSnapshotKeys.Count <> 0 Then
                        For i As Integer = 0 To listOfSnapshotKeys.Count - 1
                            UCFullScreen.UCxfvmMenu.RemoveSnapshot(listOfSnapshotKeys(i))
                        Next
                        ' The section header is removed only when its bookmark is above zero, and
                        ' the bookmark is then zeroed, so a second reset does not try to remove
                        ' the header again.
                        If UCFullScreen.UCxfvmMenu.snapshotsBookmark > 0 Then
                            UCFullScreen.UCxfvmMenu.RemoveHeader(Graph.GraphType.Snapshot)
                            UCFullScreen.UCxfvmMenu.snapshotsBookmark = 0
                        End If
                    End If
                End If
                ' Follows the snapshot pattern for record options: remove each entry, then remove
                ' the header once and zero its bookmark.
                If listOfRecordOption IsNot Nothing Then
                    If listOfRecordOption.Count <> 0 Then
                        For j As Integer = 0 To listOfRecordOption.Count - 1
                            UCFullScreen.UCxfvmMenu.RemoveRecordOption(listOfRecordOption(j))
                        Next
                        If UCFullScreen.UCxfvmMenu.recordOptionBookMark > 0 Then
                            UCFullScreen.UCxfvmMenu.RemoveHeader(Graph.GraphType.RecordOption)
                            UCFullScreen.UCxfvmMenu.recordOptionBookMark = 0
                        End If
                    End If
                End If
                ' Follows the same pattern for trends.
                If listOfTrend IsNot Nothing Then
                    If listOfTrend.Count <> 0 Then
                        For k As Integer = 0 To listOfTrend.Count - 1
                            UCFullScreen.UCxfvmMenu.RemoveTrend(listOfTrend(k))
                        Next
                        If UCFullScreen.UCxfvmMenu.trendsBookmark > 0 Then
                            UCFullScreen.UCxfvmMenu.RemoveHeader(Graph.GraphType.Trend)
                            UCFullScreen.UCxfvmMenu.trendsBookmark = 0
                        End If
                    End If
                End If
                ' The results grid and the graphs are cleared before the timers restart, so the
                ' first new tick starts from empty views.
                UcTestResult1.ClearGrid()
                RaiseEvent TestGuide_ClearGraph()
                ' Restarts the elapsed-time timer with a 1000 interval, the seconds counter reset
                ' to 0, and a stats frequency of 10.
                Timer_MccrpTimer.Interval = 1000
                iSecondsElapsed = 0
                Timer_MccrpTimer.Stats.Frequency = 10
                Timer_MccrpTimer.Enabled = True
                ' Sets the shared FirstCounter to 1 and restarts device polling with an interval
                ' of 1.
                DeviceAccess.DeviceConfiguration.FirstCounter = 1
                tmrGetDeviceData.Interval = 1
                tmrGetDeviceData.Enabled = True
                tmrGetDeviceData.Start()
                ' A new object serves as the sender for the simulated list clicks below.
                senderObj = New Object()
                RaiseEvent TestGuide_ResetGraph1()
                ' When automatic trending was on, a new trend is started with the "Reset" option,
                ' just as the recording was ended with it.
                If IsAutomaticTrendEnabled Then
                    UCFullScreen.UCxfvmMenu_StartTrend("Reset")
                End If
                ' For the full breadth test, each ActiveGraphIdx assignment comes before a click
                ' so that the click applies to that graph. Graphs 0, 1 and 2 receive items 4, 5
                ' and 6, then items 1, 2 and 3.
                If TestID = Common.PlugInConstants.FullBreadthParameterTestId Then
                    UCFullScreen.ActiveGraphIdx = 0
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(4, 1))
                    UCFullScreen.ActiveGraphIdx = 1
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(5, 1))
                    UCFullScreen.ActiveGraphIdx = 2
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(6, 1))
                    UCFullScreen.ActiveGraphIdx = 0
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                    UCFullScreen.ActiveGraphIdx = 1
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                    UCFullScreen.ActiveGraphIdx = 2
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                Else
                    ' Other tests select only items 1, 2 and 3 on graphs 0, 1 and 2.
                    ' OverrideEqualityChk is True only for these three clicks and is reset to
                    ' False after them.
                    UCFullScreen.OverrideEqualityChk = True
                    UCFullScreen.ActiveGraphIdx = 0
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                    UCFullScreen.ActiveGraphIdx = 1
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                    UCFullScreen.ActiveGraphIdx = 2
                    UCFullScreen.UCxfvmMenu.AxtliList_ItemClick(senderObj, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                    UCFullScreen.OverrideEqualityChk = False
                End If
                ' Syncs the waveform with Result after the graph items have been reselected.
                SyncWaveForm(Result, False)
            End If
        Catch ex As GasFlowAnalyzerException
            ' Logs and rethrows as the other handlers do; a failure partway through can leave the
            ' timers stopped.
            LogClass.LogMessages(Me, "Exception while resetting the calculation" & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while resetting the calculation" & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while resetting the calculation" & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Captures the same three inputs as Next and Previous before it raises TestGuide_Skip.
    ''' </summary>
    Private Sub AxXTgToolbar_SkipTest() Handles AxXTgToolbar.SkipTest
        Try
            commentDetails = tbComment.Text
            testDescription = UcMinMAxAvg1.tbTestDesc.Text
            ITestSetupObj = UcDeviceUnderTest1.SaveDetails()
            RaiseEvent TestGuide_Skip()
            Me.Refresh()
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while saying the test as NA." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Maps Flag values 1 to 4 to a colour scheme for the toolbar panel, the status label and the
    ''' toolbar's standard label; any other value changes nothing. Flag 3, for example, gives an RGB
    ''' 205, 92, 92 background with white text.
    ''' </summary>
    Public Sub SetBGColor(ByVal Flag As Integer)
        Select Case Flag
            Case 1
                AxXTgToolbar.Panel1.BackColor = System.Drawing.Color.FromArgb(255, 255, 70)
                lblTestStatus.BackColor = System.Drawing.Color.FromArgb(255, 255, 70)
                lblTestStatus.ForeColor = System.Drawing.Color.Black
                AxXTgToolbar.lblStadard.ForeColor = System.Drawing.Color.Black
                ' Only the status label gets a new font. Its size is 10.25 points for flags 1, 3
                ' and 4 and 8.25 points for flag 2.
                lblTestStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Case 2
                AxXTgToolbar.Panel1.BackColor = System.Drawing.Color.FromArgb(198, 219, 255)
                lblTestStatus.BackColor = System.Drawing.Color.FromArgb(198, 219, 255)
                lblTestStatus.ForeColor = System.Drawing.Color.DarkRed
                AxXTgToolbar.lblStadard.ForeColor = System.Drawing.Color.DarkRed
                lblTestStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Case 3
                AxXTgToolbar.Panel1.BackColor = System.Drawing.Color.FromArgb(205, 92, 92)
                lblTestStatus.BackColor = System.Drawing.Color.FromArgb(205, 92, 92)
                lblTestStatus.ForeColor = System.Drawing.Color.White
                AxXTgToolbar.lblStadard.ForeColor = System.Drawing.Color.White
                lblTestStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Case 4
                AxXTgToolbar.Panel1.BackColor = System.Drawing.Color.FromArgb(46, 139, 87)
                lblTestStatus.BackColor = System.Drawing.Color.FromArgb(46, 139, 87)
                lblTestStatus.ForeColor = System.Drawing.Color.White
                AxXTgToolbar.lblStadard.ForeColor = System.Drawing.Color.White
                lblTestStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        End Select
    End Sub

#End Region


#Region "Derived value"
    'Added to sync fujllscreen view and testguide screen view 
    'Added to sync fujllscreen view  with test description screen screen view 
#End Region

#Region "Events"
#End Region

End Class
