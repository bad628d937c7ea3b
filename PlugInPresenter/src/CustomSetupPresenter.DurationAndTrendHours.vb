' Keeps the test execution duration and the trend period consistent between the setup view and the
' settings object of whichever test the view's TestId selects, covering the full-breadth, leak and
' continuous-flow tests. UpdateDuration splits the TestDuration seconds into hours, minutes and
' seconds, keeps the duration from falling below the trend period, pushes the result into the test
' settings unless an XML load is in progress, and mirrors it onto the slider.
' UpdateTrendHoursValue clamps the trend hours, recomputes TrendTime in seconds, applies the
' minimum-period and maximum-hours rules, and pulls the trend period back down to the duration
' when it is longer. Both methods share TestDuration and TrendTime, and they raise
' DurationUpdating or TrendTimeUpdating while they write view fields themselves.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices

Imports DeviceAccess

Imports System.Xml.Serialization

Imports PlugInBO
Imports PlugInDTO
Imports Common


Partial Public Class CustomSetupPresenter


    ''' <summary>
    ''' Runs only the branch whose test id matches CustomSetupView.TestId, and does nothing when
    ''' none matches. View fields are recalculated only when sliderChange is True, but they are
    ''' copied into the settings on every call outside an XML load.
    ''' </summary>
    Public Sub UpdateDuration()
        Dim hoursValue As Integer
        Dim minutesValue As Integer
        Dim secondsValue As Integer

        ' These lt locals are shared by the leak-test and continuous-flow branches, and each
        ' branch fills them before use.
        Dim lthoursValue As Integer
        Dim ltminutesValue As Integer
        Dim ltsecondsValue As Integer

        Try

            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                'Execution time parameters are meaningful only when the Slider Reference changed.

                If sliderChange = True Then
                    ' Integer division gives whole minutes, Mod keeps the remainder below an hour,
                    ' and the hours take the rest. With 60 seconds per minute and 60 minutes per
                    ' hour, 3725 becomes 3725\60 = 62, so 62 Mod 60 = 2 minutes, 62\60 = 1 hour
                    ' and 3725 Mod 60 = 5 seconds.
                    minutesValue = ((TestDuration \ TimeMetric.SECONDS_PER_MINUTE) Mod TimeMetric.MINUTES_PER_HOUR)
                    hoursValue = (TestDuration \ TimeMetric.SECONDS_PER_MINUTE) \ TimeMetric.MINUTES_PER_HOUR
                    secondsValue = TestDuration Mod TimeMetric.SECONDS_PER_MINUTE

                    ' "And" does not short-circuit, so both operands are always evaluated. The
                    ' duration is replaced by the trend values only when it is shorter than
                    ' TrendTime and the trend period option is checked.
                    If TestDuration < TrendTime And CustomSetupView.FBTrendPeriodChecked Then
                        ' When DurationMessage is False, a slider duration shorter than the trend
                        ' period leaves the execution fields exactly as they were.
                        If DurationMessage = True Then
                            ' DurationUpdating is True only while these three view fields are
                            ' written. No Finally block resets it, so an exception in between
                            ' leaves it True.
                            DurationUpdating = True
                            CustomSetupView.FBTestExecutionHours = CustomSetupView.FBTrendHoursValue
                            CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBTrendMinutesValue
                            CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBTrendSecondsValue
                            DurationUpdating = False
                        End If
                    Else
                        ' The normal path: the execution fields show the split of TestDuration
                        ' computed above.
                        DurationUpdating = True
                        CustomSetupView.FBTestExecutionHours = CStr(hoursValue)
                        CustomSetupView.FBTestExecutionMinute = CStr(minutesValue)
                        CustomSetupView.FBTestExecutionSeconds = CStr(secondsValue)
                        DurationUpdating = False
                    End If
                End If

                ' CInt parses the view's text fields, so empty or non-numeric text throws here and
                ' is logged and rethrown below. During an XML load the settings object is left
                ' untouched.
                If loadingXml = False Then
                    FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = CInt(CustomSetupView.FBTestExecutionHours)
                    FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = CInt(CustomSetupView.FBTestExecutionMinute)
                    FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = CInt(CustomSetupView.FBTestExecutionSeconds)
                End If

                ' Dividing by 1 with "/" gives a Double, so the slider receives the string form of
                ' that Double.
                CustomSetupView.FBSliderValue = CStr(TestDuration / 1)

            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then

                If sliderChange = True Then

                    ' Same hours, minutes and seconds split as in the full-breadth branch, applied
                    ' to the leak-test fields.
                    ltminutesValue = ((TestDuration \ TimeMetric.SECONDS_PER_MINUTE) Mod TimeMetric.MINUTES_PER_HOUR)
                    lthoursValue = (TestDuration \ TimeMetric.SECONDS_PER_MINUTE) \ TimeMetric.MINUTES_PER_HOUR
                    ltsecondsValue = TestDuration Mod TimeMetric.SECONDS_PER_MINUTE

                    If TestDuration < TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                        If DurationMessage = True Then
                            DurationUpdating = True

                            CustomSetupView.LTTestExecutionHoursValue = CustomSetupView.LTTrendHoursValue
                            CustomSetupView.LTTestExecutionMinuteValue = CustomSetupView.LTTrendMinutesValue
                            CustomSetupView.LTTestExecutionSecondsValue = CustomSetupView.LTTrendSecondsValue
                            DurationUpdating = False
                        End If
                    Else
                        DurationUpdating = True
                        CustomSetupView.LTTestExecutionHoursValue = CStr(lthoursValue)
                        CustomSetupView.LTTestExecutionMinuteValue = CStr(ltminutesValue)
                        CustomSetupView.LTTestExecutionSecondsValue = CStr(ltsecondsValue)
                        DurationUpdating = False
                    End If
                End If

                If loadingXml = False Then
                    LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = CInt(CustomSetupView.LTTestExecutionHoursValue)
                    LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = CInt(CustomSetupView.LTTestExecutionMinuteValue)
                    LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = CInt(CustomSetupView.LTTestExecutionSecondsValue)
                End If

                CustomSetupView.LTSliderValue = CStr(TestDuration / 1)

            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then

                ' The continuous-flow test reads the LT trend period fields but writes the FB
                ' execution fields and FBSliderValue. Any change to which view fields it uses must
                ' keep this branch and the continuous-flow branch of UpdateTrendHoursValue in
                ' agreement.
                If sliderChange = True Then

                    ltminutesValue = ((TestDuration \ TimeMetric.SECONDS_PER_MINUTE) Mod TimeMetric.MINUTES_PER_HOUR)
                    lthoursValue = (TestDuration \ TimeMetric.SECONDS_PER_MINUTE) \ TimeMetric.MINUTES_PER_HOUR
                    ltsecondsValue = TestDuration Mod TimeMetric.SECONDS_PER_MINUTE

                    If TestDuration < TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                        If DurationMessage = True Then
                            DurationUpdating = True
                            CustomSetupView.FBTestExecutionHours = CustomSetupView.LTTrendHoursValue
                            CustomSetupView.FBTestExecutionMinute = CustomSetupView.LTTrendMinutesValue
                            CustomSetupView.FBTestExecutionSeconds = CustomSetupView.LTTrendSecondsValue
                            DurationUpdating = False
                        End If
                    Else
                        DurationUpdating = True
                        CustomSetupView.FBTestExecutionHours = CStr(lthoursValue)
                        CustomSetupView.FBTestExecutionMinute = CStr(ltminutesValue)
                        CustomSetupView.FBTestExecutionSeconds = CStr(ltsecondsValue)
                        DurationUpdating = False
                    End If
                End If

                ' The continuous-flow settings take their duration from the FB execution fields,
                ' the same fields this branch wrote above.
                If loadingXml = False Then
                    ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = CInt(CustomSetupView.FBTestExecutionHours)
                    ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = CInt(CustomSetupView.FBTestExecutionMinute)
                    ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = CInt(CustomSetupView.FBTestExecutionSeconds)
                End If

                CustomSetupView.FBSliderValue = CStr(TestDuration / 1)

            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' All three handlers log the same message with the stack trace and rethrow with Throw,
            ' so callers still see the original exception. The message names control loading even
            ' though it is raised from these duration updates.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERRORS)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERRORS)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERRORS)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Validates the trend hours that were entered for the current test, stores them in the graph
    ''' settings, and recomputes TrendTime in seconds. The order of steps matters: clamp hours,
    ''' store them, total the seconds, apply the minimum rule, then the maximum-hours rule, and
    ''' finally compare against TestDuration.
    ''' </summary>
    Public Sub UpdateTrendHoursValue()
        Dim hoursValue As Integer

        Try

            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                ' The branch is skipped entirely when the test's settings object is Nothing, so
                ' TrendTime keeps its previous value.
                If Not (FullBreathInterface Is Nothing) Then
                    'Testing the validity of the Trend Hours user data.
                    hoursValue = CLng(CustomSetupView.FBTrendHoursValue)
                    ' Clamps into the hours range. For example, with a maximum of 24, an entry of
                    ' 30 becomes 24, and an entry below the minimum is raised to the minimum.
                    ' Non-numeric text makes CLng throw before any clamping happens.
                    If hoursValue >= FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue Then
                        hoursValue = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue
                    End If

                    If hoursValue < FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MinimumValue Then
                        hoursValue = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MinimumValue
                    End If


                    CustomSetupView.FBTrendHoursValue = CStr(hoursValue)

                    ' CByte throws an OverflowException for values above 255, so the clamped hours
                    ' must fit in a byte.
                    FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value = CByte(CustomSetupView.FBTrendHoursValue)

                    Dim seconds As Integer
                    ' Total trend period in seconds. With 60 seconds per minute and 60 minutes per
                    ' hour, 1 h 30 m 15 s gives 3600 + 1800 + 15 = 5415, which becomes the new
                    ' TrendTime.
                    seconds = CInt(CDbl(CustomSetupView.FBTrendHoursValue) * TimeMetric.MINUTES_PER_HOUR * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.FBTrendMinutesValue) * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.FBTrendSecondsValue))
                    TrendTime = seconds


                    ' The minimum is checked against the whole period in seconds, but only the
                    ' seconds field is replaced, and TrendTime keeps the total computed above. For
                    ' example, with a minimum of 10, 0 h 0 m 5 s gives 5 < 10, so the seconds
                    ' field becomes 10.
                    If seconds < FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.MinimumValue Then
                        'Just updating the seconds values to avoid a ripple effect of updating minutes and hours, calculation again.
                        CustomSetupView.FBTrendSecondsValue = CStr(FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.MinimumValue)
                    End If


                    'Add ValueChanged logic for Max value of Hours value only(as other hierarchical timing setting value doesnt consists this type of validation)
                    If CDbl(CustomSetupView.FBTrendHoursValue) = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue Then
                        'Rule : MAX value for trend period >> not allowed any non-zero values for Minutes and/or Seconds
                        TrendTimeUpdating = True
                        ' These writes happen while TrendTimeUpdating is True, which marks them as
                        ' changes made by this method rather than by the user.
                        CustomSetupView.FBTrendMinutesValue = CStr(0)
                        CustomSetupView.FBTrendSecondsValue = CStr(0)
                        TrendTimeUpdating = False
                        ' Recomputed after zeroing, so TrendTime becomes exactly the maximum hours
                        ' in seconds; 24 hours would give 86400.
                        seconds = CInt(CDbl(CustomSetupView.FBTrendHoursValue) * TimeMetric.MINUTES_PER_HOUR * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.FBTrendMinutesValue) * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.FBTrendSecondsValue))
                        TrendTime = seconds
                    End If

                    ' When the trend period is longer than a finite test duration, and
                    ' TrendTimeMessage is True, the trend fields take the execution duration. An
                    ' indefinite run skips this check.
                    If TrendTime > TestDuration And Not CustomSetupView.FBIndefiniteChecked Then
                        'LOGIC- Change ripple effective all the sub-settings and re-validate with main setting too
                        If TrendTimeMessage = True Then
                            TrendTimeUpdating = True
                            CustomSetupView.FBTrendHoursValue = CustomSetupView.FBTestExecutionHours
                            CustomSetupView.FBTrendMinutesValue = CustomSetupView.FBTestExecutionMinute
                            CustomSetupView.FBTrendSecondsValue = CustomSetupView.FBTestExecutionSeconds
                            TrendTimeUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then
                ' Leak-test copy of the same validation, using the LT trend fields and the
                ' leak-test graph settings.
                If Not (LeakTestInterface Is Nothing) Then

                    'Testing the validity of the Trend Hours user data.
                    hoursValue = CLng(CustomSetupView.LTTrendHoursValue)
                    If hoursValue >= LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue Then
                        hoursValue = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue
                    End If

                    If hoursValue < LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MinimumValue Then
                        hoursValue = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MinimumValue
                    End If

                    CustomSetupView.LTTrendHoursValue = CStr(hoursValue)

                    ' Same byte conversion as the full-breadth branch, so the clamped leak-test
                    ' hours must also be at most 255.
                    LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value = CByte(CustomSetupView.LTTrendHoursValue)

                    Dim seconds As Integer
                    seconds = CInt(CDbl(CustomSetupView.LTTrendHoursValue) * TimeMetric.MINUTES_PER_HOUR * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendMinutesValue) * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendSecondsValue))
                    TrendTime = seconds

                    If seconds < LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.MinimumValue Then
                        'Just updating the seconds values to avoid a ripple effect of updating minutes and hours, calculation again.
                        CustomSetupView.LTTrendSecondsValue = CStr(LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.MinimumValue)
                    End If

                    If CDbl(CustomSetupView.LTTrendHoursValue) = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue Then
                        'Rule : MAX value for trend period >> not allowed any non-zero values for Minutes and/or Seconds
                        TrendTimeUpdating = True
                        CustomSetupView.LTTrendMinutesValue = CStr(0)
                        CustomSetupView.LTTrendSecondsValue = CStr(0)
                        ' Here TrendTime is recomputed while TrendTimeUpdating is still True, and
                        ' the flag is cleared afterward; the full-breadth branch clears it before
                        ' recomputing.
                        seconds = CInt(CDbl(CustomSetupView.LTTrendHoursValue) * TimeMetric.MINUTES_PER_HOUR * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendMinutesValue) * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendSecondsValue))
                        TrendTime = seconds
                        TrendTimeUpdating = False
                    End If

                    ' Same trend-longer-than-duration rule, checked against the leak test's
                    ' indefinite option and execution fields.
                    If TrendTime > TestDuration And Not CustomSetupView.LTIndefiniteChecked Then
                        If TrendTimeMessage = True Then
                            TrendTimeUpdating = True
                            CustomSetupView.LTTrendHoursValue = CustomSetupView.LTTestExecutionHoursValue
                            CustomSetupView.LTTrendMinutesValue = CustomSetupView.LTTestExecutionMinuteValue
                            CustomSetupView.LTTrendSecondsValue = CustomSetupView.LTTestExecutionSecondsValue
                            TrendTimeUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then
                ' The continuous-flow branch validates the LT trend fields against the
                ' continuous-flow graph settings.
                If Not (ContinuousFlowTestInterface Is Nothing) Then

                    'Testing the validity of the Trend Hours user data.
                    hoursValue = CLng(CustomSetupView.LTTrendHoursValue)
                    If hoursValue >= ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue Then
                        hoursValue = ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue
                    End If

                    If hoursValue < ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MinimumValue Then
                        hoursValue = ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MinimumValue
                    End If

                    CustomSetupView.LTTrendHoursValue = CStr(hoursValue)

                    ' The clamped hours are stored in the continuous-flow graph settings, not in
                    ' the leak-test settings whose view fields were read.
                    ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value = CByte(CustomSetupView.LTTrendHoursValue)

                    Dim seconds As Integer
                    seconds = CInt(CDbl(CustomSetupView.LTTrendHoursValue) * TimeMetric.MINUTES_PER_HOUR * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendMinutesValue) * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendSecondsValue))
                    TrendTime = seconds

                    If seconds < ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.MinimumValue Then
                        'Just updating the seconds values to avoid a ripple effect of updating minutes and hours, calculation again.
                        CustomSetupView.LTTrendSecondsValue = CStr(ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.MinimumValue)
                    End If

                    ' The maximum-hours rule for continuous flow zeroes the LT minute and second
                    ' fields and recomputes TrendTime from them.
                    If CDbl(CustomSetupView.LTTrendHoursValue) = ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.MaximumValue Then
                        TrendTimeUpdating = True

                        CustomSetupView.LTTrendMinutesValue = CStr(0)
                        CustomSetupView.LTTrendSecondsValue = CStr(0)

                        seconds = CInt(CDbl(CustomSetupView.LTTrendHoursValue) * TimeMetric.MINUTES_PER_HOUR * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendMinutesValue) * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendSecondsValue))
                        TrendTime = seconds

                        TrendTimeUpdating = False
                    End If

                    ' For continuous flow, the comparison uses the FB indefinite option and copies
                    ' the FB execution fields into the LT trend fields, matching the fields that
                    ' UpdateDuration writes for this test.
                    If TrendTime > TestDuration And Not CustomSetupView.FBIndefiniteChecked Then
                        If TrendTimeMessage = True Then
                            TrendTimeUpdating = True
                            CustomSetupView.LTTrendHoursValue = CustomSetupView.FBTestExecutionHours
                            CustomSetupView.LTTrendMinutesValue = CustomSetupView.FBTestExecutionMinute
                            CustomSetupView.LTTrendSecondsValue = CustomSetupView.FBTestExecutionSeconds
                            TrendTimeUpdating = False
                        End If
                    End If
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' Same log-and-rethrow handling as UpdateDuration, so invalid text or a byte overflow
            ' reaches the caller after it is logged.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERRORS)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERRORS)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERRORS)
            Throw
        End Try
    End Sub

End Class
