' Handles operator input for the leak-test duration, the full-breath sampling period and the
' breath-stacking controls of CustomSetupView. Each change is passed to PresenterObject and then
' announced with SendChangeEvent. Text boxes drop keys other than digits and backspace on
' KeyPress, are coerced to a non-negative number on TextChanged, and are validated through the
' presenter's timer checks on TextChanged and LostFocus. The presenter's DurationMessage and
' SamplingPeriodMessage flags are cleared on each keystroke and, after each update, set from
' DurationUpdating or SamplingPeriodUpdating before the matching Validate call. Most value
' handlers do nothing while the shared initialized flag is True, and each non-empty handler logs
' the stack trace of any exception and rethrows it.
#Region " Option Commands "
Option Explicit On
#End Region

#Region " Imports "
Imports System.Windows.Forms
Imports AnsurTypeLib
Imports PlugInPresenter
Imports Common
#End Region

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements AnsurTypeLib.IDialog
    Implements AnsurTypeLib.ICustomControl
    Implements ICustomSetupView

#Region " Fields "
    ''' <summary>
    ''' Helper for NumericUpDown range handling. It is used through Me. without a Nothing check, so
    ''' it must be set before the Leave or ValueChanged handlers run with initialized False;
    ''' otherwise the NullReferenceException reaches the general Catch and is logged and rethrown.
    ''' </summary>
    Dim validateControlsClassObject As Common.ValidateControlsClass

#End Region

#Region " Events "
    Private Sub txtLTExecutionMinute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLTExecutionMinute.KeyPress
        Try
            ' The Key Press (textbox) event checks the input from the operator and allows number keys along with the backspace key.
            ' All other keys presses will result on the textbox causing a beep and not displaying the character.
            If Char.IsNumber(e.KeyChar) = False AndAlso e.KeyChar <> ChrW(Keys.Back) Then
                ' Setting Handled to True stops the TextBox from inserting the character: '7' and
                ' Backspace reach the box, while '-' and '.' do not, so typing alone never
                ' produces a negative or decimal value.
                e.Handled = True
            End If
            ' This runs for every key, including rejected ones, so any keystroke clears
            ' DurationMessage until TextChanged sets it again.
            If Not (PresenterObject Is Nothing) Then
                'this boolean flag is initialized to prevents an error message from appearing as the user is still entering new text within the box.
                PresenterObject.DurationMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            ' Only the stack trace goes to LogError, not ex.Message. Throw without an argument
            ' rethrows the same exception with its stack intact, so the failure still propagates
            ' after it is logged.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            ' VB takes the first Catch whose type matches, so the specific exception types come
            ' before Exception; all three bodies do the same thing.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtLTExecutionMinute_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTExecutionMinute.LostFocus
        Try
            ' This is not gated by initialized and leaves DurationMessage untouched, so
            ' ValidateDurationTimer sees whatever value the last KeyPress or TextChanged left in
            ' the flag.
            If Not (PresenterObject Is Nothing) Then
                PresenterObject.ValidateDurationTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtLTExecutionMinute_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTExecutionMinute.TextChanged
        Try
            ' The handler is skipped while initialized is True, so text written into the box then
            ' causes no presenter update, no configObject copy and no SendChangeEvent.
            If Not initialized Then
                ' IsNumeric is False for empty text, so deleting "12" down to "" turns the box
                ' into "0". Assigning Text raises TextChanged again: the nested call sees "0",
                ' passes both checks and runs the presenter updates, and then the outer call
                ' continues and runs them a second time.
                If Not IsNumeric(txtLTExecutionMinute.Text) Then
                    txtLTExecutionMinute.Text = CStr(0)
                End If
                ' CDbl cannot fail here because the text is numeric after the step above; a
                ' negative value such as "-3", which KeyPress cannot type, is also reset to "0".
                If CDbl(txtLTExecutionMinute.Text) < 0 Then
                    txtLTExecutionMinute.Text = CStr(0)
                End If
                If Not (PresenterObject Is Nothing) Then
                    ' UpdateTestMinutes runs before UpdateDuration, and the hours, minutes and
                    ' seconds are copied only after both, so configObject receives the values
                    ' these calls leave in LeakTestInterface.
                    PresenterObject.UpdateTestMinutes()
                    PresenterObject.UpdateDuration()
                    ' Each of the three parts is mirrored into configObject.LeakTestObject
                    ' separately; a part left out here would leave configObject's duration out of
                    ' step with the presenter.
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                    configObject.LeakTestObject.TestSettings.ExecutionTime.TestDuration.seconds.SetValue = PresenterObject.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
                    ' This is equivalent to DurationMessage = DurationUpdating. KeyPress cleared
                    ' the flag for this keystroke, and it is set again from the presenter's
                    ' updating state before ValidateDurationTimer runs.
                    If PresenterObject.DurationUpdating Then
                        'this boolean flag is initialized to prevents an error message from appearing as the user is still entering new text within the box.
                        PresenterObject.DurationMessage = True
                    Else
                        PresenterObject.DurationMessage = False
                    End If
                    'Timer for Duration
                    PresenterObject.ValidateDurationTimer()
                End If
                ' This is raised for every change made while initialized is False, including the
                ' nested call caused by resetting the text to "0".
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub chkLTIndefinite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLTIndefinite.CheckedChanged
        Try
            If Not initialized Then
                If Not (PresenterObject Is Nothing) Then
                    ' IndefiniteClick receives no Checked value and runs on both checking and
                    ' unchecking, so every change of state reaches the presenter as the same call.
                    PresenterObject.IndefiniteClick()
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub chkFBBreathToStack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBBreathToStack.CheckedChanged
        Try
            If Not initialized Then
                If Not (PresenterObject Is Nothing) Then
                    ' The new Checked state is passed, so the presenter gets True when the box is
                    ' checked and False when it is cleared.
                    PresenterObject.StackTest(chkFBBreathToStack.Checked)
                End If
                SendChangeEvent()

            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub rdbFBSamplingPeriod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFBSamplingPeriod.CheckedChanged
        Try
            ' Unlike the other value handlers here, this one has no initialized check, so changing
            ' rdbFBSamplingPeriod while initialized is True still calls LoadSamplingPeriod and
            ' SendChangeEvent.
            If Not (PresenterObject Is Nothing) Then
                ' CheckedChanged fires both when the button becomes checked and when it is
                ' cleared, so LoadSamplingPeriod is called with False as well as with True.
                PresenterObject.LoadSamplingPeriod(rdbFBSamplingPeriod.Checked)
            End If
            SendChangeEvent()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub rdbFBNumberOfbreath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFBNumberOfbreath.CheckedChanged
        Try
            If Not initialized Then
                If Not (PresenterObject Is Nothing) Then
                    ' This handler is gated by initialized, unlike
                    ' rdbFBSamplingPeriod_CheckedChanged. LoadFBNoOfBreaths receives True when the
                    ' button is selected and False when it is cleared.
                    PresenterObject.LoadFBNoOfBreaths(rdbFBNumberOfbreath.Checked)

                End If
                SendChangeEvent()

            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtFBSamplingMinute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFBSamplingMinute.KeyPress
        Try
            ' The Key Press (textbox) event checks the input from the operator and allows number keys along with the backspace key.
            ' All other keys presses will result on the textbox causing a beep and not displaying the character.
            If Char.IsNumber(e.KeyChar) = False AndAlso e.KeyChar <> ChrW(Keys.Back) Then
                e.Handled = True
            End If
            ' The minutes and seconds boxes share SamplingPeriodMessage, so a keystroke in either
            ' box, even a rejected one, clears the flag for the whole sampling period.
            If Not (PresenterObject Is Nothing) Then
                'this boolean flag is initialized to prevents an error message from appearing as the user is still entering new text within the box.
                PresenterObject.SamplingPeriodMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtFBSamplingMinute_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFBSamplingMinute.LostFocus
        Try
            ' This is the same call that txtFBSamplingSeconds_LostFocus makes, so leaving either
            ' box runs ValidateSamplingTimer; DurationMessage and the duration timer are not
            ' involved.
            If Not (PresenterObject Is Nothing) Then
                PresenterObject.ValidateSamplingTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtFBSamplingMinute_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFBSamplingMinute.TextChanged
        Try
            If Not initialized Then
                ' The coercion matches the duration box: empty or non-numeric text becomes "0",
                ' which re-enters this handler once before the outer call goes on.
                If Not IsNumeric(txtFBSamplingMinute.Text) Then
                    txtFBSamplingMinute.Text = CStr(0)
                End If
                If CDbl(txtFBSamplingMinute.Text) < 0 Then
                    txtFBSamplingMinute.Text = CStr(0)
                End If
                If Not (PresenterObject Is Nothing) Then
                    ' Only the minutes part is pushed here. txtFBSamplingSeconds_TextChanged
                    ' pushes the seconds through UpdateSamplingDurationSeconds, and then both set
                    ' SamplingPeriodMessage and call ValidateSamplingTimer.
                    PresenterObject.UpdateSamplingDurationMinutes()
                    ' This is equivalent to SamplingPeriodMessage = SamplingPeriodUpdating. It is
                    ' read after the update call, so it reflects the state that call leaves.
                    If PresenterObject.SamplingPeriodUpdating Then
                        'this boolean flag is initialized to prevents an error message from appearing as the user is still entering new text within the box.
                        PresenterObject.SamplingPeriodMessage = True
                    Else
                        PresenterObject.SamplingPeriodMessage = False
                    End If
                    PresenterObject.ValidateSamplingTimer()
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtFBSamplingSeconds_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFBSamplingSeconds.KeyPress
        Try
            ' The Key Press (textbox) event checks the input from the operator and allows number keys along with the backspace key.
            ' All other keys presses will result on the textbox causing a beep and not displaying the character.
            If Char.IsNumber(e.KeyChar) = False AndAlso e.KeyChar <> ChrW(Keys.Back) Then
                e.Handled = True
            End If
            ' The shared sampling flag is cleared just as in the minutes box, for accepted and
            ' rejected keys alike.
            If Not (PresenterObject Is Nothing) Then
                'this boolean flag is initialized to prevents an error message from appearing as the user is still entering new text within the box.
                PresenterObject.SamplingPeriodMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtFBSamplingSeconds_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFBSamplingSeconds.LostFocus
        Try
            If Not (PresenterObject Is Nothing) Then
                PresenterObject.ValidateSamplingTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtFBSamplingSeconds_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFBSamplingSeconds.TextChanged
        Try
            If Not initialized Then
                ' Only empty, non-numeric and negative text is corrected here; a value such as
                ' "75" reaches UpdateSamplingDurationSeconds unchanged.
                If Not IsNumeric(txtFBSamplingSeconds.Text) Then
                    txtFBSamplingSeconds.Text = CStr(0)
                End If
                If CDbl(txtFBSamplingSeconds.Text) < 0 Then
                    txtFBSamplingSeconds.Text = CStr(0)
                End If
                If Not (PresenterObject Is Nothing) Then
                    ' Order matters here: the update comes first, then the message flag is taken
                    ' from SamplingPeriodUpdating, and then ValidateSamplingTimer runs.
                    PresenterObject.UpdateSamplingDurationSeconds()
                    If PresenterObject.SamplingPeriodUpdating Then
                        'this boolean flag is initialized to prevents an error message from appearing as the user is still entering new text within the box.
                        PresenterObject.SamplingPeriodMessage = True
                    Else
                        PresenterObject.SamplingPeriodMessage = False
                    End If
                    PresenterObject.ValidateSamplingTimer()
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudFBBreathStack_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFBBreathStack.Enter
        Try
            ' UpDownBase.Select marks text in the control's edit box from position 0. The length
            ' comes from Len applied to the Decimal Value, not from the length of the displayed
            ' string.
            nudFBBreathStack.Select(0, Len(nudFBBreathStack.Value))
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    'Handles the KeyUp event when an arrow key is pressed
    Private Sub nudFBBreathStack_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudFBBreathStack.KeyUp
        Try
            ' This runs on the release of any key, not only the arrow keys, and is skipped while
            ' initialized is True.
            If Not initialized Then
                ' Below Maximum the value is sent through the ValueChanged handler directly;
                ' passing Nothing works because that handler reads neither argument. At Maximum,
                ' for example Value 10 with Maximum 10, the text is only selected again.
                If nudFBBreathStack.Value < nudFBBreathStack.Maximum Then
                    nudFBBreathStack_ValueChanged(Nothing, Nothing)
                Else
                    ' The Enter handler is reused with the control itself as sender, so the same
                    ' selection rule applies and a following keystroke replaces the selected text.
                    nudFBBreathStack_Enter(Me.nudFBBreathStack, New System.EventArgs)
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudFBBreathStack_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFBBreathStack.Leave
        Try
            ' The control's own DecimalPlaces and Minimum are passed, so changing them in the
            ' designer changes what UpDownControlLeave works with. No presenter call or
            ' SendChangeEvent follows here.
            If Not (initialized) Then
                'check if value in the NumericUpDown is within range adjust accordingly
                Me.validateControlsClassObject.UpDownControlLeave(Me.nudFBBreathStack, Me.nudFBBreathStack.DecimalPlaces, Me.nudFBBreathStack.Minimum)
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudFBBreathStack_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFBBreathStack.ValueChanged
        Try
            If Not initialized Then
                If Not (PresenterObject Is Nothing) Then
                    If Not PresenterObject.FullBreathInterface Is Nothing Then
                        ' UpDownConfigure is given the control's current Minimum and Maximum
                        ' before the value is copied, and it runs only when both PresenterObject
                        ' and FullBreathInterface exist.
                        Me.validateControlsClassObject.UpDownConfigure(Me.nudFBBreathStack, Me.nudFBBreathStack.Minimum, Me.nudFBBreathStack.Maximum)
                        ' CByte rounds to the nearest whole number with ties to even (2.5 becomes
                        ' 2, 3.5 becomes 4) and throws OverflowException below 0 or above 255; the
                        ' general Catch logs that exception and rethrows it.
                        PresenterObject.FullBreathInterface.GraphSettings.StackedSetting.BreathToStack.Value = CByte(nudFBBreathStack.Value)
                    End If
                End If
                ' This is raised even when PresenterObject or FullBreathInterface is Nothing, so
                ' listeners are told of a change although no setting was stored.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudFBBreathDetectThreshold_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFBBreathDetectThreshold.Enter
        Try

            ' The selection is the same as in nudFBBreathStack_Enter: from position 0, with a
            ' length given by Len of this control's Value.
            nudFBBreathDetectThreshold.Select(0, Len(nudFBBreathDetectThreshold.Value))

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudFBBreathDetectThreshold_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudFBBreathDetectThreshold.KeyUp

    End Sub

    Private Sub nudFBBreathDetectThreshold_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFBBreathDetectThreshold.Leave
        Try
            ' Only the helper's range handling runs on leave; nothing here forwards the threshold
            ' to PresenterObject or calls SendChangeEvent.
            If Not (initialized) Then
                'check if value in the NumericUpDown is within range adjust accordingly
                Me.validateControlsClassObject.UpDownControlLeave(Me.nudFBBreathDetectThreshold, Me.nudFBBreathDetectThreshold.DecimalPlaces, Me.nudFBBreathDetectThreshold.Minimum)
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region

End Class
