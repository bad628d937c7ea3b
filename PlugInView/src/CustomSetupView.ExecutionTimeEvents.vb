' Handles user edits to the test-duration controls of the custom setup view: hours, minutes and
' seconds boxes for the full-breath and continuous-flow tests, an hours box, a seconds box and a
' trackbar for the leak test, and an indefinite checkbox. KeyPress handlers accept only digits and
' backspace. TextChanged handlers turn the text into a non-negative number and have the presenter
' recompute its hours, minutes, seconds and total duration. They then copy the presenter's
' resulting parts into the late-bound configObject. SendChangeEvent closes each change, and
' ValidateDurationTimer runs after text edits and on LostFocus. The initialized flag gates the
' TextChanged, Click and ValueChanged handlers, and every Try block logs the stack trace and
' rethrows.
Imports AnsurTypeLib

Imports Common

Imports PlugInPresenter
Imports PlugInDTO

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Typed as Object, so every member reached through it (LeakTestObject, FullBreathObject,
    ''' ContinuousFlowTestObject and their settings) is bound at run time. A missing member throws
    ''' MissingMemberException, which the generic catch logs and rethrows.
    ''' </summary>
    Private configObject As Object

    ''' <summary>
    ''' While True, the TextChanged, Click and ValueChanged handlers skip their whole body. Setting
    ''' controls then triggers no presenter update and no SendChangeEvent. KeyPress, LostFocus and
    ''' Scroll ignore this flag.
    ''' </summary>
    Private initialized As Boolean


    Private Sub txtLTTextExecutionSeconds_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLTTextExecutionSeconds.TextChanged
        Try
            If Not initialized Then
                ' IsNumeric runs first so the Text < 0 comparison below, which converts the string
                ' to Double, cannot fail on text such as "" or "abc". Assigning the number 0
                ' stores the string "0". Changing Text raises this handler again: the nested call
                ' processes "0" fully, and then this call continues with "0".
                If Not IsNumeric(txtLTTextExecutionSeconds.Text) Then
                    txtLTTextExecutionSeconds.Text = 0
                End If

                ' The KeyPress filter blocks typing '-', but text set another way can still be
                ' negative, for example "-3" from pasting. IsNumeric accepts it, so it is reset
                ' here.
                If txtLTTextExecutionSeconds.Text < 0 Then
                    txtLTTextExecutionSeconds.Text = 0
                End If

                If Not PresenterObject Is Nothing Then
                    ' UpdateTestSeconds and UpdateDuration run before the copy below, so
                    ' configObject receives the hours, minutes and seconds as recomputed by the
                    ' presenter rather than the raw box value.
                    PresenterObject.UpdateTestSeconds()
                    PresenterObject.UpdateDuration()
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue

                    ' DurationMessage mirrors DurationUpdating, and it is set before
                    ' ValidateDurationTimer runs, so that call sees the current value.
                    If PresenterObject.DurationUpdating Then
                        PresenterObject.DurationMessage = True
                    Else
                        PresenterObject.DurationMessage = False
                    End If
                    PresenterObject.ValidateDurationTimer()
                End If
                ' Runs even when there is no presenter, so listeners are told of every edit made
                ' while initialized is False.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw

        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    Private Sub txtFBTestExecutionHours_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFBTestExecutionHours.KeyPress
        Try
            ' Char.IsNumber accepts any Unicode numeric character, not only 0-9. Any other key,
            ' including '-', '.' and letters, is marked handled so the box never receives it.
            If Char.IsNumber(e.KeyChar) OrElse e.KeyChar = ControlChars.Back Then

            Else
                e.Handled = True
            End If

            ' Clears the message flag on every key press, including rejected keys, before the
            ' TextChanged handler sets it again.
            If Not PresenterObject Is Nothing Then
                PresenterObject.DurationMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw

        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the three full-breath/continuous-flow boxes. Validation runs on leaving any of
    ''' them, whether or not initialized is set.
    ''' </summary>
    Private Sub txtFBTestExecutionHours_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFBTestExecutionHours.LostFocus, txtFBTestExecutionMinutes.LostFocus, txtFBTestExecutionSeconds.LostFocus
        Try
            If Not PresenterObject Is Nothing Then
                '0022156: Minimum tests durationare differents for FPA and GFA
                PresenterObject.ValidateDurationTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw

        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    Private Sub txtFBTestExecutionHours_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFBTestExecutionHours.TextChanged, txtFBTestExecutionMinutes.TextChanged, txtFBTestExecutionSeconds.TextChanged
        ' The hours, minutes and seconds boxes alike: each stores its own part of the duration.
        Dim box As TextBox = CType(sender, TextBox)
        Try
            If Not initialized Then
                If Not PresenterObject Is Nothing Then
                    ' Unlike the leak-test handlers, the text is normalised only when a presenter
                    ' exists. Without one the text stays as typed, but SendChangeEvent still
                    ' fires.
                    If Not IsNumeric(box.Text) Then
                        box.Text = 0
                    End If

                    If box.Text < 0 Then
                        box.Text = 0
                    End If

                    If Not PresenterObject Is Nothing Then
                        ' The sender picks which part the presenter re-reads. Any box other than
                        ' hours or minutes is treated as seconds.
                        If box Is txtFBTestExecutionHours Then
                            PresenterObject.UpdateTestHours()
                        ElseIf box Is txtFBTestExecutionMinutes Then
                            PresenterObject.UpdateTestMinutes()
                        Else
                            PresenterObject.UpdateTestSeconds()
                        End If
                        PresenterObject.UpdateDuration()
                        ' TestId picks which configuration object receives the recomputed parts.
                        ' For any other TestId the presenter is still updated and validated, but
                        ' configObject is left untouched.
                        If Me.TestId = Common.PlugInConstants.FullBreadthParameterTestId Then
                            configObject.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = PresenterObject.FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                            configObject.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = PresenterObject.FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                            configObject.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = PresenterObject.FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
                        ElseIf Me.TestId = Common.PlugInConstants.ContinuosFlowTestId Then
                            configObject.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = PresenterObject.ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                            configObject.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = PresenterObject.ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                            configObject.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = PresenterObject.ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
                        End If

                        If PresenterObject.DurationUpdating Then
                            PresenterObject.DurationMessage = True
                        Else
                            PresenterObject.DurationMessage = False
                        End If
                        PresenterObject.ValidateDurationTimer()
                    End If
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw

        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Delegates the indefinite toggle to the presenter, then reports the change. Like the text
    ''' handlers, it does nothing while initialized is True.
    ''' </summary>
    Private Sub chkFBIndefinite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkFBIndefinite.Click
        Try
            If Not initialized Then
                If Not PresenterObject Is Nothing Then
                    PresenterObject.IndefiniteClick()
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw

        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    Private Sub tbLTExecutionSlider_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles tbLTExecutionSlider.Scroll
        ' This handler has no Try block and is not gated by initialized, so it also acts during
        ' setup and its exceptions are not logged here.
        If Not PresenterObject Is Nothing Then
            ' Each slider step is one OneMinute, one second as on the full-breath slider, so
            ' TestDuration = Value * OneMinute. Setting Value in the branches below raises ValueChanged,
            ' which recomputes TestDuration from the new position.
            PresenterObject.TestDuration = tbLTExecutionSlider.Value * PresenterObject.OneMinute
            ' All operands use And, which does not short-circuit, so every LT...Checked() call
            ' runs each time. The first branch catches a duration below both periods with both
            ' checked; the next two handle one period alone. For example, with only sampling
            ' checked and TestDuration below SamplingTime, the second branch moves the slider to
            ' SamplingTime. The indefinite option being checked disables all three corrections.
            If PresenterObject.TestDuration < PresenterObject.SamplingTime And PresenterObject.TestDuration < PresenterObject.TrendTime And LTSamplingPeriodChecked() And LTTrendPeriodChecked() And Not LTIndefiniteChecked() Then
                ' Assigning Value raises ValueChanged, which rewrites TestDuration from the new
                ' position.
                tbLTExecutionSlider.Value = PresenterObject.TrendTime
            ElseIf PresenterObject.TestDuration < PresenterObject.SamplingTime And LTSamplingPeriodChecked() And Not LTIndefiniteChecked Then
                tbLTExecutionSlider.Value = PresenterObject.SamplingTime
            ElseIf PresenterObject.TestDuration < PresenterObject.TrendTime And LTTrendPeriodChecked() And Not LTIndefiniteChecked Then
                tbLTExecutionSlider.Value = PresenterObject.TrendTime
            End If
        End If
    End Sub

    Private Sub tbLTExecutionSlider_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbLTExecutionSlider.ValueChanged
        Try
            If Not initialized Then
                If Not PresenterObject Is Nothing Then
                    ' Zero is not kept: the slider is set back from the presenter's duration in
                    ' seconds. The quotient is a Double and is rounded on assignment. A
                    ' result outside Minimum..Maximum makes TrackBar throw
                    ' ArgumentOutOfRangeException. The assignment raises ValueChanged again with
                    ' the new value.
                    If tbLTExecutionSlider.Value = 0 Then
                        tbLTExecutionSlider.Value = PresenterObject.TestDuration / PresenterObject.OneMinute
                    End If
                    ' Converts the slider position to the presenter's duration. For example, Value
                    ' 5 with OneMinute 60 gives 300.
                    PresenterObject.TestDuration = tbLTExecutionSlider.Value * PresenterObject.OneMinute
                    ' SliderChanged is True only for the duration of UpdateDuration, so the
                    ' presenter can tell this recompute came from the slider. It is reset right
                    ' after, and no other handler sets it.
                    PresenterObject.SliderChanged = True
                    PresenterObject.UpdateDuration()
                    PresenterObject.SliderChanged = False
                    ' Unlike the text handlers, this path ends without calling
                    ' ValidateDurationTimer.
                    If PresenterObject.DurationUpdating Then
                        PresenterObject.DurationMessage = True
                    Else
                        PresenterObject.DurationMessage = True
                    End If
                End If

                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw

        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the leak-test hours and seconds boxes, with the same digit-and-backspace filter
    ''' and message reset as the full-breath hours box.
    ''' </summary>
    Private Sub txtLTExecutionHours_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLTExecutionHours.KeyPress, txtLTTextExecutionSeconds.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) OrElse e.KeyChar = ControlChars.Back Then

            Else
                e.Handled = True
            End If

            If Not PresenterObject Is Nothing Then
                PresenterObject.DurationMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw

        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the leak-test hours and seconds boxes. The duration is validated when either loses
    ''' focus, independent of initialized.
    ''' </summary>
    Private Sub txtLTExecutionHours_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTExecutionHours.LostFocus, txtLTTextExecutionSeconds.LostFocus
        Try
            If Not PresenterObject Is Nothing Then
                '0022156: Minimum tests durationare differents for FPA and GFA
                PresenterObject.ValidateDurationTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw

        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    Private Sub txtLTExecutionHours_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLTExecutionHours.TextChanged
        Try

            If Not initialized Then
                ' Same normalisation as the leak-test seconds box: a non-numeric value becomes
                ' "0". The reassignment re-enters this handler before the rest of this call runs.
                If Not IsNumeric(txtLTExecutionHours.Text) Then
                    txtLTExecutionHours.Text = 0
                End If

                If txtLTExecutionHours.Text < 0 Then
                    txtLTExecutionHours.Text = 0
                End If

                If Not PresenterObject Is Nothing Then
                    ' Only the hours part is re-read here. The seconds box has its own handler
                    ' calling UpdateTestSeconds, and both then recompute the total and copy all
                    ' three parts into configObject.LeakTestObject.
                    PresenterObject.UpdateTestHours()
                    PresenterObject.UpdateDuration()
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
                    If PresenterObject.DurationUpdating Then
                        PresenterObject.DurationMessage = True
                    Else
                        PresenterObject.DurationMessage = False
                    End If
                    PresenterObject.ValidateDurationTimer()
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", comEx.StackTrace, EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Exception)
            Throw
        End Try
    End Sub

End Class
