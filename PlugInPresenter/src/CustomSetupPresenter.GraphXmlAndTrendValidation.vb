' Loads test-guide and graph settings from the plug-in's test interfaces into the custom setup
' view, and checks a user-entered trend period against the test duration and the sampling period.
' The two graph loaders copy nested setting values into view properties and set loadingXml to
' True. They also turn the view's hours, minutes and seconds into the shared totals TrendTime and
' SamplingTime. ValidateTrendTimer compares those totals with TestDuration, and it skips every
' check while PredefinedChanged, loadingXml or displayTrendMessage is True. Each method except
' LogError logs failures through LogError and rethrows them.
Imports System.Text
Imports Common
Imports PlugInBO
Imports PlugInDTO
Imports DeviceAccess
Imports AnsurTypeLib


Partial Public Class CustomSetupPresenter

#Region "Constant Declaration"

#End Region

#Region "Variable Declaration"

#End Region

#Region "Method"

    ''' <summary>
    ''' Loads the settings of CFTest from config file
    ''' </summary>
    Public Sub LoadCFTestGuideSettings()

        Try

            ' When ContinuousFlowTestInterface is Nothing, the GasFlowAnalyzerException thrown in
            ' the Else branch is caught by the first clause below, logged once and rethrown to the
            ' caller.
            If ContinuousFlowTestInterface IsNot Nothing Then

                ' guideSetting is typed As Object, so DisplayName, SkipButton, NAButton and
                ' AutoAdvaneButton are resolved by late binding at run time. An absent member
                ' fails only when the line runs, and that failure lands in the general Exception
                ' clause.
                Dim guideSetting As Object = ContinuousFlowTestInterface.TestGuideSetting

                ' Each label goes through Translate, which returns Nothing when commonObject is
                ' not set, so the view labels can be assigned Nothing.
                CustomSetupView.TestGuideLabel = Translate(guideSetting.DisplayName)

                CustomSetupView.SkipButtonLabel = Translate(guideSetting.SkipButton.DisplayName)

                CustomSetupView.NAButtonLabel = Translate(guideSetting.NAButton.DisplayName)

                ' The member name AutoAdvaneButton is used as spelled, here and below; the
                ' late-bound lookup must match the guide setting object's member exactly.
                CustomSetupView.SetAutoAdvanceLabel(Translate(guideSetting.AutoAdvaneButton.DisplayName))

                ' Only the check states are copied after the labels; no value is derived from them
                ' here.
                CustomSetupView.SkipButtonChecked = guideSetting.SkipButton.Checked

                CustomSetupView.NAButtonChecked = guideSetting.NAButton.Checked

                CustomSetupView.AutoAdvanceButtonChecked = guideSetting.AutoAdvaneButton.Checked

            Else
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If

        Catch gasFlowEx As GasFlowAnalyzerException
            ' GasFlowAnalyzerException and COMException are listed before Exception so each
            ' reaches its own clause. All three clauses log the same text and only the StackTrace,
            ' not the Message, and a bare Throw keeps the original stack.
            LogError("Exception when loading the control.", gasFlowEx.StackTrace)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loads the settings of FBTest from config file
    ''' </summary>
    Private Sub LoadFBGraphSettingFromXml()
        ' Holds the trend period as whole seconds before it is stored in the shared TrendTime.
        Dim trendSwTimeinTotalSec As Long

        Try
            ' ValidateTrendTimer does nothing while loadingXml is True, so any validation call
            ' made while these values are copied into the view performs no checks. This method
            ' does not set it back to False.
            loadingXml = True

            CustomSetupView.FBBreathToStackCheck = FullBreathInterface.GraphSettings.StackedSetting.BreathToStack.Enabled

            CustomSetupView.FBBreathToStackValue = FullBreathInterface.GraphSettings.StackedSetting.BreathToStack.Value

            ' CInt rounds a fractional value to the nearest integer, with halves going to even, so
            ' 2.5 selects 2 and 3.5 selects 4.
            CustomSetupView.SetFBStackVolumeSelected(CInt(FullBreathInterface.GraphSettings.StackedSetting.StackVolumeApply.Value))

            CustomSetupView.FBAutomaticSnapshotChecked = FullBreathInterface.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable

            CustomSetupView.FBTrendGraphChecked = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendGraph.Enable

            CustomSetupView.FBTrendPeriodChecked = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Checked

            ' The seconds, minutes and hours are copied into the view first. TrendTime is then
            ' computed from the view properties, so it reflects whatever the view stores, not the
            ' raw setting values.
            CustomSetupView.FBTrendSecondsValue = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Seconds.Value

            CustomSetupView.FBTrendMinutesValue = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value

            CustomSetupView.FBTrendHoursValue = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value

            ' Worked example: 1 hour, 30 minutes and 15 seconds gives 3600 + 1800 + 15 = 5415. A
            ' view value that CDbl cannot convert throws InvalidCastException, which is logged and
            ' rethrown by the general clause.
            trendSwTimeinTotalSec = CLng((CDbl(CustomSetupView.FBTrendHoursValue) * 60 * 60) + (CDbl(CustomSetupView.FBTrendMinutesValue) * 60) + CDbl(CustomSetupView.FBTrendSecondsValue))

            ' TrendTime is the total that ValidateTrendTimer later compares with TestDuration and
            ' SamplingTime.
            TrendTime = trendSwTimeinTotalSec

            CustomSetupView.FBSamplingPeriodChecked = FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked

            CustomSetupView.FBSamplingSecondsValue = FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value

            ' The sampling period has no hours part, and its minutes member is named Minute rather
            ' than Minutes.
            CustomSetupView.FBSamplingMinutesValue = FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value

            ' Worked example: 2 minutes and 30 seconds gives 120 + 30 = 150 seconds in
            ' SamplingTime.
            SamplingTime = CLng((CDbl(CustomSetupView.FBSamplingMinutesValue) * 60) + CDbl(CustomSetupView.FBSamplingSecondsValue))

            ' The breath-count settings are copied last and take no part in the TrendTime or
            ' SamplingTime totals.
            CustomSetupView.FBBreathChecked = FullBreathInterface.GraphSettings.TrendGraphSetting.NoOfBreath.Checked

            CustomSetupView.FBBreathValue = FullBreathInterface.GraphSettings.TrendGraphSetting.NoOfBreath.Value

        Catch gasFlowEx As GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loads the gas settings from config file
    ''' </summary>
    Private Sub LoadGasSettingFromXml()
        Try

            ' Wraps LoadGasSettings so that any failure from it is logged with the same message as
            ' the other loaders and then rethrown.
            LoadGasSettings()

        Catch gasFlowEx As GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Logs the exception
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As EnumMessageType = Common.EnumMessageType.ERROR)
        ' The text and the stack trace are joined with no separator, so the logged line is the
        ' message followed directly by the stack text. messageType defaults to ERROR.
        Try
            Dim logString As New StringBuilder
            logString.Append(text)
            logString.Append(exception)
            ' Me is passed as the logging source. If this call fails, the failure is written to
            ' Trace and rethrown, and from inside a caller's Catch block that new exception
            ' replaces the one being handled.
            LogClass.LogMessages(Me, logString.ToString, messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Translate method to convert the English statement to the desired language which is choosed by the user.
    ''' </summary>
    ''' <param name="text">English Statement</param>
    ''' <returns>Desired language Statement</returns>
    Public Function Translate(ByVal text As String) As String
        Try
            ' Returns Nothing when commonObject is not set. Otherwise the whole text, including
            ' any numeric prefix such as "20600::", is passed with "VTPlus" to
            ' LanguageSet.Translate.
            If commonObject IsNot Nothing Then
                Return commonObject.LanguageSet.Translate("VTPlus", text)
            End If
            Return Nothing
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Load Settings Leaktest
    ''' </summary>
    Private Sub LoadLTGraphSettingsFromXml()

        ' Same pattern as the full-breath loader, but the leak test has no stack, snapshot or
        ' breath-count settings.
        Dim trendSwTimeinTotalSec As Long

        Try
            ' Setting loadingXml first makes ValidateTrendTimer skip its checks while these
            ' leak-test values are copied.
            loadingXml = True

            CustomSetupView.LTTrendGraphChecked = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendGraph.Enable

            CustomSetupView.LTTrendPeriodChecked = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Checked

            CustomSetupView.LTTrendSecondsValue = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Seconds.Value

            CustomSetupView.LTTrendMinutesValue = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value

            CustomSetupView.LTTrendHoursValue = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value

            ' Worked example: 0 hours, 2 minutes and 0 seconds gives a TrendTime of 120 seconds.
            trendSwTimeinTotalSec = CLng((CDbl(CustomSetupView.LTTrendHoursValue) * 60 * 60) + (CDbl(CustomSetupView.LTTrendMinutesValue) * 60) + CDbl(CustomSetupView.LTTrendSecondsValue))

            TrendTime = trendSwTimeinTotalSec

            CustomSetupView.LTSamplingPeriodChecked = LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked

            CustomSetupView.LTSamplingSecondsValue = LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value

            CustomSetupView.LTSamplingMinutesValue = LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value

            ' Worked example: 0 minutes and 45 seconds gives a SamplingTime of 45 seconds.
            SamplingTime = CLng((CDbl(CustomSetupView.LTSamplingMinutesValue) * 60) + CDbl(CustomSetupView.LTSamplingSecondsValue))

        Catch gasFlowEx As GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Validate Trend Timer
    ''' </summary>
    Public Sub ValidateTrendTimer()
        ' Each test branch below uses its own set of builders and integer parts. The
        ' continuous-flow branch reuses the locals of the full-breath branch.
        Dim stringBuilder As StringBuilder
        Dim samplingResultHours As Integer
        Dim samplingResultsInHoursroot As Integer
        Dim messageStringBuilder As StringBuilder
        Dim messageSamplingMinues As Integer
        Dim messageSamplingMinuesroot As Integer
        Dim messageSamplingResultHours As Integer
        Dim messageSamplingResultsInHoursroot As Integer
        Dim messageStringBuilderSampling As StringBuilder

        Try
            ' Set to False, whenever the value set by the user is OK
            TrendTimeUpdating = False

            ' Checks run only when PredefinedChanged, loadingXml and displayTrendMessage are all
            ' False. Once a message has been shown, displayTrendMessage stays True, because
            ' nothing in this method clears it.
            If Not PredefinedChanged Then

                If Not loadingXml Then
                    If Not displayTrendMessage Then
                        'Valiatation for FB trend time
                        If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                            ' The full-breath checks run only when the trend period box is ticked.
                            If CustomSetupView.FBTrendPeriodChecked Then
                                'Validating TrendTime should be less than testDuration
                                If TrendTime > TestDuration And TrendTime < SamplingTime And Not CustomSetupView.FBIndefiniteChecked And CustomSetupView.FBSamplingPeriodChecked And CustomSetupView.FBTrendPeriodChecked Then
                                    ' The combined case is tested first, so a trend that breaks
                                    ' both rules shows one joined message. Example: with
                                    ' TestDuration 60, SamplingTime 300 and TrendTime 120, both
                                    ' rules fail and the trend is reset to the test execution
                                    ' time.
                                    displayTrendMessage = True

                                    stringBuilder = New StringBuilder
                                    stringBuilder.Append(Translate("20600::Trend Time should be less than Test Duration."))
                                    stringBuilder.Append(vbCrLf)
                                    stringBuilder.Append(Translate("20599::Trend Time should be greater than Sampling Period."))

                                    MsgBox(stringBuilder.ToString, MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    ' TrendTimeUpdating stays True while the trend fields are
                                    ' rewritten, and it is set back to False only after all
                                    ' branches end.
                                    TrendTimeUpdating = True
                                    ' The trend fields are reset to the test execution hours,
                                    ' minutes and seconds shown in the view, which brings
                                    ' TrendTime back within TestDuration.
                                    CustomSetupView.FBTrendHoursValue = CustomSetupView.FBTestExecutionHours
                                    CustomSetupView.FBTrendMinutesValue = CustomSetupView.FBTestExecutionMinute
                                    CustomSetupView.FBTrendSecondsValue = CustomSetupView.FBTestExecutionSeconds
                                ElseIf TrendTime > TestDuration And Not CustomSetupView.FBIndefiniteChecked And CustomSetupView.FBTrendPeriodChecked Then
                                    ' Only the duration rule fails here. Example: TestDuration 60,
                                    ' TrendTime 90 and SamplingTime 30 lead to this branch.
                                    displayTrendMessage = True
                                    MsgBox(Translate("20600::Trend Time should be less than Test Duration."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    TrendTimeUpdating = True
                                    CustomSetupView.FBTrendHoursValue = CustomSetupView.FBTestExecutionHours
                                    CustomSetupView.FBTrendMinutesValue = CustomSetupView.FBTestExecutionMinute
                                    CustomSetupView.FBTrendSecondsValue = CustomSetupView.FBTestExecutionSeconds
                                ElseIf TrendTime < SamplingTime And CustomSetupView.FBSamplingPeriodChecked And CustomSetupView.FBTrendPeriodChecked Then
                                    ' Only the sampling rule fails here. The trend is raised to
                                    ' match the sampling period instead of being reset to the test
                                    ' duration.
                                    displayTrendMessage = True
                                    MsgBox(Translate("20599::Trend Time should be greater than Sampling Period."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    TrendTimeUpdating = True

                                    ' When the sampling minutes equal the configured maximum, the
                                    ' trend is rebuilt from SamplingTime in seconds. Example: 3725
                                    ' gives 3725\60\60 = 1 hour, (3725\60) Mod 60 = 2 minutes and
                                    ' 3725 Mod 60 = 5 seconds. Integer division binds tighter than
                                    ' Mod. The names stand as they are: samplingResultHours
                                    ' receives minutes and messageSamplingMinues receives seconds.
                                    If CDbl(CustomSetupView.FBSamplingMinutesValue) = FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                                        samplingResultHours = CInt(SamplingTime \ 60 Mod 60)
                                        samplingResultsInHoursroot = CInt(SamplingTime \ 60 \ 60)
                                        messageSamplingMinues = CInt(SamplingTime Mod 60)
                                        CustomSetupView.FBTrendHoursValue = CStr(samplingResultsInHoursroot)
                                        CustomSetupView.FBTrendMinutesValue = CStr(samplingResultHours)
                                        CustomSetupView.FBTrendSecondsValue = CStr(messageSamplingMinues)
                                    Else
                                        ' Otherwise the sampling minutes are split into hours and
                                        ' minutes, and the seconds are copied as they are.
                                        ' Example: 90 minutes and 15 seconds becomes 1 hour, 30
                                        ' minutes and 15 seconds, equal to the sampling period.
                                        CustomSetupView.FBTrendHoursValue = CStr(Math.Truncate(CDbl(CustomSetupView.FBSamplingMinutesValue) / 60))
                                        CustomSetupView.FBTrendMinutesValue = CStr(CDbl(CustomSetupView.FBSamplingMinutesValue) Mod 60)
                                        CustomSetupView.FBTrendSecondsValue = CustomSetupView.FBSamplingSecondsValue
                                    End If

                                End If
                            End If
                        ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then
                            ' The leak-test checks mirror the full-breath ones, but they use
                            ' LTIndefiniteChecked and LTSamplingPeriodEnable instead of a sampling
                            ' checked flag.
                            If CustomSetupView.LTTrendPeriodChecked Then
                                If TrendTime > TestDuration And TrendTime < SamplingTime And Not CustomSetupView.LTIndefiniteChecked And CustomSetupView.LTSamplingPeriodEnable And CustomSetupView.LTTrendPeriodChecked Then
                                    ' Combined case for the leak test: one message covers both
                                    ' rules, and the trend is reset to the leak-test execution
                                    ' time.
                                    displayTrendMessage = True
                                    messageStringBuilder = New StringBuilder
                                    messageStringBuilder.Append(Translate("20600::Trend Time should be less than Test Duration."))
                                    messageStringBuilder.Append(vbCrLf)
                                    messageStringBuilder.Append(Translate("20599::Trend Time should be greater than Sampling Period."))

                                    MsgBox(messageStringBuilder.ToString, MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    TrendTimeUpdating = True
                                    ' The reset target is the leak-test execution hours, minutes
                                    ' and seconds values in the view.
                                    CustomSetupView.LTTrendHoursValue = CustomSetupView.LTTestExecutionHoursValue
                                    CustomSetupView.LTTrendMinutesValue = CustomSetupView.LTTestExecutionMinuteValue
                                    CustomSetupView.LTTrendSecondsValue = CustomSetupView.LTTestExecutionSecondsValue
                                ElseIf TrendTime > TestDuration And Not CustomSetupView.LTIndefiniteChecked And CustomSetupView.LTTrendPeriodChecked Then
                                    ' Only the duration rule fails. This case is handled the same
                                    ' way as the combined one, but with a single message.
                                    displayTrendMessage = True
                                    MsgBox(Translate("20600::Trend Time should be less than Test Duration."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    TrendTimeUpdating = True
                                    CustomSetupView.LTTrendHoursValue = CustomSetupView.LTTestExecutionHoursValue
                                    CustomSetupView.LTTrendMinutesValue = CustomSetupView.LTTestExecutionMinuteValue
                                    CustomSetupView.LTTrendSecondsValue = CustomSetupView.LTTestExecutionSecondsValue
                                ElseIf TrendTime < SamplingTime And CustomSetupView.LTSamplingPeriodEnable And CustomSetupView.LTTrendPeriodChecked Then
                                    displayTrendMessage = True
                                    ' Only the sampling rule fails, and the trend is raised to
                                    ' match the sampling period.
                                    MsgBox(Translate("20599::Trend Time should be greater than Sampling Period."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    TrendTimeUpdating = True
                                    ' This compares against the leak test's own sampling maximum.
                                    ' Here messageSamplingMinuesroot receives minutes and
                                    ' messageSamplingResultHours receives seconds, for example
                                    ' 3725 seconds giving 1, 2 and 5.
                                    If CDbl(CustomSetupView.LTSamplingMinutesValue) = LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                                        messageSamplingMinuesroot = CInt(SamplingTime \ 60 Mod 60)
                                        messageSamplingResultsInHoursroot = CInt(SamplingTime \ 60 \ 60)
                                        messageSamplingResultHours = CInt(SamplingTime Mod 60)
                                        CustomSetupView.LTTrendHoursValue = CStr(messageSamplingResultsInHoursroot)
                                        CustomSetupView.LTTrendMinutesValue = CStr(messageSamplingMinuesroot)
                                        CustomSetupView.LTTrendSecondsValue = CStr(messageSamplingResultHours)
                                    Else
                                        ' As in the full-breath branch, 90 sampling minutes gives
                                        ' 1 hour and 30 minutes, with the seconds copied as they
                                        ' are.
                                        CustomSetupView.LTTrendHoursValue = CStr(Math.Truncate(CDbl(CustomSetupView.LTSamplingMinutesValue) / 60))
                                        CustomSetupView.LTTrendMinutesValue = CStr(CDbl(CustomSetupView.LTSamplingMinutesValue) Mod 60)
                                        CustomSetupView.LTTrendSecondsValue = CustomSetupView.LTSamplingSecondsValue
                                    End If
                                End If
                            End If

                        ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then
                            ' The continuous-flow test reads and writes the view's LT trend and
                            ' sampling fields. Its indefinite flag and reset target come from the
                            ' FB fields.
                            If CustomSetupView.LTTrendPeriodChecked Then
                                'For CF test it should check whether FBIndefinite is Checked or not
                                If TrendTime > TestDuration And TrendTime < SamplingTime And Not CustomSetupView.FBIndefiniteChecked And CustomSetupView.LTSamplingPeriodEnable And CustomSetupView.LTTrendPeriodChecked Then
                                    ' Combined case for continuous flow: one message, and the LT
                                    ' trend fields are set from the FB test execution time.
                                    displayTrendMessage = True
                                    messageStringBuilderSampling = New StringBuilder
                                    messageStringBuilderSampling.Append(Translate("20600::Trend Time should be less than Test Duration."))
                                    messageStringBuilderSampling.Append(vbCrLf)
                                    messageStringBuilderSampling.Append(Translate("20599::Trend Time should be greater than Sampling Period."))

                                    MsgBox(messageStringBuilderSampling.ToString, MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    TrendTimeUpdating = True
                                    ' The reset source is the FB test execution hours, minutes and
                                    ' seconds, even though the LT trend fields are the ones
                                    ' written.
                                    CustomSetupView.LTTrendHoursValue = CustomSetupView.FBTestExecutionHours
                                    CustomSetupView.LTTrendMinutesValue = CustomSetupView.FBTestExecutionMinute
                                    CustomSetupView.LTTrendSecondsValue = CustomSetupView.FBTestExecutionSeconds
                                ElseIf TrendTime > TestDuration And Not CustomSetupView.FBIndefiniteChecked And CustomSetupView.LTTrendPeriodChecked Then
                                    ' Only the duration rule fails for continuous flow, and the
                                    ' trend is reset to the FB test execution time.
                                    displayTrendMessage = True
                                    MsgBox(Translate("20600::Trend Time should be less than Test Duration."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    TrendTimeUpdating = True
                                    CustomSetupView.LTTrendHoursValue = CustomSetupView.FBTestExecutionHours
                                    CustomSetupView.LTTrendMinutesValue = CustomSetupView.FBTestExecutionMinute
                                    CustomSetupView.LTTrendSecondsValue = CustomSetupView.FBTestExecutionSeconds
                                ElseIf TrendTime < SamplingTime And CustomSetupView.LTSamplingPeriodEnable And CustomSetupView.LTTrendPeriodChecked Then
                                    displayTrendMessage = True
                                    ' Only the sampling rule fails for continuous flow, and the LT
                                    ' trend fields are raised to match the sampling period.
                                    MsgBox(Translate("20599::Trend Time should be greater than Sampling Period."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    TrendTimeUpdating = True
                                    ' This compares against the continuous-flow interface's
                                    ' sampling maximum and reuses the full-breath locals, with the
                                    ' same hour, minute and second split.
                                    If CDbl(CustomSetupView.LTSamplingMinutesValue) = ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                                        samplingResultHours = CInt(SamplingTime \ 60 Mod 60)
                                        samplingResultsInHoursroot = CInt(SamplingTime \ 60 \ 60)
                                        messageSamplingMinues = CInt(SamplingTime Mod 60)
                                        CustomSetupView.LTTrendHoursValue = CStr(samplingResultsInHoursroot)
                                        CustomSetupView.LTTrendMinutesValue = CStr(samplingResultHours)
                                        CustomSetupView.LTTrendSecondsValue = CStr(messageSamplingMinues)

                                    Else
                                        ' Splits the LT sampling minutes as in the other branches,
                                        ' for example 150 minutes giving 2 hours and 30 minutes.
                                        CustomSetupView.LTTrendHoursValue = CStr(Math.Truncate(CDbl(CustomSetupView.LTSamplingMinutesValue) / 60))
                                        CustomSetupView.LTTrendMinutesValue = CStr(CDbl(CustomSetupView.LTSamplingMinutesValue) Mod 60)
                                        CustomSetupView.LTTrendSecondsValue = CustomSetupView.LTSamplingSecondsValue
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' This is reached only on a normal exit. When an exception leaves the Try, this line
            ' is skipped and TrendTimeUpdating keeps its last value.
            TrendTimeUpdating = False
        Catch gasFlowEx As GasFlowAnalyzerException
            ' The three clauses log the same text with only the stack trace and rethrow, so a
            ' validation failure reaches the caller of ValidateTrendTimer.
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

#End Region

End Class
