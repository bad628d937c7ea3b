' Keeps the minutes and seconds parts of a test's execution duration within the limits held in the
' active test's settings object, then recomputes the total duration in seconds. Both public
' methods branch on the view's TestId to one of three settings interfaces: the full-breadth and
' continuous-flow branches share the FB fields on the view, and the leak test uses the LT fields.
' After clamping, each value is written back to the view and to the settings' SetValue, the total
' goes into TestDuration, and the view is reset to defaults if that total is below the duration
' minimum. When a trend period is checked and TestDuration is shorter than TrendTime, the trend
' hours, minutes and seconds are copied into the execution fields while DurationUpdating is held
' True.
Imports System.Runtime.CompilerServices

Imports Common

Imports BO = PlugInBO
Imports DTO = PlugInDTO

Partial Public Class CustomSetupPresenter

#Region "Private methods"

    ''' <summary>
    ''' Normalises the minutes field for the selected test. When hours are at or above their
    ''' maximum, minutes and seconds are forced to zero so the duration cannot pass the top hour;
    ''' otherwise minutes are clamped to the minute range. A TestId matching none of the three
    ''' constants, or a matching interface that is Nothing, leaves everything unchanged.
    ''' </summary>
    Public Sub UpdateTestMinutes()

        Try
            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                If FullBreathInterface IsNot Nothing Then
                    ' CLng rounds the view value before CInt narrows it; a value outside the
                    ' Integer range raises OverflowException, which the general Catch below logs
                    ' and rethrows.
                    Dim longValue As Integer = CInt(CLng(CustomSetupView.FBTestExecutionMinute))
                    ' Hours are compared as Double against the hours maximum. Reaching the maximum
                    ' also rewrites hours with the maximum itself, so an entry above it is pulled
                    ' down to it.
                    If CDbl(CustomSetupView.FBTestExecutionHours) >= FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        CustomSetupView.FBTestExecutionHours = CUInt(FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue)
                        longValue = 0
                        CustomSetupView.FBTestExecutionSeconds = 0
                    Else
                        ' The upper bound is applied before the lower one, so if a minimum were
                        ' ever set above the maximum, the minimum would win.
                        If longValue > FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MaximumValue Then longValue = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MaximumValue
                        If longValue < FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MinimumValue Then longValue = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MinimumValue
                    End If
                    ' The clamped minutes are written to the view first and Minutes.SetValue is
                    ' then read back from the view, keeping the two equal. Only minutes reach the
                    ' settings here; in the hours-maximum case the zeroed seconds are written to
                    ' the view but not to Seconds.SetValue.
                    CustomSetupView.FBTestExecutionMinute = longValue
                    FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = CType(CustomSetupView.FBTestExecutionMinute, Integer)
                    ' Total seconds = hours × 3600 + minutes × 60 + seconds, using the clamped
                    ' minutes local rather than re-reading the view. Example: 1 h, 75 min and 30 s
                    ' entered with a minute maximum of 59 gives 3600 + 59 × 60 + 30 = 7170. The
                    ' Double sum is narrowed with CType, which rounds and throws OverflowException
                    ' if the total does not fit an Integer.
                    Dim secondsAmount As Integer = CType(CDbl(CustomSetupView.FBTestExecutionHours * 60 * 60) + longValue * 60L + CDbl(CustomSetupView.FBTestExecutionSeconds), Integer)
                    ' TestDuration keeps this total even when the defaults are applied just below,
                    ' so the trend comparison afterwards uses the entered duration, not the reset
                    ' one.
                    TestDuration = secondsAmount
                    ' A total under the overall duration minimum resets all three view fields to
                    ' their defaults; the settings' SetValue entries are not changed by this
                    ' reset.
                    If secondsAmount < FullBreathInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        ' While loadingXml is True, this branch leaves a short duration in the
                        ' view instead of replacing it with defaults, so the loaded values remain.
                        If Not loadingXml Then
                            CustomSetupView.FBTestExecutionHours = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                            CustomSetupView.FBTestExecutionMinute = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                            CustomSetupView.FBTestExecutionSeconds = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                        End If
                    End If
                    ' VB's And evaluates both operands. The copy runs only when the duration is
                    ' shorter than TrendTime, the trend period box is checked and DurationMessage
                    ' is True, raising the test duration to match the trend period.
                    If TestDuration < TrendTime And CustomSetupView.FBTrendPeriodChecked Then
                        If DurationMessage Then
                            ' DurationUpdating is True only while the three trend values are
                            ' copied and is cleared straight after.
                            DurationUpdating = True
                            CustomSetupView.FBTestExecutionHours = CustomSetupView.FBTrendHoursValue
                            CustomSetupView.FBTestExecutionMinute = CustomSetupView.FBTrendMinutesValue
                            CustomSetupView.FBTestExecutionSeconds = CustomSetupView.FBTrendSecondsValue
                            DurationUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then
                ' Leak-test branch: the same steps against the LT view fields and
                ' LeakTestInterface, except that the below-minimum reset is applied whatever
                ' loadingXml holds.
                If LeakTestInterface IsNot Nothing Then
                    Dim longValue As Integer = CInt(CLng(CustomSetupView.LTTestExecutionMinuteValue))
                    If CDbl(CustomSetupView.LTTestExecutionHoursValue) >= LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        CustomSetupView.LTTestExecutionHoursValue = CUInt(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue)
                        longValue = 0
                        CustomSetupView.LTTestExecutionSecondsValue = 0
                    Else
                        If longValue > LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MaximumValue Then longValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MaximumValue
                        If longValue < LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MinimumValue Then longValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MinimumValue
                    End If
                    CustomSetupView.LTTestExecutionMinuteValue = longValue
                    LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = CType(CustomSetupView.LTTestExecutionMinuteValue, Integer)
                    Dim secondsAmount As Integer = CType(CDbl(CustomSetupView.LTTestExecutionHoursValue * 60 * 60) + longValue * 60L + CDbl(CustomSetupView.LTTestExecutionSecondsValue), Integer)
                    TestDuration = secondsAmount

                    ' No loadingXml check guards this reset, so a short leak-test duration is
                    ' replaced by defaults even while XML is loading.
                    If secondsAmount < LeakTestInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        CustomSetupView.LTTestExecutionHoursValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                        CustomSetupView.LTTestExecutionMinuteValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                        CustomSetupView.LTTestExecutionSecondsValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                    End If

                    ' Uses LTTrendPeriodChecked and the LT trend values, so the FB trend settings
                    ' never affect the leak test.
                    If TestDuration < TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                        If DurationMessage Then
                            DurationUpdating = True
                            CustomSetupView.LTTestExecutionHoursValue = CustomSetupView.LTTrendHoursValue
                            CustomSetupView.LTTestExecutionMinuteValue = CustomSetupView.LTTrendMinutesValue
                            CustomSetupView.LTTestExecutionSecondsValue = CustomSetupView.LTTrendSecondsValue
                            DurationUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then
                ' Continuous-flow branch: reads and writes the same FB view fields and
                ' FBTrendPeriodChecked as the full-breadth branch, taking only its limits and
                ' defaults from ContinuousFlowTestInterface.
                If ContinuousFlowTestInterface IsNot Nothing Then
                    Dim longValue As Integer = CInt(CLng(CustomSetupView.FBTestExecutionMinute))
                    If CDbl(CustomSetupView.FBTestExecutionHours) >= ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        CustomSetupView.FBTestExecutionHours = CUInt(ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue)
                        longValue = 0
                        CustomSetupView.FBTestExecutionSeconds = 0
                    Else
                        If longValue > ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MaximumValue Then longValue = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MaximumValue
                        If longValue < ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MinimumValue Then longValue = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.MinimumValue
                    End If
                    CustomSetupView.FBTestExecutionMinute = longValue
                    ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = CType(CustomSetupView.FBTestExecutionMinute, Integer)
                    ' Same total as the full-breadth branch, e.g. 0 h, 10 min, 5 s gives 0 + 600 +
                    ' 5 = 605 seconds.
                    Dim secondsAmount As Integer = CType(CDbl(CustomSetupView.FBTestExecutionHours * 60 * 60) + longValue * 60L + CDbl(CustomSetupView.FBTestExecutionSeconds), Integer)
                    TestDuration = secondsAmount
                    ' As in the full-breadth branch, the reset to defaults is skipped while
                    ' loadingXml is True.
                    If secondsAmount < ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        If Not loadingXml Then
                            CustomSetupView.FBTestExecutionHours = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                            CustomSetupView.FBTestExecutionMinute = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                            CustomSetupView.FBTestExecutionSeconds = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                        End If
                    End If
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
        Catch exGasFlow As GasFlowAnalyzerException
            ' Each Catch logs the stack trace under the same message and rethrows with a bare
            ' Throw, which keeps the original stack. The two specific exception types must stay
            ' above the general Exception clause, since VB runs the first Catch whose type
            ' matches.
            LogError("Exception when loading the control.", exGasFlow.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCOM As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", exCOM.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Counterpart of UpdateTestMinutes for the seconds field: at or above the hours maximum it
    ''' zeroes minutes and seconds, otherwise it clamps seconds to the seconds range, then writes
    ''' them to the view and to Seconds.SetValue and recomputes TestDuration. Unlike the minutes
    ''' method, the below-minimum reset ignores loadingXml, and in the FB-field branches it is
    ''' bracketed by DurationUpdating.
    ''' </summary>
    Public Sub UpdateTestSeconds()

        Try
            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                If FullBreathInterface IsNot Nothing Then
                    ' Same CLng-then-CInt conversion as for minutes, so fractional entries are
                    ' rounded and out-of-range ones throw.
                    Dim longValue As Integer = CInt(CLng(CustomSetupView.FBTestExecutionSeconds))
                    If CDbl(CustomSetupView.FBTestExecutionHours) >= FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        CustomSetupView.FBTestExecutionHours = CUInt(FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue)
                        ' In the hours-maximum case minutes are zeroed on the view only;
                        ' Minutes.SetValue keeps whatever it held before.
                        CustomSetupView.FBTestExecutionMinute = 0
                        longValue = 0
                    Else
                        ' Clamping does not carry over into minutes: with a seconds range of 0 to
                        ' 59, an entry of 90 becomes 59 and -5 becomes 0.
                        If longValue > FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MaximumValue Then longValue = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MaximumValue
                        If longValue < FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MinimumValue Then longValue = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MinimumValue
                    End If
                    CustomSetupView.FBTestExecutionSeconds = longValue
                    FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = CType(CustomSetupView.FBTestExecutionSeconds, Integer)
                    ' Here minutes are re-read from the view while the clamped seconds local is
                    ' added: 0 h, 2 min, 15 s gives 0 + 120 + 15 = 135.
                    Dim secondsAmount As Integer = CType(CDbl(CustomSetupView.FBTestExecutionHours * 60 * 60) + CDbl(CustomSetupView.FBTestExecutionMinute * 60) + longValue, Integer)
                    TestDuration = secondsAmount
                    ' This reset runs even while loadingXml is True, unlike the reset in
                    ' UpdateTestMinutes.
                    If secondsAmount < FullBreathInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        ' DurationUpdating is raised around the three default writes, the same way
                        ' it is around the trend copy below.
                        DurationUpdating = True
                        CustomSetupView.FBTestExecutionHours = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                        CustomSetupView.FBTestExecutionMinute = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                        CustomSetupView.FBTestExecutionSeconds = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                        DurationUpdating = False
                    End If
                    ' The comparison uses the total computed before any reset, as in
                    ' UpdateTestMinutes.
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
            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then
                ' Leak-test branch of the seconds update, using the LT view fields and
                ' LeakTestInterface limits.
                If LeakTestInterface IsNot Nothing Then
                    Dim longValue As Integer = CInt(CLng(CustomSetupView.LTTestExecutionSecondsValue))
                    If CDbl(CustomSetupView.LTTestExecutionHoursValue) >= LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        CustomSetupView.LTTestExecutionHoursValue = CUInt(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue)
                        CustomSetupView.LTTestExecutionMinuteValue = 0
                        longValue = 0
                    Else
                        If longValue > LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MaximumValue Then longValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MaximumValue
                        If longValue < LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MinimumValue Then longValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MinimumValue
                    End If
                    CustomSetupView.LTTestExecutionSecondsValue = longValue
                    LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = CType(CustomSetupView.LTTestExecutionSecondsValue, Integer)
                    ' Hours and minutes come from the view after any zeroing above, so at the
                    ' hours maximum the total is exactly hours × 3600.
                    Dim secondsAmount As Integer = CType(CDbl(CustomSetupView.LTTestExecutionHoursValue * 60 * 60) + CDbl(CustomSetupView.LTTestExecutionMinuteValue * 60) + longValue, Integer)
                    TestDuration = secondsAmount
                    ' The leak-test reset neither checks loadingXml nor sets DurationUpdating,
                    ' unlike the two FB-field branches of this method.
                    If secondsAmount < LeakTestInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        CustomSetupView.LTTestExecutionHoursValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                        CustomSetupView.LTTestExecutionMinuteValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                        CustomSetupView.LTTestExecutionSecondsValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                    End If
                    ' Copies the LT trend values only when the LT trend period is checked and
                    ' DurationMessage is True.
                    If TestDuration < TrendTime And CustomSetupView.LTTrendPeriodChecked Then
                        If DurationMessage Then
                            DurationUpdating = True
                            CustomSetupView.LTTestExecutionHoursValue = CustomSetupView.LTTrendHoursValue
                            CustomSetupView.LTTestExecutionMinuteValue = CustomSetupView.LTTrendMinutesValue
                            CustomSetupView.LTTestExecutionSecondsValue = CustomSetupView.LTTrendSecondsValue
                            DurationUpdating = False
                        End If
                    End If
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then
                ' Continuous-flow branch: same FB view fields as the full-breadth branch, with
                ' limits and defaults from ContinuousFlowTestInterface.
                If ContinuousFlowTestInterface IsNot Nothing Then
                    Dim longValue As Integer = CInt(CLng(CustomSetupView.FBTestExecutionSeconds))
                    If CDbl(CustomSetupView.FBTestExecutionHours) >= ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue Then
                        CustomSetupView.FBTestExecutionHours = CUInt(ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.MaximumValue)
                        CustomSetupView.FBTestExecutionMinute = 0
                        longValue = 0
                    Else
                        If longValue > ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MaximumValue Then longValue = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MaximumValue
                        If longValue < ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MinimumValue Then longValue = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.MinimumValue
                    End If
                    CustomSetupView.FBTestExecutionSeconds = longValue
                    ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = CType(CustomSetupView.FBTestExecutionSeconds, Integer)
                    Dim secondsAmount As Integer = CType(CDbl(CustomSetupView.FBTestExecutionHours * 60 * 60) + CDbl(CustomSetupView.FBTestExecutionMinute * 60) + longValue, Integer)
                    TestDuration = secondsAmount
                    ' Reset bracketed by DurationUpdating and not conditioned on loadingXml,
                    ' matching the full-breadth branch of this method.
                    If secondsAmount < ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.MinimumValue Then
                        DurationUpdating = True
                        CustomSetupView.FBTestExecutionHours = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.DefaultValue
                        CustomSetupView.FBTestExecutionMinute = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DefaultValue
                        CustomSetupView.FBTestExecutionSeconds = ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DefaultValue
                        DurationUpdating = False
                    End If
                    ' Shares FBTrendPeriodChecked and the FB trend values with the full-breadth
                    ' branch, so both tests react to the same trend inputs.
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
        Catch exGasFlow As GasFlowAnalyzerException
            ' Same log-and-rethrow pattern as UpdateTestMinutes; the message text is identical in
            ' both methods, so only the logged stack trace tells them apart.
            LogError("Exception when loading the control.", exGasFlow.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCOM As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", exCOM.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

End Class
