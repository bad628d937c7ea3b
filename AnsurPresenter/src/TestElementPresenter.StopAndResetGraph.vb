' Handles the test-guide form's events for stopping a test, resetting and clearing graphs, and
' also prepares the test duration and the parameter list for the active test. The manual and
' automatic stop handlers take a final auto-snapshot if none was taken, then stop every trend for
' the active test type. They clear the shared DeviceConfiguration breath counters last, so the
' next test starts from zero. The manual handler may ask the user to confirm first, and it cancels
' the stop through its ByRef stopTest argument. The reset handlers rebuild result tables and pass
' trend, snapshot and record keys back through ByRef lists, while the clear handler empties every
' result collection.
Option Explicit On

Imports Microsoft.Win32
Imports AnsurTypeLib
Imports VT305_DeviceAccess
Imports System.Collections.Generic
Imports PlugInView.ReviewGrid
Imports System.Security.AccessControl
Imports System.Runtime.InteropServices
Imports Graph
Imports PlugInView

Imports DeviceAccess

Partial Public Class TestElementPresenter
    Implements AnsurTypeLib.ITestElement

    ''' <summary>
    ''' Holds current, minimum, maximum and average draw values together with an increment index,
    ''' all stored as Double.
    ''' </summary>
    Public Structure DrawMaxMinAvg
        Dim DrawCurrent As Double
        Dim DrawMin As Double
        Dim DrawMax As Double
        Dim DrawAvg As Double
        Dim DrawIncrementIndex As Double
    End Structure

#Region "Method Name: frmTestGuide_StopTest()"

    ''' <summary>
    ''' StopTest is called when stop button is pressed on the screen or stop test is called from the script
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmTestGuide_StopTest(ByRef stopTest As Boolean) Handles frmTestGuide.StopTest
        ' Both catch blocks log the stack trace and rethrow, so the form raising the event still
        ' sees the original exception.
        Try
            'Take last autoSnap before exiting the test, if not already taken 
            If PlugInView.FullScreenView.snapShotCounter = 0 Then
                ' An auto-snapshot is taken only when the counter shows none this run, so a test
                ' that already captured one gets no extra final snapshot. snapShotCounter and
                ' SnapShotCounter are the same member because Visual Basic ignores case.
                frmTestGuide.UCFullScreen.AutoSnap()
            End If
            PlugInView.FullScreenView.SnapShotCounter = 0
            PlugInView.FullScreenView.snapElapseValue = 0

            ' Stopping is the default answer; it becomes False only when the user answers No to a
            ' confirmation, and the Exit Sub that follows also skips the counter reset at the end.
            stopTest = True

            ' Without a configuration object the trend and recording handling is skipped entirely,
            ' and only the shared counters below are reset.
            If Me.configDataObj IsNot Nothing Then 'if Start test without selecting Parameters

                If Me.TestID = Common.PlugInConstants.TestId.FullBreath Then
                    If configDataObj.FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable Then
                        ' Only the last trend is checked for activity, and the prompt appears only
                        ' when FilterSettingStopStatus is set; otherwise every trend is stopped
                        ' without asking.
                        If resultObj.Trends.Count > 0 Then
                            Dim trend As BETrendData = resultObj.Trends.LastItem

                            If trend IsNot Nothing Then

                                If trend.IsActive Then
                                    'Return the value 6 if user choose No, return 7 if user choose Yes for the message box
                                    If VT305FilteringOption.FilterSettingStopStatus Then
                                        ' Answering No keeps the test running and leaves all
                                        ' trends untouched, because the stop loop below has not
                                        ' run yet.
                                        If MsgBox(PlugInView.TestGuideScreen.AutoGetTrans("20830::Trend") & " '" & trend.Title & " '" & PlugInView.TestGuideScreen.AutoGetTrans("20887::") _
                                            , MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, PlugInView.TestGuideScreen.AutoGetTrans("20000::VT Gas Flow Analyzer")) = MsgBoxResult.No Then
                                            stopTest = False
                                            Exit Sub
                                        End If
                                    End If
                                End If

                            End If
                            ' The Trends collection is indexed from 1 to Count, and every trend is
                            ' stopped, active or not; empty slots are skipped.
                            For trendIndex As Integer = 1 To CType((resultObj.Trends.Count), Integer)

                                Dim trendItem As BETrendData = resultObj.Trends.Item(trendIndex)
                                If trendItem IsNot Nothing Then
                                    trendItem.StopTrend()
                                End If

                            Next
                        End If
                    End If

                    ' This recording check runs after the trends are already stopped, so answering
                    ' No here keeps the test running with its trends stopped.
                    If resultObj.WaveformDataRecord.IsRecordStopped = False Then
                        If VT305FilteringOption.FilterSettingStopStatus Then
                            If MsgBox(PlugInView.TestGuideScreen.AutoGetTrans("20821::Recording") _
                                    & PlugInView.TestGuideScreen.AutoGetTrans("20887::"), MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, PlugInView.TestGuideScreen.AutoGetTrans("20000::VT Gas Flow Analyzer")) = MsgBoxResult.No Then
                                stopTest = False
                                Exit Sub
                            End If
                        End If
                    End If
                ElseIf Me.TestID = Common.PlugInConstants.TestId.LeakTest Then
                    ' Same sequence as the full-breath branch, but it reads the trend-graph switch
                    ' from the leak test configuration.
                    If configDataObj.LeakTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable Then
                        If resultObj.Trends.Count > 0 Then
                            Dim trend As BETrendData = resultObj.Trends.LastItem
                            If trend IsNot Nothing Then
                                If trend.IsActive Then
                                    If VT305FilteringOption.FilterSettingStopStatus Then
                                        If MsgBox(PlugInView.TestGuideScreen.AutoGetTrans("20830::Trend") & " '" & trend.Title & " '" & PlugInView.TestGuideScreen.AutoGetTrans("20887::") _
                                        , MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, PlugInView.TestGuideScreen.AutoGetTrans("20000::VT Gas Flow Analyzer")) = MsgBoxResult.No Then
                                            stopTest = False
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If
                            For trendIndex As Integer = 1 To CType((resultObj.Trends.Count), Integer)
                                Dim trendItem As BETrendData = resultObj.Trends.Item(trendIndex)
                                If trendItem IsNot Nothing Then
                                    trendItem.StopTrend()
                                End If
                            Next

                        End If
                    End If

                    If resultObj.WaveformDataRecord.IsRecordStopped = False Then
                        If VT305FilteringOption.FilterSettingStopStatus Then
                            If MsgBox(PlugInView.TestGuideScreen.AutoGetTrans("20821::Recording") _
                                   & PlugInView.TestGuideScreen.AutoGetTrans("20887::"), MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, PlugInView.TestGuideScreen.AutoGetTrans("20000::VT Gas Flow Analyzer")) = MsgBoxResult.No Then
                                ' Only the leak test branch updates IsActiveRecord; declining the
                                ' stop marks the recording as not active on the form.
                                frmTestGuide.IsActiveRecord = False
                                stopTest = False
                                Exit Sub
                            End If
                        Else
                            ' When no confirmation is asked, the form is told the recording is
                            ' active.
                            frmTestGuide.IsActiveRecord = True
                        End If
                    End If


                ElseIf Me.TestID = Common.PlugInConstants.TestId.ContinuousFlows Then
                    ' Continuous-flow tests follow the full-breath pattern and do not touch
                    ' IsActiveRecord.
                    If configDataObj.ContinuousFlowTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable Then

                        If resultObj.Trends.Count > 0 Then
                            Dim trend As BETrendData = resultObj.Trends.LastItem
                            If trend IsNot Nothing Then
                                If trend.IsActive Then
                                    If VT305FilteringOption.FilterSettingStopStatus Then
                                        If MsgBox(PlugInView.TestGuideScreen.AutoGetTrans("20830::Trend") & " '" & trend.Title & " '" & PlugInView.TestGuideScreen.AutoGetTrans("20887::") _
                                        , MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, PlugInView.TestGuideScreen.AutoGetTrans("20000::VT Gas Flow Analyzer")) = MsgBoxResult.No Then
                                            stopTest = False
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If
                            For trendIndex As Integer = 1 To CType((resultObj.Trends.Count), Integer)
                                Dim trendItem As BETrendData = resultObj.Trends.Item(trendIndex)
                                If trendItem IsNot Nothing Then
                                    trendItem.StopTrend()
                                End If
                            Next

                        End If
                    End If

                    If resultObj.WaveformDataRecord.IsRecordStopped = False Then
                        If VT305FilteringOption.FilterSettingStopStatus Then
                            If MsgBox(PlugInView.TestGuideScreen.AutoGetTrans("20821::Recording") _
                                   & PlugInView.TestGuideScreen.AutoGetTrans("20887::"), MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, PlugInView.TestGuideScreen.AutoGetTrans("20000::VT Gas Flow Analyzer")) = MsgBoxResult.No Then
                                stopTest = False
                                Exit Sub
                            End If
                        End If
                    End If


                End If
            End If
            'Reset Noofbreaths counter to zero for Approximate Value
            ' Init counter the next test will start at 0 breaths counted so far
            DeviceConfiguration.noofBreaths = 0
            ' These shared fields carry breath counting and stacked parameter values between
            ' handlers, so they are zeroed or emptied here for the next test to begin clean.
            DeviceConfiguration.incrementStackedIndex = 0
            DeviceConfiguration.paramName = ""
            DeviceConfiguration.stackedValueCalculated = 0 'return accumulated breath parameter value to the original value
            DeviceConfiguration.countBreathDetected = 0
            countTrendOccurence = 0 'Initializing to ZERO after the test has Stopped to Reset the count

        Catch ex As COMException
            LogError("Exception when stopping the test.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when stopping the test.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "Method Name: frmTestGuide_StopTest_Auto()"

    ''' <summary>
    ''' StopTestAuto is called when stop button is pressed on the screen or stopTest is called from the script
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub frmTestGuide_StopTest_Auto(ByRef stopTest As Boolean) Handles frmTestGuide.StopTest_Auto
        ' The automatic stop never prompts the user. It ends any successive auto-advance run and
        ' re-enables the manual zero tools before stopping every trend of the active test type.
        Try
            'Take last autoSnap before stopping the test, if not already taken
            If PlugInView.FullScreenView.snapShotCounter = 0 Then
                frmTestGuide.UCFullScreen.AutoSnap()
            End If
            PlugInView.FullScreenView.SnapShotCounter = 0
            PlugInView.FullScreenView.snapElapseValue = 0
            frmTestGuide.IsSuccessiveAutoAdvanceTestStarted = False
            frmTestGuide.EnableManualZeroTools()

            If Me.configDataObj IsNot Nothing Then
                If Me.TestID = Common.PlugInConstants.TestId.FullBreath Then
                    If configDataObj.FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable Then
                        If resultObj.Trends.Count > 0 Then
                            Dim trend As BETrendData = resultObj.Trends.LastItem
                            ' Every trend is stopped by its 1-based index, whether it is active or
                            ' not.
                            For trendIndex As Integer = 1 To CType((resultObj.Trends.Count), Integer)
                                Dim trendItem As BETrendData = resultObj.Trends.Item(trendIndex)
                                If trendItem IsNot Nothing Then
                                    trendItem.StopTrend()
                                End If
                            Next

                        End If
                    End If
                ElseIf Me.TestID = Common.PlugInConstants.TestId.LeakTest Then
                    If configDataObj.LeakTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable Then
                        If resultObj.Trends.Count > 0 Then
                            Dim trend As BETrendData = resultObj.Trends.LastItem
                            For trendIndex As Integer = 1 To CType((resultObj.Trends.Count), Integer)
                                Dim trendItem As BETrendData = resultObj.Trends.Item(trendIndex)
                                If trendItem IsNot Nothing Then
                                    trendItem.StopTrend()
                                End If
                            Next

                        End If
                    End If

                ElseIf Me.TestID = Common.PlugInConstants.TestId.ContinuousFlows Then
                    If configDataObj.ContinuousFlowTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable Then
                        If resultObj.Trends.Count > 0 Then
                            Dim trend As BETrendData = resultObj.Trends.LastItem
                            For trendIndex As Integer = 1 To CType((resultObj.Trends.Count), Integer)
                                Dim trendItem As BETrendData = resultObj.Trends.Item(trendIndex)
                                If trendItem IsNot Nothing Then
                                    trendItem.StopTrend()
                                End If
                            Next

                        End If
                    End If
                End If
            End If

            ' The scan disposes the first open form named "WaitScreen" and leaves the loop
            ' immediately. It does not enumerate OpenForms again after that form is gone.
            ' autoDisposed ends True only when that form is found; with no open forms at all it
            ' keeps its previous value.
            For Each f As Object In Application.OpenForms
                If f.name = "WaitScreen" Then
                    f.dispose()
                    TestGuideScreen.autoDisposed = True
                    Exit For
                Else
                    TestGuideScreen.autoDisposed = False
                End If
            Next
            'Reset Noofbreaths counter to zero for Approximate Value
            ' Init counter the next test will start at 0 breaths counted so far
            DeviceConfiguration.noofBreaths = 0
            ' Same counter reset as the manual stop, so both paths leave the next test starting at
            ' zero breaths.
            DeviceConfiguration.incrementStackedIndex = 0
            DeviceConfiguration.paramName = ""
            DeviceConfiguration.stackedValueCalculated = 0 'return accumulated breath parameter value to the original value
            DeviceConfiguration.countBreathDetected = 0
            countTrendOccurence = 0 'Initializing to ZERO after the test has Stopped to Reset the count

        Catch ex As COMException
            LogError("Exception when stopping the test.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when stopping the test.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "Method Name: frmTestGuide_GetComment()"

    ''' <remarks></remarks>
    Private Sub frmTestGuide_GetComment() Handles frmTestGuide.GetComment
        ' The comment is copied into the shared commentText only when a result exists; otherwise
        ' the previous text stays.
        If (ansurTestElementObject.Result IsNot Nothing) Then
            PlugInView.TestGuideScreen.commentText = ansurTestElementObject.Result.Comment

        End If

    End Sub
#End Region

#Region "Method Name: frmTestGuide_UpdateSerialNumber()"

    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Private Sub frmTestGuide_UpdateSerialNumber(ByVal sender As Object, ByVal e As EventArgs, ByVal value As String) Handles frmTestGuide.UpdateSerialNumber
        ' deviceSerialNo is taken from Common.PlugInConstants.SerialNumber rather than from the
        ' value argument.
        deviceSerialNo = Common.PlugInConstants.SerialNumber

    End Sub
#End Region

#Region "Method Name: frmTestGuide_TestGuide_ResetGraph()"

    ''' <param name="listOfSnapshotKeys"></param>
    ''' <param name="listOfRecordOption"></param>
    ''' <param name="listOfTrend"></param>
    ''' <remarks>TestGuide_ResetGraph is called from graphs</remarks>
    Private Sub frmTestGuide_TestGuide_ResetGraph(ByRef listOfSnapshotKeys As List(Of String), ByRef listOfRecordOption As List(Of String), ByRef listOfTrend As List(Of String)) Handles frmTestGuide.TestGuide_ResetGraph
        ' Measurement tables and record measurements are rebuilt before any keys are read, so the
        ' keys returned match the fresh structures.
        resultObj.CreateMeasurementTables()

        resultObj.CreateRecordMeasurements()

        ' Keys are appended to the caller's lists, with no clearing first, so passing lists that
        ' already hold entries gives duplicates; every collection here is read by index from 1 to
        ' Count.
        For i As Integer = 1 To CType((resultObj.Snapshots.Count), Integer)
            listOfSnapshotKeys.Add(resultObj.Snapshots.snapShots(i).Key)
        Next
        For j As Integer = 1 To CType((resultObj.RecordOption.Count), Integer)
            listOfRecordOption.Add(resultObj.RecordOption.RecordOption(j).key)
        Next
        For k As Integer = 1 To CType((resultObj.Trends.Count), Integer)
            listOfTrend.Add(resultObj.Trends.Item(k).Key)
        Next
    End Sub
#End Region

#Region "Method Name: frmTestGuide_TestGuide_ResetGraph1()"

    ''' <summary>
    ''' Clears Graph when new test has Started
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmTestGuide_TestGuide_ResetGraph1() Handles frmTestGuide.TestGuide_ResetGraph1
        ' set the first counter flag to 1 when new test has started
        Common.PlugInConstants.FirstCounter = 1

        ' The full-screen view is pointed at the current waveform data before syncing, so the sync
        ' works on this result's data and not on a previous one.
        Me.frmTestGuide.UCFullScreen.UpdateWaveformReferences(resultObj.WaveFormData)
        Me.frmTestGuide.SyncWaveFormAfterResetCalc(Me.Result, False)

        ' The configuration is chosen by whichever test object is present, checked in the order
        ' full breath, leak, continuous flow, not by TestID. Convert.ToBoolean turns the Enable
        ' setting into the shared automatic-snapshot flag.
        If configDataObj.FullBreathObject IsNot Nothing Then
            Common.PlugInConstants.IsAutomaticSnapshot = Convert.ToBoolean(configDataObj.FullBreathObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable)
            CheckIfLast60SecSnapshot(configDataObj.FullBreathObject)
        ElseIf configDataObj.LeakTestObject IsNot Nothing Then
            Common.PlugInConstants.IsAutomaticSnapshot = Convert.ToBoolean(configDataObj.LeakTestObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable)
            CheckIfLast60SecSnapshot(configDataObj.LeakTestObject)
        ElseIf configDataObj.ContinuousFlowTestObject IsNot Nothing Then
            Common.PlugInConstants.IsAutomaticSnapshot = Convert.ToBoolean(configDataObj.ContinuousFlowTestObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable)
            CheckIfLast60SecSnapshot(configDataObj.ContinuousFlowTestObject)
        End If
    End Sub
#End Region

#Region "Method Name: frmTestGuide_TestGuide_ClearGraph()"

    ''' <remarks>TestGuide_ClearGraph is called from graphs</remarks>
    Private Sub frmTestGuide_TestGuide_ClearGraph() Handles frmTestGuide.TestGuide_ClearGraph
        ' Every snapshot, trend and record collection is emptied, and the elapsed time and trend
        ' interval are zeroed. The fixed-invalid trend flag and resetflag are set, and then the
        ' full-breath values are reassigned from configDataObj whatever the test type.
        resultObj.Snapshots.Clear()
        resultObj.snapShotsObj1.Clear()
        resultObj.snapShotsObj.Clear()
        resultObj.snapshotObjtemp.Clear()
        resultObj.Trends.Clear()
        resultObj.RecordOption.Clear()
        Graph.BETrendParameter.IsInvalidFixed = True
        resultObj.ElapsedTime = 0
        resultObj.SnapshotCollection.Clear()
        trendInterval = 0
        Common.PlugInConstants.resetflag = 1
        deviceConfigurationObj.AssignFullBreathValues(configDataObj)


    End Sub
#End Region

#Region "Method Name: GetTestDuration()"

    ''' <summary>
    ''' This method is used to get the duration of the test
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetTestDuration()
        ' The settings come from the first configuration object present. Automatic trending is
        ' enabled only when the Enable setting equals the text "True".
        If configDataObj.FullBreathObject IsNot Nothing Then
            If configDataObj.FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = "True" Then
                frmTestGuide.IsAutomaticTrendEnabled = True
            Else
                frmTestGuide.IsAutomaticTrendEnabled = False
            End If

            ' An indefinite test is given a duration of 0. Otherwise the duration is built from
            ' ihour, iMin and iSec, which must be set beforehand; for example 1 h, 2 min, 3 s
            ' gives 3600 + 120 + 3 = 3723 seconds.
            If configDataObj.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked Then
                iTestDuration = 0
            Else
                iTestDuration = ((ihour * 3600) + (iMin * 60) + (iSec))
            End If
        ElseIf configDataObj.LeakTestObject IsNot Nothing Then
            If configDataObj.LeakTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = "True" Then
                frmTestGuide.IsAutomaticTrendEnabled = True
            Else
                frmTestGuide.IsAutomaticTrendEnabled = False
            End If

            If configDataObj.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked Then
                iTestDuration = 0
            Else
                iTestDuration = ((ihour * 3600) + (iMin * 60) + (iSec))
            End If
        ElseIf configDataObj.ContinuousFlowTestObject IsNot Nothing Then
            If configDataObj.ContinuousFlowTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = "True" Then
                frmTestGuide.IsAutomaticTrendEnabled = True
            Else
                frmTestGuide.IsAutomaticTrendEnabled = False
            End If

            If configDataObj.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked Then
                iTestDuration = 0
            Else
                iTestDuration = ((ihour * 3600) + (iMin * 60) + (iSec))
            End If
        End If

        ' If no configuration object is present, iTestDuration keeps its previous value and is
        ' still passed to the form.
        frmTestGuide.ResetTestDuration(iTestDuration)

    End Sub

#End Region

#Region "Method Name: FormReSize()"

    ''' <summary>
    ''' This method is used to resize the screen size
    ''' </summary>
    ''' <param name="itsSetup"></param>
    ''' <remarks></remarks>
    Private Sub FormReSize(ByVal itsSetup As ITestSetup)
        ' The cast needs the setup to be an ansurCore.CTestSetup and throws InvalidCastException
        ' for any other implementation. The form handle is passed as a 32-bit integer.
        CType(itsSetup, ansurCore.CTestSetup).WindowData.Apply(frmTestGuide.Handle.ToInt32())
    End Sub

#End Region

#Region "Method Name: CreateVT305ParameterObject()"

    ''' <summary>
    ''' This method is used to create the vtplus paramter object from PDF
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateVT305ParameterObject()
        ' The list is replaced on each call, so parameters from an earlier test do not carry over.
        ' A new ParameterUnits is made after each Add so the next iteration fills a fresh entry.
        parameterDetailslist = New List(Of ParameterUnits)()
        parameterunitsObj = New ParameterUnits()
        ' The branch is chosen by the test element's TestID compared with PlugInConstants IDs, not
        ' by the Me.TestID enum used by the stop handlers.
        If ansurTestElementObject.TestID = Common.PlugInConstants.FullBreadthParameterTestId Then
            For i As Integer = 0 To configDataObj.FullBreathObject.ParameterSetting.StandardList.Count - 1

                ' Standard parameters whose display name contains the translated low-pressure text
                ' are renamed. The new name is the translated name of the pressure port entry at
                ' index 1, followed by the translated pressure suffix; every other parameter keeps
                ' its display name.
                If configDataObj.FullBreathObject.ParameterSetting.StandardList(i).DisplayName.Contains(commonClassObject.LanguageSet.Translate("VTPlus", "21048::Low Pressure")) Then
                    parameterunitsObj.ParameterName = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(1).DisplayName) & commonClassObject.LanguageSet.Translate("VTPlus", "21049:: Pressure")
                Else
                    parameterunitsObj.ParameterName = configDataObj.FullBreathObject.ParameterSetting.StandardList(i).DisplayName
                End If

                parameterunitsObj.UnitName = configDataObj.FullBreathObject.ParameterSetting.StandardList(i).UnitSelected
                parameterunitsObj.keyName = configDataObj.FullBreathObject.ParameterSetting.StandardList(i).KeyName
                parameterDetailslist.Add(parameterunitsObj)
                parameterunitsObj = New ParameterUnits()

            Next

        ElseIf ansurTestElementObject.TestID = Common.PlugInConstants.LeakTestId Then
            Dim keyName As String = ""
            ' This scan takes the translated display name of the pressure port entry whose
            ' ListValueID equals the selected SetValue. If nothing matches, keyName stays empty;
            ' if several match, the last one wins.
            For j As Integer = 0 To PreferenceEntity.VentilatorTestSettingsField.VT305.PressurePort.ListValue.Length - 1
                If configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(j).ListValueID Then
                    keyName = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(j).DisplayName)
                End If
            Next


            parameterunitsObj.ParameterName = keyName & commonClassObject.LanguageSet.Translate("VTPlus", "21049:: Pressure")
            ' The unit is taken from the first leak-test parameter detail only.
            parameterunitsObj.UnitName = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(0).UnitSelected
            ' Port selections 0, 1 and 2 map to the keys HIGHPRESS, LOWPRESS and AIRPRESS. Any
            ' other value leaves keyName as the new ParameterUnits holds it.
            If configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = 0 Then
                parameterunitsObj.keyName = "HIGHPRESS"
            ElseIf configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = 1 Then
                parameterunitsObj.keyName = "LOWPRESS"
            ElseIf configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = 2 Then
                parameterunitsObj.keyName = "AIRPRESS"
            End If

            ' A leak test therefore always produces a list with exactly one parameter.
            parameterDetailslist.Add(parameterunitsObj)

        ElseIf ansurTestElementObject.TestID = Common.PlugInConstants.ContinuosFlowTestId Then
            ' For continuous flow, each configured parameter's display name, unit and key are
            ' copied unchanged, in list order.
            For k As Integer = 0 To configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList.Count - 1
                parameterunitsObj.ParameterName = configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(k).DisplayName
                parameterunitsObj.UnitName = configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(k).UnitSelected
                parameterunitsObj.keyName = configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(k).KeyName
                parameterDetailslist.Add(parameterunitsObj)
                parameterunitsObj = New ParameterUnits()

            Next


        End If
    End Sub

#End Region

End Class
