Imports Common
Imports System.Text
Imports PlugInDTO

Partial Public Class CustomSetupPresenter

#Region " Private fields "
#End Region

#Region " Public methods "

    ''' <summary>
    ''' This function is used to prompt error notification for values that are not within the min and max value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ValidateSamplingTimer()
        ' There are three checks per test, in priority order: the sampling period exceeds both
        ' test duration and trend time, then only the test duration, then only the trend time.
        ' Only the first matching branch shows a message and changes the sampling period.
        Try
            'SamplingPeriodUpdating is used to pass the updated values to CustomSetupView
            SamplingPeriodUpdating = False
            ' Nothing is checked while PredefinedChanged or loadingXml is True, or once a sampling
            ' message has been shown. SamplingPeriodUpdating is still reset to False at both ends.
            If (Not PredefinedChanged) Then
                If (Not loadingXml) Then
                    If (Not displaySamplingMessage) Then


                        ' FULL_BREATH_CONTINUOSFLOW reads the FB controls and LEAKTEST reads the
                        ' LT controls. Any other test id skips validation.
                        Select Case CustomSetupView.TestId

                            Case TestCaseEnum.FULL_BREATH_CONTINUOSFLOW
                                'if the sampling period is greater than Trendduration and Testduration
                                If (CustomSetupView.FBSamplingPeriodChecked = True) Then
                                    ' VB And does not short-circuit, so every view property in the
                                    ' condition is read on each call. Example: a sampling time of
                                    ' 90, test duration 60 and trend time 30, with trend checked
                                    ' and not indefinite, matches here. The sampling period then
                                    ' takes the trend time.
                                    If ((SamplingTime > TestDuration) And (SamplingTime > TrendTime) And (Not CustomSetupView.FBIndefiniteChecked) And _
                                    (CustomSetupView.FBTrendPeriodChecked = True) And (CustomSetupView.FBSamplingPeriodChecked = True)) Then

                                        ' The flag is set before MsgBox, which blocks. A call made
                                        ' while the box is open, or while the corrected values are
                                        ' written, returns at once.
                                        displaySamplingMessage = True
                                        'setting the error notification message for test duration
                                        Dim sampleTimeErr As StringBuilder = New StringBuilder()
                                        sampleTimeErr.Append(Translate("20597::Sampling Period should be less than Test Duration."))
                                        sampleTimeErr.Append(ControlChars.NewLine)
                                        sampleTimeErr.Append(Translate("20598::Sampling Period should be less than Trend Time."))
                                        MsgBox(sampleTimeErr.ToString(), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                        SamplingPeriodUpdating = True
                                        ' Only minutes and seconds are copied. The sampling period
                                        ' has no hours field, so any trend hours are not carried
                                        ' over.
                                        CustomSetupView.FBSamplingMinutesValue = CustomSetupView.FBTrendMinutesValue
                                        CustomSetupView.FBSamplingSecondsValue = CustomSetupView.FBTrendSecondsValue
                                    ElseIf ((SamplingTime > TestDuration) And (Not CustomSetupView.FBIndefiniteChecked) And (CustomSetupView.FBSamplingPeriodChecked = True)) Then
                                        displaySamplingMessage = True
                                        'setting the error notification message for test duration
                                        MsgBox(Translate("20597::Sampling Period should be less than Test Duration."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning test duration minutes and seconds value
                                        SamplingPeriodUpdating = True
                                        ' In this branch the sampling period is capped at the test
                                        ' duration's minutes and seconds. Test-duration hours are
                                        ' not copied.
                                        CustomSetupView.FBSamplingMinutesValue = CustomSetupView.FBTestExecutionMinute
                                        CustomSetupView.FBSamplingSecondsValue = CustomSetupView.FBTestExecutionSeconds
                                    ElseIf ((SamplingTime > TrendTime) And (CustomSetupView.FBTrendPeriodChecked = True) And (CustomSetupView.FBSamplingPeriodChecked = True)) Then
                                        displaySamplingMessage = True
                                        'setting the error notification message for trend time
                                        MsgBox(Translate("20598::Sampling Period should be less than Trend Time."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                        SamplingPeriodUpdating = True
                                        CustomSetupView.FBSamplingMinutesValue = CustomSetupView.FBTrendMinutesValue
                                        CustomSetupView.FBSamplingSecondsValue = CustomSetupView.FBTrendSecondsValue
                                    End If
                                End If

                            Case TestCaseEnum.LEAKTEST
                                'if the sampling period is greater than Trendduration and Testduration
                                If (CustomSetupView.LTSamplingPeriodChecked = True) Then
                                    ' This has the same three-branch order as the full-breath
                                    ' case, using the leak test's LT controls and LT test duration
                                    ' values.
                                    If ((SamplingTime > TestDuration) And (SamplingTime > TrendTime) And (Not CustomSetupView.LTIndefiniteChecked) And _
                                    (CustomSetupView.LTTrendPeriodChecked = True) And (CustomSetupView.LTSamplingPeriodChecked = True)) Then
                                        displaySamplingMessage = True
                                        'setting the error notification message for Sampling period Greater than Test duration and Trend duration
                                        Dim sampleTimeErr As StringBuilder = New StringBuilder()
                                        sampleTimeErr.Append(Translate("20597::Sampling Period should be less than Test Duration."))
                                        sampleTimeErr.Append(ControlChars.NewLine)
                                        sampleTimeErr.Append(Translate("20598::Sampling Period should be less than Trend Time."))
                                        MsgBox(sampleTimeErr.ToString(), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                        SamplingPeriodUpdating = True
                                        CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTrendMinutesValue
                                        CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTrendSecondsValue
                                    ElseIf ((SamplingTime > TestDuration) And (Not CustomSetupView.LTIndefiniteChecked) And (CustomSetupView.LTSamplingPeriodChecked = True)) Then
                                        displaySamplingMessage = True
                                        'setting the error notification message for sampling time
                                        MsgBox(Translate("20597::Sampling Period should be less than Test Duration."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning test duration minutes and seconds value
                                        SamplingPeriodUpdating = True
                                        ' The sampling period takes the leak test's duration
                                        ' minutes and seconds. Hours are dropped.
                                        CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTestExecutionMinuteValue
                                        CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTestExecutionSecondsValue
                                    ElseIf ((SamplingTime > TrendTime) And (CustomSetupView.LTTrendPeriodChecked = True) And (CustomSetupView.LTSamplingPeriodChecked = True)) Then
                                        displaySamplingMessage = True
                                        'setting the error notification message for trend time
                                        MsgBox(Translate("20598::Sampling Period should be less than Trend Time."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                        SamplingPeriodUpdating = True
                                        CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTrendMinutesValue
                                        CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTrendSecondsValue

                                    End If
                                End If

                            Case TestCaseEnum.CONTINOUS_FLOW
                                'if the sampling period is greater than Trendduration and Testduration
                                If (CustomSetupView.LTSamplingPeriodChecked = True) Then
                                    If ((SamplingTime > TestDuration) And (SamplingTime > TrendTime) And (Not CustomSetupView.FBIndefiniteChecked) And _
                                    (CustomSetupView.LTTrendPeriodChecked = True) And (CustomSetupView.LTSamplingPeriodChecked = True)) Then
                                        displaySamplingMessage = True
                                        'setting the error notification message for sampling time
                                        Dim samplingTimeErr As StringBuilder = New StringBuilder()
                                        samplingTimeErr.Append(Translate("20597::Sampling Period should be less than Test Duration."))
                                        samplingTimeErr.Append(ControlChars.NewLine)
                                        samplingTimeErr.Append(Translate("20598::Sampling Period should be less than Trend Time."))
                                        MsgBox(samplingTimeErr.ToString(), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                        SamplingPeriodUpdating = True
                                        CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTrendMinutesValue
                                        CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTrendSecondsValue

                                    ElseIf ((SamplingTime > TestDuration) And (Not CustomSetupView.FBIndefiniteChecked) And (CustomSetupView.LTSamplingPeriodChecked = True)) Then
                                        displaySamplingMessage = True
                                        'setting the error notification message for sampling time
                                        MsgBox(Translate("20597::Sampling Period should be less than Test Duration."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning Test duration minutes and seconds value
                                        SamplingPeriodUpdating = True
                                        CustomSetupView.LTSamplingMinutesValue = CustomSetupView.FBTestExecutionMinute
                                        CustomSetupView.LTSamplingSecondsValue = CustomSetupView.FBTestExecutionSeconds

                                    ElseIf ((SamplingTime > TrendTime) And (CustomSetupView.LTTrendPeriodChecked = True) And (CustomSetupView.LTSamplingPeriodChecked = True)) Then
                                        displaySamplingMessage = True
                                        'setting the error notification message for Trend time
                                        MsgBox(Translate("20598::Sampling Period should be less than Trend Time."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                        'Updating sampling period drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                        SamplingPeriodUpdating = True
                                        CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTrendMinutesValue
                                        CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTrendSecondsValue
                                    End If
                                End If
                        End Select
                    End If
                End If
            End If
            ' This normal-exit reset runs on every path that does not throw. On an exception, the
            ' reset at the top of the next call clears the flag.
            SamplingPeriodUpdating = False
        Catch ex As GasFlowAnalyzerException
            ' The error is logged and rethrown, so the view's handler still receives the
            ' exception.
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This function is used to prompt error notification for values that are not within the min and max value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ValidateDurationTimer()
        ' These are declared outside Try and are only assigned in the branch that splits
        ' SamplingTime.
        Dim timeGreaterThanTestDuration As StringBuilder
        'Timergreaterthan testduration and executionduration
        Dim timeGreaterThanDurationAndExecutionDuration As StringBuilder
        Dim samplingSecond As Integer
        Dim samplingMin As Integer
        Dim samplingHour As Integer
        Try

            'DurationUpdating is used to update the values in CustomSetupView
            DurationUpdating = False
            ' The gating matches ValidateSamplingTimer: no check while PredefinedChanged or
            ' loadingXml is set, or once a duration message has been shown.
            If (Not PredefinedChanged) Then

                If (Not loadingXml) Then
                    If (Not displayDurationMessage) Then

                        ' This is the counterpart of ValidateSamplingTimer, seen from the
                        ' test-duration side. Only the first matching branch acts, and it rewrites
                        ' the test duration's hours, minutes and seconds.
                        Select Case CustomSetupView.TestId

                            Case TestCaseEnum.FULL_BREATH_CONTINUOSFLOW
                                'Test duration should be greater than sampling period and trend time
                                If ((TestDuration < SamplingTime) And (TestDuration < TrendTime) And _
                                (CustomSetupView.FBSamplingPeriodChecked = True) And (CustomSetupView.FBTrendPeriodChecked = True) And (Not CustomSetupView.FBIndefiniteChecked)) Then

                                    timeGreaterThanDurationAndExecutionDuration = New StringBuilder()

                                    'setting the error notification message for Trend time greater than test duration and sampling period
                                    timeGreaterThanDurationAndExecutionDuration.Append(Translate("20595::Test Duration should be greater than the sampling period."))
                                    timeGreaterThanDurationAndExecutionDuration.Append(ControlChars.NewLine)
                                    timeGreaterThanDurationAndExecutionDuration.Append(Translate("20596::Test Duration should be greater than the trend time."))
                                    ' The flag is set before MsgBox. A call made while the box is
                                    ' open or the new duration is written returns without
                                    ' checking.
                                    displayDurationMessage = True
                                    MsgBox(timeGreaterThanDurationAndExecutionDuration.ToString(), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))

                                    'updating Test duration drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                    DurationUpdating = True
                                    CustomSetupView.FBTestExecutionHours = CustomSetupView.FBTrendHoursValue
                                    CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBTrendMinutesValue
                                    CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBTrendSecondsValue

                                ElseIf ((TestDuration < SamplingTime) And (CustomSetupView.FBSamplingPeriodChecked = True) And (Not CustomSetupView.FBIndefiniteChecked)) Then
                                    displayDurationMessage = True
                                    'setting the error notification message for test duration and sampling period
                                    MsgBox(Translate("20595::Test Duration should be greater than the sampling period."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))

                                    'updating Test duration drop down value by assigning sampling minutes and seconds value by sampling minutes and seconds value

                                    DurationUpdating = True

                                    ' CDbl converts the minutes string, and text that is not
                                    ' numeric throws InvalidCastException, which is logged and
                                    ' rethrown below. When the minutes equal the sampling-period
                                    ' maximum, the total SamplingTime is split into parts. For
                                    ' example, 3725 gives 3725 Mod 60 = 5 seconds, 3725 \ 60 = 62,
                                    ' 62 Mod 60 = 2 minutes and 62 \ 60 = 1 hour.
                                    If (CDbl(CustomSetupView.FBSamplingMinutesValue) = (FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod).MaximumValue) Then
                                        samplingSecond = SamplingTime Mod 60

                                        ' The backslash operator is integer division, so fractions
                                        ' are dropped before the Mod.
                                        samplingMin = (SamplingTime \ 60) Mod 60
                                        samplingHour = (SamplingTime \ 60) \ 60

                                        CustomSetupView.FBTestExecutionHours = CStr(samplingHour)
                                        CustomSetupView.FBTestExecutionMinute = CStr(samplingMin)
                                        CustomSetupView.FBTestExecutionSeconds = CStr(samplingSecond)
                                      Else

                                        ' Below the maximum, minutes and seconds are copied as
                                        ' they are and hours are forced to 0. Minutes are not
                                        ' normalized into hours here.
                                        CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBSamplingSecondsValue
                                        CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBSamplingMinutesValue
                                        CustomSetupView.FBTestExecutionHours = CStr(0)
                                    End If

                                ElseIf ((TestDuration < TrendTime) And (CustomSetupView.FBTrendPeriodChecked = True) And (Not CustomSetupView.FBIndefiniteChecked)) Then
                                    'setting the error notification message for trend time and test time /execution time 
                                    displayDurationMessage = True
                                    MsgBox(Translate("20596::Test Duration should be greater than the trend time."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))

                                    'updating Test duration drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                    DurationUpdating = True
                                    CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBTrendSecondsValue
                                    CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBTrendMinutesValue
                                    CustomSetupView.FBTestExecutionHours = CustomSetupView.FBTrendHoursValue
                                End If

                            ' The leak test uses the LT test-duration values and
                            ' LeakTestInterface's sampling-period maximum.
                            Case TestCaseEnum.LEAKTEST
                                'Test duration should be greater than sampling period and trend time
                                If ((TestDuration < SamplingTime) And (TestDuration < TrendTime) And _
                                (CustomSetupView.LTSamplingPeriodEnable) And (CustomSetupView.LTTrendPeriodChecked = True) And (Not CustomSetupView.LTIndefiniteChecked)) Then

                                    displayDurationMessage = True
                                    'setting the error notification message for Trend time greater than test duration and sampling period
                                    timeGreaterThanTestDuration = New StringBuilder()
                                    timeGreaterThanTestDuration.Append(Translate("20595::Test Duration should be greater than the sampling period."))
                                    timeGreaterThanTestDuration.Append(ControlChars.NewLine)
                                    timeGreaterThanTestDuration.Append(Translate("20596::Test Duration should be greater than the trend time."))
                                    MsgBox(timeGreaterThanTestDuration.ToString(), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))

                                    'updating Test duration drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                    DurationUpdating = True
                                    CustomSetupView.LTTestExecutionHoursValue = CustomSetupView.LTTrendHoursValue
                                    CustomSetupView.LTTestExecutionMinuteValue = CustomSetupView.LTTrendMinutesValue
                                    CustomSetupView.LTTestExecutionSecondsValue = CustomSetupView.LTTrendSecondsValue
                                ElseIf ((TestDuration < SamplingTime) And (CustomSetupView.LTSamplingPeriodEnable) And (Not CustomSetupView.LTIndefiniteChecked)) Then
                                    displayDurationMessage = True
                                    'setting the error notification message for test duration and sampling period
                                    MsgBox(Translate("20595::Test Duration should be greater than the sampling period."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))
                                    DurationUpdating = True
                                    ' This is the same split as the full-breath case. For example,
                                    ' 125 gives 0 hours, 2 minutes and 5 seconds.
                                    If (CDbl(CustomSetupView.LTSamplingMinutesValue) = (LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod).MaximumValue) Then

                                      samplingSecond = SamplingTime Mod 60

                                      samplingMin = (SamplingTime \ 60) Mod 60
                                      samplingHour = (SamplingTime \ 60) \ 60
                                      'updating testduration hour and min drop down value by assigning samping hour and min tp test duration hour and min

                                      CustomSetupView.LTTestExecutionHoursValue = CStr(samplingHour)
                                      CustomSetupView.LTTestExecutionMinuteValue = CStr(samplingMin)
                                      CustomSetupView.LTTestExecutionSecondsValue = CStr(samplingSecond)

                                    Else
                                        'updating testduration drop down value by assigning sampling minutes and seconds value by sampling minutes and seconds value
                                        CustomSetupView.LTTestExecutionSecondsValue = CustomSetupView.LTSamplingSecondsValue
                                        CustomSetupView.LTTestExecutionMinuteValue = CustomSetupView.LTSamplingMinutesValue
                                        CustomSetupView.LTTestExecutionHoursValue = CStr(0)

                                    End If

                                ElseIf ((TestDuration < TrendTime) And (CustomSetupView.LTTrendPeriodChecked = True) And (Not CustomSetupView.LTIndefiniteChecked)) Then
                                    'setting the error notification message for trend time and test duration 
                                    displayDurationMessage = True
                                    MsgBox(Translate("20596::Test Duration should be greater than the trend time."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))

                                    'updating Test duration drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value
                                    DurationUpdating = True
                                    CustomSetupView.LTTestExecutionSecondsValue = CustomSetupView.LTTrendSecondsValue
                                    CustomSetupView.LTTestExecutionMinuteValue = CustomSetupView.LTTrendMinutesValue
                                    CustomSetupView.LTTestExecutionHoursValue = CustomSetupView.LTTrendHoursValue
                                End If

                            ' Continuous flow takes its sampling-period maximum from
                            ' ContinuousFlowTestInterface. The corrected duration is written to
                            ' the FB test-duration fields.
                            Case TestCaseEnum.CONTINOUS_FLOW

                                'if the sampling period is greater than Trendduration and Testduration
                                If ((TestDuration < SamplingTime) And (TestDuration < TrendTime) _
                                And (CustomSetupView.FBSamplingPeriodChecked = True) And (CustomSetupView.FBTrendPeriodChecked = True) And (Not CustomSetupView.FBIndefiniteChecked)) Then

                                    timeGreaterThanDurationAndExecutionDuration = New StringBuilder()
                                    'setting the error notification message for Trend time greater than test duration and sampling period
                                    timeGreaterThanDurationAndExecutionDuration.Append(Translate("20595::Test Duration should be greater than the sampling period."))
                                    timeGreaterThanDurationAndExecutionDuration.Append(ControlChars.NewLine)
                                    timeGreaterThanDurationAndExecutionDuration.Append(Translate("20596::Test Duration should be greater than the trend time."))
                                    displayDurationMessage = True
                                    MsgBox(timeGreaterThanDurationAndExecutionDuration.ToString(), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))

                                    'updating Test duration drop down value by assigning trend minutes and seconds value by trend time minutes,seconds value

                                    DurationUpdating = True
                                    CustomSetupView.FBTestExecutionHours = CustomSetupView.FBTrendHoursValue
                                    CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBTrendMinutesValue
                                    CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBTrendSecondsValue

                                ElseIf ((TestDuration < SamplingTime) And (CustomSetupView.FBSamplingPeriodChecked = True) And (Not CustomSetupView.FBIndefiniteChecked)) Then

                                    displayDurationMessage = True
                                    'setting the error notification message for test duration and sampling period
                                    MsgBox(Translate("20595::Test Duration should be greater than the sampling period."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))

                                    DurationUpdating = True

                                    ' The split into hours, minutes and seconds applies only when
                                    ' the sampling minutes equal this interface's maximum.
                                    ' Otherwise the values are copied directly with hours set to
                                    ' 0.
                                    If (CDbl(CustomSetupView.FBSamplingMinutesValue) = (ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod).MaximumValue) Then

                                        samplingSecond = SamplingTime Mod 60

                                        samplingMin = (SamplingTime \ 60) Mod 60
                                        samplingHour = (SamplingTime \ 60) \ 60
                                        'updating testduration hour and min drop down value by assigning samping hour and min tp test duration hour and min

                                        CustomSetupView.FBTestExecutionHours = CStr(samplingHour)
                                        CustomSetupView.FBTestExecutionMinute = CStr(samplingMin)
                                        CustomSetupView.FBTestExecutionSeconds = CStr(samplingSecond)
                                    Else
                                        'updating testduration drop down value by assigning sampling minutes and seconds value by sampling minutes and seconds value
                                        CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBSamplingSecondsValue
                                        CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBSamplingMinutesValue
                                        CustomSetupView.FBTestExecutionHours = CStr(0)

                                    End If

                                ElseIf ((TestDuration < TrendTime) And (CustomSetupView.LTTrendPeriodChecked = True) And (Not CustomSetupView.FBIndefiniteChecked)) Then
                                    displayDurationMessage = True
                                    'setting the error notification message for trend time and test duration 
                                    MsgBox(Translate("20596::Test Duration should be greater than the trend time."), MsgBoxStyle.Information, Translate("20000::VT Gas Flow Analyzer"))

                                    DurationUpdating = True
                                    CustomSetupView.FBTestExecutionSeconds = CustomSetupView.LTTrendSecondsValue
                                    CustomSetupView.FBTestExecutionMinute = CustomSetupView.LTTrendMinutesValue
                                    CustomSetupView.FBTestExecutionHours = CustomSetupView.LTTrendHoursValue
                                End If
                        End Select
                    End If
                End If
            End If
            ' This normal-exit reset pairs with the reset at the top. An exception leaves the flag
            ' as it was until the next call.
            DurationUpdating = False
        Catch ex As GasFlowAnalyzerException
            ' The error is logged with its stack trace and rethrown unchanged.
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region
End Class
