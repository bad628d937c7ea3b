' Keeps the test-duration and trend sampling-period inputs on the setup view within the limits of
' the selected test's settings object, and writes the clamped parts back to those settings. Each
' public method branches on CustomSetupView.TestId to one of three settings interfaces, and does
' nothing when that interface is Nothing or the ID matches none of them. Each method clamps one
' field (hours, sampling minutes or sampling seconds), recomputes a total in seconds into the
' shared TestDuration or SamplingTime field, and may then overwrite view fields with defaults or
' with the trend period's values. DurationUpdating and SamplingPeriodUpdating are True only around
' some of these presenter-made view writes. Errors are logged as warnings and rethrown to the
' caller.
Partial Public Class CustomSetupPresenter

#Region "Methods - Public"

    ''' <summary>
    ''' This method updates the graph controls according to the testExecution time ,trend period and sampling duration time
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateTestHours()
        Try
            ' Holds the whole test length in seconds, built from the hours, minutes and seconds
            ' fields; for example, 1 h 2 min 3 s gives 3723.
            Dim minutesInSeconds As Integer
            Dim maxHrs As Integer
            ' Full-breadth and continuous-flow tests both use the FB hour, minute and second
            ' fields of the view, while the leak test uses the LT fields.
            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                If Not FullBreathInterface Is Nothing Then
                    ' The CLng result is stored in an Integer, so a view value outside the Integer
                    ' range raises OverflowException, which the catches below log and rethrow; a
                    ' fractional value is rounded to the nearest whole number, with halves going
                    ' to the even one.
                    maxHrs = CLng(CustomSetupView.FBTestExecutionHours)

                    ' The comparison is >=, so reaching the maximum exactly also zeroes minutes
                    ' and seconds, and the test can never run past the hour limit; for example,
                    ' with a maximum of 24, an entry of 24 h 30 min becomes 24 h 0 min 0 s.
                    If maxHrs >= FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        maxHrs = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue
                        CustomSetupView.FBTestExecutionMinute = 0
                        CustomSetupView.FBTestExecutionSeconds = 0
                    End If

                    ' The lower clamp runs after the upper one, so if the limits ever cross, the
                    ' minimum wins.
                    If maxHrs < FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.MinimumValue Then
                        maxHrs = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.MinimumValue
                    End If

                    ' The clamped hours go back into the view before the view is read again, so
                    ' the settings value and the total below both use the clamped number rather
                    ' than the raw entry.
                    CustomSetupView.FBTestExecutionHours = maxHrs
                    ' Only the hours part goes into the settings here; minutes and seconds are
                    ' read from the view for the total but are not stored in the settings object
                    ' by this method.
                    FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = CInt(CustomSetupView.FBTestExecutionHours)
                    ' Total = hours × 3600 + minutes × 60 + seconds; for example, 2 h 15 min 10 s
                    ' gives 7200 + 900 + 10 = 8110.
                    minutesInSeconds = CInt(CustomSetupView.FBTestExecutionHours * 60 * 60 + CustomSetupView.FBTestExecutionMinute * 60 + CustomSetupView.FBTestExecutionSeconds)
                    ' TestDuration keeps this computed total even when the defaults are written
                    ' just below, so the trend comparison further down uses the total from before
                    ' any fallback.
                    TestDuration = minutesInSeconds
                    ' This checks the whole duration against the settings' overall minimum, not
                    ' the hour minimum; 0 h 0 min 5 s gives 5, and a total below the minimum sends
                    ' all three view fields back to their defaults.
                    If minutesInSeconds < FullBreathInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        ' The flag stays True only while the three default values are written, and
                        ' is False again once they are set.
                        DurationUpdating = True
                        CustomSetupView.FBTestExecutionHours = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                        CustomSetupView.FBTestExecutionMinute = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                        CustomSetupView.FBTestExecutionSeconds = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                        DurationUpdating = False
                    End If
                    ' And, not AndAlso, evaluates both sides. The snap happens only when the test
                    ' is shorter than the trend period, the trend option is checked and
                    ' DurationMessage is True. For example, TestDuration 300 with TrendTime 600
                    ' copies the trend's hours, minutes and seconds into the test fields.
                    If TestDuration < TrendTime And CustomSetupView.FBTrendPeriodChecked Then
                        If DurationMessage Then
                            DurationUpdating = True
                            ' Copying the trend's three parts makes the test length equal to the
                            ' trend period; TestDuration is not recomputed here and still holds
                            ' the shorter total.
                            CustomSetupView.FBTestExecutionHours = CustomSetupView.FBTrendHoursValue
                            CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBTrendMinutesValue
                            CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBTrendSecondsValue
                            DurationUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then
                If Not LeakTestInterface Is Nothing Then
                    ' Same steps as the full-breadth branch, applied to the LT view fields and the
                    ' leak test's settings limits.
                    maxHrs = CLng(CustomSetupView.LTTestExecutionHoursValue)

                    If maxHrs >= LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        maxHrs = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue
                        CustomSetupView.LTTestExecutionMinuteValue = 0
                        CustomSetupView.LTTestExecutionSecondsValue = 0
                    End If

                    If maxHrs < LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MinimumValue Then
                        maxHrs = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MinimumValue
                    End If

                    CustomSetupView.LTTestExecutionHoursValue = maxHrs
                    LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = CInt(CustomSetupView.LTTestExecutionHoursValue)
                    minutesInSeconds = CInt(CustomSetupView.LTTestExecutionHoursValue * 60 * 60 + CustomSetupView.LTTestExecutionMinuteValue * 60 + CustomSetupView.LTTestExecutionSecondsValue)
                    TestDuration = minutesInSeconds
                    ' A total below the overall minimum resets the LT hours, minutes and seconds
                    ' to the leak test's defaults; TestDuration still holds the total from before
                    ' the reset.
                    If minutesInSeconds < LeakTestInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        CustomSetupView.LTTestExecutionHoursValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                        CustomSetupView.LTTestExecutionMinuteValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                        CustomSetupView.LTTestExecutionSecondsValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                    End If
                    ' The test fields are overwritten with the LT trend values only when the test
                    ' is shorter than TrendTime, the LT trend option is checked and
                    ' DurationMessage is True.
                    If TestDuration < TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                        If (DurationMessage) Then
                            DurationUpdating = True
                            CustomSetupView.LTTestExecutionHoursValue = CustomSetupView.LTTrendHoursValue
                            CustomSetupView.LTTestExecutionMinuteValue = CustomSetupView.LTTrendMinutesValue
                            CustomSetupView.LTTestExecutionSecondsValue = CustomSetupView.LTTrendSecondsValue
                            DurationUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then
                If Not ContinuousFlowTestInterface Is Nothing Then
                    ' The continuous-flow branch reads and writes the FB view fields and checks
                    ' FBTrendPeriodChecked, but takes every limit and default from its own
                    ' settings object.
                    maxHrs = CLng(CustomSetupView.FBTestExecutionHours)

                    If maxHrs >= ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        maxHrs = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue
                        CustomSetupView.FBTestExecutionMinute = 0
                        CustomSetupView.FBTestExecutionSeconds = 0
                    End If

                    If maxHrs < ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MinimumValue Then
                        maxHrs = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MinimumValue
                    End If

                    CustomSetupView.FBTestExecutionHours = maxHrs
                    ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = CInt(CustomSetupView.FBTestExecutionHours)

                    ' Same total as in the other branches: hours × 3600 + minutes × 60 + seconds.
                    minutesInSeconds = CInt(CustomSetupView.FBTestExecutionHours * 60 * 60 + CustomSetupView.FBTestExecutionMinute * 60 + CustomSetupView.FBTestExecutionSeconds)
                    TestDuration = minutesInSeconds
                    ' Below the continuous-flow overall minimum, the FB fields fall back to the
                    ' continuous-flow defaults, with DurationUpdating set only while they are
                    ' written.
                    If minutesInSeconds < ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        DurationUpdating = True
                        CustomSetupView.FBTestExecutionHours = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                        CustomSetupView.FBTestExecutionMinute = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                        CustomSetupView.FBTestExecutionSeconds = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                        DurationUpdating = False
                    End If
                    ' The trend snap here uses the FB trend fields and the FB trend checkbox.
                    If TestDuration < TrendTime And CustomSetupView.FBTrendPeriodChecked Then
                        If DurationMessage Then
                            DurationUpdating = True
                            CustomSetupView.FBTestExecutionHours = CustomSetupView.FBTrendHoursValue
                            CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBTrendMinutesValue
                            CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBTrendSecondsValue
                            DurationUpdating = False
                        End If
                    End If
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' Logs the stack trace as a warning and then uses a bare Throw, so the caller receives
            ' the same exception with its stack intact; the log text is the same for every catch.
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        Catch ex As Exception
            ' VB runs the first Catch that matches, so this general catch must stay after the two
            ' specific ones; as written, all three do the same thing.
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This method updates the graph trend minimum values 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateSamplingDurationMinutes()
        Try
            ' Holds the whole sampling period in seconds: minutes × 60 + seconds.
            Dim floatSeconds As Integer
            Dim maxTestMinutes As Integer
            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                If Not FullBreathInterface Is Nothing Then
                    ' As with the hours, a value outside the Integer range raises
                    ' OverflowException, and fractions are rounded to the nearest whole number,
                    ' halves to even.
                    maxTestMinutes = CLng(CustomSetupView.FBSamplingMinutesValue)

                    ' The minutes entry is compared with the sampling period's overall maximum; at
                    ' or above it, minutes take that maximum and the per-minute limits in the Else
                    ' branch are skipped.
                    If CustomSetupView.FBSamplingMinutesValue >= FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        maxTestMinutes = CInt(FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue)
                    Else
                        ' Otherwise minutes are clamped to the Minute range; for example, with a
                        ' range of 1 to 59, 75 becomes 59 and 0 becomes 1.
                        If maxTestMinutes > FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MaximumValue Then
                            maxTestMinutes = CInt(FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MaximumValue)
                        End If
                        If maxTestMinutes < FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MinimumValue Then
                            maxTestMinutes = CInt(FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MinimumValue)
                        End If
                    End If

                    ' The clamped minutes go back into the view before the settings write and the
                    ' total below read them.
                    CustomSetupView.FBSamplingMinutesValue = maxTestMinutes
                    ' CByte accepts only 0 to 255; any other value raises OverflowException, which
                    ' is logged and rethrown.
                    FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value = CByte(CustomSetupView.FBSamplingMinutesValue)
                    ' For example, 2 min 30 s gives 2 × 60 + 30 = 150.
                    floatSeconds = CInt(CustomSetupView.FBSamplingMinutesValue * 60 + CustomSetupView.FBSamplingSecondsValue)
                    ' SamplingTime is the shared field read by the trend comparison below; it
                    ' keeps this total even if the seconds are changed on the next lines.
                    SamplingTime = floatSeconds
                    ' A total below the overall minimum puts that minimum value into the seconds
                    ' field and leaves minutes as they are.
                    If floatSeconds < FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue Then
                        CustomSetupView.FBSamplingSecondsValue = FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue
                    End If
                    ' When minutes equal the overall maximum, as they do after the clamp above
                    ' takes the first branch, seconds are zeroed so that the period stays at
                    ' exactly that many whole minutes.
                    If CustomSetupView.FBSamplingMinutesValue = FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        SamplingPeriodUpdating = True
                        CustomSetupView.FBSamplingSecondsValue = 0
                        SamplingPeriodUpdating = False
                    End If
                    ' A sampling period longer than TrendTime, with the FB trend option checked
                    ' and SamplingPeriodMessage True, is replaced by the trend's minutes and
                    ' seconds; the trend's hours are not copied.
                    If SamplingTime > TrendTime And CustomSetupView.FBTrendPeriodChecked Then
                        If SamplingPeriodMessage Then
                            SamplingPeriodUpdating = True
                            CustomSetupView.FBSamplingMinutesValue = CustomSetupView.FBTrendMinutesValue
                            CustomSetupView.FBSamplingSecondsValue = CustomSetupView.FBTrendSecondsValue
                            SamplingPeriodUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then
                If Not LeakTestInterface Is Nothing Then
                    ' Same steps as the full-breadth branch, applied to the LT sampling fields and
                    ' the leak test's graph settings.
                    maxTestMinutes = CLng(CustomSetupView.LTSamplingMinutesValue)

                    If CustomSetupView.LTSamplingMinutesValue >= LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        maxTestMinutes = CInt(LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue)
                    Else
                        If maxTestMinutes > LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MaximumValue Then
                            maxTestMinutes = CInt(LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MaximumValue)
                        End If
                        If maxTestMinutes < LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MinimumValue Then
                            maxTestMinutes = CInt(LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MinimumValue)
                        End If
                    End If

                    CustomSetupView.LTSamplingMinutesValue = maxTestMinutes
                    LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value = CByte(CustomSetupView.LTSamplingMinutesValue)
                    floatSeconds = CInt(CustomSetupView.LTSamplingMinutesValue * 60 + CustomSetupView.LTSamplingSecondsValue)
                    SamplingTime = floatSeconds
                    If floatSeconds < LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue Then
                        CustomSetupView.LTSamplingSecondsValue = LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue
                    End If
                    If CustomSetupView.LTSamplingMinutesValue = LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        SamplingPeriodUpdating = True
                        CustomSetupView.LTSamplingSecondsValue = 0
                        SamplingPeriodUpdating = False
                    End If
                    ' The LT trend snap copies only minutes and seconds, and only when
                    ' SamplingPeriodMessage is True.
                    If SamplingTime > TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                        If SamplingPeriodMessage Then
                            SamplingPeriodUpdating = True
                            CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTrendMinutesValue
                            CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTrendSecondsValue
                            SamplingPeriodUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then
                If Not ContinuousFlowTestInterface Is Nothing Then
                    ' The continuous-flow branch reads and writes the LT sampling fields and
                    ' checks LTTrendPeriodChecked, but takes its limits from the continuous-flow
                    ' graph settings.
                    maxTestMinutes = CLng(CustomSetupView.LTSamplingMinutesValue)

                    If CustomSetupView.LTSamplingMinutesValue >= ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        maxTestMinutes = CInt(ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue)
                    Else
                        If maxTestMinutes > ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MaximumValue Then
                            maxTestMinutes = CInt(ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MaximumValue)
                        End If
                        If maxTestMinutes < ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MinimumValue Then
                            maxTestMinutes = CInt(ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.MinimumValue)
                        End If
                    End If

                    CustomSetupView.LTSamplingMinutesValue = maxTestMinutes
                    ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value = CByte(CustomSetupView.LTSamplingMinutesValue)
                    ' For example, 1 min 45 s gives 105 seconds.
                    floatSeconds = CInt(CustomSetupView.LTSamplingMinutesValue * 60 + CustomSetupView.LTSamplingSecondsValue)
                    SamplingTime = floatSeconds
                    If floatSeconds < ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue Then
                        CustomSetupView.LTSamplingSecondsValue = ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue
                    End If
                    If CustomSetupView.LTSamplingMinutesValue = ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        SamplingPeriodUpdating = True
                        CustomSetupView.LTSamplingSecondsValue = 0
                        SamplingPeriodUpdating = False
                    End If
                    ' This is the same trend snap as in the leak branch, with limits taken from
                    ' the continuous-flow settings object.
                    If SamplingTime > TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                        If SamplingPeriodMessage Then
                            SamplingPeriodUpdating = True
                            CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTrendMinutesValue
                            CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTrendSecondsValue
                            SamplingPeriodUpdating = False
                        End If
                    End If
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' Each catch logs the stack trace as a warning and rethrows with Throw, so the
            ' original exception reaches the caller.
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This method updates the graph trend minimum values 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateSamplingDurationSeconds()
        Try
            Dim floatSeconds As Integer
            ' Holds the seconds entry while it is clamped; the minutes field is only read here,
            ' never changed, except by the trend snap.
            Dim maxTestSeconds As Integer

            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                If Not FullBreathInterface Is Nothing Then
                    ' Same conversion rules as above: OverflowException outside the Integer range,
                    ' and fractions rounded with halves going to even.
                    maxTestSeconds = CLng(CustomSetupView.FBSamplingSecondsValue)

                    ' The branch depends on minutes, not seconds: once minutes reach the overall
                    ' maximum, seconds are forced to 0 whatever was typed, which matches the
                    ' zeroing done by UpdateSamplingDurationMinutes.
                    If CustomSetupView.FBSamplingMinutesValue >= FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        maxTestSeconds = 0
                    Else
                        ' Otherwise seconds are clamped to the Seconds range; for example, with a
                        ' range of 0 to 59, 75 becomes 59.
                        If maxTestSeconds > FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MaximumValue Then
                            maxTestSeconds = CInt(FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MaximumValue)
                        End If
                        If maxTestSeconds < FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MinimumValue Then
                            maxTestSeconds = CInt(FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MinimumValue)
                        End If
                    End If

                    ' The clamped seconds go back into the view before the CByte conversion and
                    ' the total read them.
                    CustomSetupView.FBSamplingSecondsValue = maxTestSeconds
                    FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value = CByte(CustomSetupView.FBSamplingSecondsValue)

                    ' Total = minutes × 60 + seconds; for example, 0 min 3 s gives 3.
                    floatSeconds = CInt(CustomSetupView.FBSamplingMinutesValue * 60 + CustomSetupView.FBSamplingSecondsValue)
                    SamplingTime = floatSeconds
                    ' A total below the overall minimum puts that minimum into the seconds field,
                    ' with SamplingPeriodUpdating set only while the write happens.
                    If floatSeconds < FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue Then
                        SamplingPeriodUpdating = True
                        CustomSetupView.FBSamplingSecondsValue = FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue
                        SamplingPeriodUpdating = False
                    End If
                    ' The trend snap runs only when the sampling period is longer than TrendTime,
                    ' the FB trend option is checked and SamplingPeriodMessage is True.
                    If SamplingTime > TrendTime And CustomSetupView.FBTrendPeriodChecked Then
                        If SamplingPeriodMessage Then
                            SamplingPeriodUpdating = True
                            CustomSetupView.FBSamplingMinutesValue = CustomSetupView.FBTrendMinutesValue
                            CustomSetupView.FBSamplingSecondsValue = CustomSetupView.FBTrendSecondsValue
                            SamplingPeriodUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then
                If Not LeakTestInterface Is Nothing Then
                    ' Same clamping as the full-breadth branch, applied to the LT sampling fields
                    ' and the leak test's graph settings.
                    maxTestSeconds = CLng(CustomSetupView.LTSamplingSecondsValue)

                    If CustomSetupView.LTSamplingMinutesValue >= LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        maxTestSeconds = 0
                    Else
                        If maxTestSeconds > LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MaximumValue Then
                            maxTestSeconds = CInt(LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MaximumValue)
                        End If
                        If maxTestSeconds < LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MinimumValue Then
                            maxTestSeconds = CInt(LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MinimumValue)
                        End If
                    End If

                    CustomSetupView.LTSamplingSecondsValue = maxTestSeconds
                    LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value = CByte(CustomSetupView.LTSamplingSecondsValue)

                    ' For example, 4 min 0 s gives 240.
                    floatSeconds = CInt(CustomSetupView.LTSamplingMinutesValue * 60 + CustomSetupView.LTSamplingSecondsValue)
                    SamplingTime = floatSeconds
                    If floatSeconds < LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue Then
                        SamplingPeriodUpdating = True
                        CustomSetupView.LTSamplingSecondsValue = LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue
                        SamplingPeriodUpdating = False
                    End If
                    ' The flag is reset to False just above whenever that block runs, so this
                    ' guard skips the snap only if the flag was already True when the method
                    ' started and the minimum block did not run.
                    If Not SamplingPeriodUpdating Then
                        If SamplingTime > TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                            If SamplingPeriodMessage Then
                                SamplingPeriodUpdating = True
                                CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTrendMinutesValue
                                CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTrendSecondsValue
                                SamplingPeriodUpdating = False
                            End If
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then
                If Not ContinuousFlowTestInterface Is Nothing Then
                    ' The continuous-flow branch uses the LT sampling fields and
                    ' LTTrendPeriodChecked, with limits taken from the continuous-flow graph
                    ' settings.
                    maxTestSeconds = CLng(CustomSetupView.LTSamplingSecondsValue)

                    If CustomSetupView.LTSamplingMinutesValue >= ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MaximumValue Then
                        maxTestSeconds = 0
                    Else
                        If maxTestSeconds > ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MaximumValue Then
                            maxTestSeconds = CInt(ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MaximumValue)
                        End If
                        If maxTestSeconds < ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MinimumValue Then
                            maxTestSeconds = CInt(ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.MinimumValue)
                        End If
                    End If

                    CustomSetupView.LTSamplingSecondsValue = maxTestSeconds
                    ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value = CByte(CustomSetupView.LTSamplingSecondsValue)

                    ' Same total as the other branches: minutes × 60 + seconds.
                    floatSeconds = CInt(CustomSetupView.LTSamplingMinutesValue * 60 + CustomSetupView.LTSamplingSecondsValue)
                    SamplingTime = floatSeconds
                    If floatSeconds < ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue Then
                        SamplingPeriodUpdating = True
                        CustomSetupView.LTSamplingSecondsValue = ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.MinimumValue
                        SamplingPeriodUpdating = False
                    End If
                    ' As in the leak branch, the snap is skipped only when SamplingPeriodUpdating
                    ' is still True at this point.
                    If Not SamplingPeriodUpdating Then
                        If SamplingTime > TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                            If SamplingPeriodMessage Then
                                SamplingPeriodUpdating = True
                                CustomSetupView.LTSamplingMinutesValue = CustomSetupView.LTTrendMinutesValue
                                CustomSetupView.LTSamplingSecondsValue = CustomSetupView.LTTrendSecondsValue
                                SamplingPeriodUpdating = False
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' A logged warning followed by a bare Throw, so the caller still receives the original
            ' exception and its stack.
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        Catch ex As Exception
            ' Placed last so the specific catches above take precedence; every path logs and
            ' rethrows.
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Warn)
            Throw
        End Try
    End Sub

#End Region

End Class
