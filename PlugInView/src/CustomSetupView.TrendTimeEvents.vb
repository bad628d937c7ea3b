Imports Common
Imports DeviceAccess
Imports PlugInPresenter
Imports System.Runtime.InteropServices

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl

    'Variables

    Private Sub cboLTLimitsApply_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLTLimitsApply.SelectedIndexChanged
        ' Everything in this handler, including the interface checks, runs inside one Try. A
        ' failure reading SelectedItem, converting with CByte or writing Value therefore takes the
        ' same logging path before it leaves the event.
        Try
            ' The leak-test interface takes precedence. Continuous-flow settings change only when
            ' no leak-test interface is present. No change event is raised when neither exists or
            ' while initialized is True.
            If Not initialized AndAlso PresenterObject IsNot Nothing Then
                ' The branch is chosen again each time the event fires. If LeakTestInterface is
                ' set later, the selections after that go to it instead of to the continuous-flow
                ' settings.
                If PresenterObject.LeakTestInterface IsNot Nothing Then
                    ' key is read late-bound from the selected item. CByte throws
                    ' OverflowException for values outside 0 to 255. If the selection is cleared
                    ' to index -1, SelectedItem is Nothing and the member access throws. The
                    ' catches below log and rethrow both cases.
                    PresenterObject.LeakTestInterface.ParameterSetting.LimitsApply.Value = _
                        CByte(cboLTLimitsApply.SelectedItem.key)
                    ' SendChangeEvent runs only after the write succeeds. If CByte or the
                    ' assignment throws, no change event is raised for that selection.
                    SendChangeEvent()
                ElseIf PresenterObject.ContinuousFlowTestInterface IsNot Nothing Then
                    ' The continuous-flow settings are fed from the same leak-test combo box with
                    ' the same key conversion, so both interfaces take their value from one list
                    ' of choices.
                    PresenterObject.ContinuousFlowTestInterface.ParameterSetting.LimitsApply.Value = _
                        CByte(cboLTLimitsApply.SelectedItem.key)
                    SendChangeEvent()
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            ' Only the stack trace is logged, not ex.Message. The bare Throw keeps the original
            ' stack trace, so after logging, every error still propagates out of the event
            ' handler.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            ' The three Catch clauses have identical bodies. Visual Basic tests them in order, so
            ' GasFlowAnalyzerException and COMException each match their own clause and anything
            ' else falls to the Exception clause, with the same log entry and rethrow in every
            ' case.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            ' Exception must stay the last clause. If it were placed earlier, it would catch the
            ' more specific types before their own clauses were reached.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Saves the full-breath standard grid through the presenter each time the grid loses focus.
    ''' SaveFBStandardGrid receives no argument from this view, and any exception from it is logged
    ''' and rethrown like those of the other handlers.
    ''' </summary>
    Private Sub dgvFBStandardParameters_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFBStandardParameters.LostFocus
        Try
            ' Without this check, reading FullBreathInterface with no presenter attached would
            ' throw NullReferenceException, which the catches below would log and rethrow.
            If PresenterObject IsNot Nothing Then
                If PresenterObject.FullBreathInterface IsNot Nothing Then
                    ' The grid is saved every time it loses focus, with no initialized check and
                    ' no SendChangeEvent. Nothing is saved while FullBreathInterface is Nothing.
                    PresenterObject.SaveFBStandardGrid()
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the trend period whenever the full-breath title box is toggled, passing the new
    ''' Checked state as True or False, then calls SendChangeEvent.
    ''' </summary>
    Private Sub chkFBTrendTimeTitle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBTrendTimeTitle.CheckedChanged
        Try
            If PresenterObject IsNot Nothing Then
                ' This handler has no initialized check, so setting Checked from code also reloads
                ' the trend period. SendChangeEvent is raised even with no presenter attached.
                PresenterObject.LoadTrendPeriod(chkFBTrendTimeTitle.Checked)
            End If
            ' SendChangeEvent comes after LoadTrendPeriod, so if that call throws, the catches
            ' rethrow before any change event is sent.
            SendChangeEvent()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the full-breath box. The presenter is not told which box changed, so the box
    ''' toggled last supplies the argument of the latest LoadTrendPeriod call.
    ''' </summary>
    Private Sub chkLTTrendTimeTitle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLTTrendTimeTitle.CheckedChanged
        Try
            If PresenterObject IsNot Nothing Then
                ' The same rules apply as for the full-breath check box. Each box passes only its
                ' own Checked state to the same LoadTrendPeriod call.
                PresenterObject.LoadTrendPeriod(chkLTTrendTimeTitle.Checked)
            End If
            SendChangeEvent()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Limits typing in the full-breath hours box to digits and Backspace, and clears the
    ''' presenter's TrendTimeMessage flag on each key. The five other KeyPress handlers below repeat
    ''' this body for their own text boxes.
    ''' </summary>
    Private Sub txtFBTrendHoursValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFBTrendHoursValue.KeyPress
        Try
            ' Char.IsNumber accepts any Unicode numeric character, not only 0 to 9. Backspace is
            ' the only control character let through. Keys such as Delete raise no KeyPress and
            ' are unaffected.
            If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> Chr(Keys.Back) Then
                ' Setting Handled to True keeps the character out of the text box, so Text does
                ' not change and TextChanged does not fire for it. Example: "a" is not a number
                ' and is not Backspace, so both parts are True and the key is dropped. For
                ' Backspace the second part is False, and for "7" the first part is False, so both
                ' keys pass.
                e.Handled = True
            End If
            ' TrendTimeMessage is cleared on every key press, including rejected ones. KeyPress
            ' fires before TextChanged, which may set the flag again.
            If PresenterObject IsNot Nothing Then
                PresenterObject.TrendTimeMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same filter and flag reset as the hours handler, applied to the full-breath minutes box. No
    ''' upper limit on the minutes is enforced in this handler.
    ''' </summary>
    Private Sub txtFBTrendMinutesValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFBTrendMinutesValue.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> Chr(Keys.Back) Then
                e.Handled = True
            End If
            If PresenterObject IsNot Nothing Then
                PresenterObject.TrendTimeMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leak-test hours box with the identical key filter. KeyPress checks one character at a time,
    ''' so a digit typed into the middle of existing text is accepted without checking the resulting
    ''' number.
    ''' </summary>
    Private Sub txtLTTrendHoursValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLTTrendHoursValue.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> Chr(Keys.Back) Then
                e.Handled = True
            End If
            If PresenterObject IsNot Nothing Then
                PresenterObject.TrendTimeMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leak-test minutes box: same digit-and-Backspace filter and TrendTimeMessage reset.
    ''' </summary>
    Private Sub txtLTTrendMinutesValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLTTrendMinutesValue.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> Chr(Keys.Back) Then
                e.Handled = True
            End If
            If PresenterObject IsNot Nothing Then
                PresenterObject.TrendTimeMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leak-test seconds box: same filter and flag reset. Any number that gets past this stage is
    ''' handled by the TextChanged handler for this box.
    ''' </summary>
    Private Sub txtLTTrendSecondsValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLTTrendSecondsValue.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> Chr(Keys.Back) Then
                e.Handled = True
            End If
            If PresenterObject IsNot Nothing Then
                PresenterObject.TrendTimeMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Six text-box LostFocus handlers in this file call the same ValidateTrendTimer with no
    ''' argument, one for each hours, minutes and seconds box of both test types.
    ''' </summary>
    Private Sub txtLTTrendSecondsValue_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTTrendSecondsValue.LostFocus
        Try
            If PresenterObject IsNot Nothing Then
                ' Leaving the field validates again even when the text did not change. This runs
                ' regardless of initialized.
                PresenterObject.ValidateTrendTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            ' Exceptions from LostFocus are rethrown as well, so a failing validation escapes
            ' while focus is moving to another control.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Forces the leak-test seconds text to a non-negative number, tells the presenter, sets
    ''' TrendTimeMessage from TrendTimeUpdating, validates the timer and raises a change event.
    ''' </summary>
    Private Sub txtLTTrendSecondsValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTTrendSecondsValue.TextChanged
        Try
            ' While initialized is True the whole handler is skipped. Text set while the flag is
            ' raised is not reset to 0, is not passed to the presenter and raises no change event.
            If Not initialized Then
                ' Example: "abc" fails IsNumeric and is replaced with "0", while "12" passes both
                ' checks unchanged. This reset must come before the CDbl test below, which would
                ' throw InvalidCastException on text that is not numeric.
                If Not IsNumeric(txtLTTrendSecondsValue.Text) Then
                    ' Assigning Text here raises TextChanged again before this line returns. The
                    ' nested run sees "0", updates the presenter and raises a change event. This
                    ' run then carries on and does the same a second time. Clearing the field with
                    ' Backspace takes this path, because "" is not numeric and becomes "0".
                    txtLTTrendSecondsValue.Text = CStr(0)
                End If
                ' IsNumeric also accepts text pasted through the context menu, which never passes
                ' KeyPress, such as "-5" or "1.5". Negatives are reset to 0 here. Fractions are
                ' kept as entered.
                If CDbl(txtLTTrendSecondsValue.Text) < 0 Then
                    ' Example: pasting "-5" passes IsNumeric and CDbl gives -5, so the text is set
                    ' to "0". As with the reset above, the nested TextChanged run updates the
                    ' presenter before this run carries on with "0".
                    txtLTTrendSecondsValue.Text = CStr(0)
                End If
                If PresenterObject IsNot Nothing Then
                    ' UpdateTrendSecondsValue takes no argument. The two checks above are what
                    ' keep the seconds box numeric and non-negative before it runs.
                    PresenterObject.UpdateTrendSecondsValue()
                    ' The flag is read after the update call, so TrendTimeMessage mirrors whatever
                    ' state UpdateTrendSecondsValue leaves behind. ValidateTrendTimer then runs on
                    ' that state.
                    If PresenterObject.TrendTimeUpdating Then
                        PresenterObject.TrendTimeMessage = True
                    Else
                        PresenterObject.TrendTimeMessage = False
                    End If
                    ' Validation runs on every edit accepted here as well as on LostFocus, so a
                    ' value is checked while it is typed and again when the box is left.
                    PresenterObject.ValidateTrendTimer()
                End If
                ' This runs even when no presenter is attached. When a reset to "0" triggers the
                ' nested run, listeners receive two change events for one edit.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Validation on leaving the full-breath hours box. It has the same presenter check as the
    ''' other LostFocus handlers and passes nothing that identifies the box.
    ''' </summary>
    Private Sub txtFBTrendHoursValue_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFBTrendHoursValue.LostFocus
        Try
            If PresenterObject IsNot Nothing Then
                PresenterObject.ValidateTrendTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Full-breath hours: fixes the text, updates the presenter's hours, copies TrendTimeUpdating
    ''' into TrendTimeMessage and validates. All of it is skipped while initialized is True.
    ''' </summary>
    Private Sub txtFBTrendHoursValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFBTrendHoursValue.TextChanged
        Try
            If Not initialized Then
                ' Unlike the leak-test fields, the reset to 0 happens here only when a presenter
                ' is attached. SendChangeEvent is raised either way.
                If PresenterObject IsNot Nothing Then
                    ' Example: with a presenter attached, clearing the box with Backspace gives
                    ' "", which fails IsNumeric and is replaced with "0". That assignment
                    ' re-enters this handler, so the update, flag and validation steps run once
                    ' for "0" in the nested call and once more here.
                    If Not IsNumeric(txtFBTrendHoursValue.Text) Then
                        txtFBTrendHoursValue.Text = CStr(0)
                    End If
                    ' Only numeric text reaches this test, because the line above has already
                    ' replaced anything else with "0". A pasted negative such as "-2" becomes "0"
                    ' the same way.
                    If CDbl(txtFBTrendHoursValue.Text) < 0 Then
                        txtFBTrendHoursValue.Text = CStr(0)
                    End If
                    If PresenterObject IsNot Nothing Then
                        ' The full-breath and leak-test hours fields both call
                        ' UpdateTrendHoursValue. Nothing passed here tells the presenter which
                        ' field changed.
                        PresenterObject.UpdateTrendHoursValue()
                        If PresenterObject.TrendTimeUpdating Then
                            PresenterObject.TrendTimeMessage = True
                        Else
                            PresenterObject.TrendTimeMessage = False
                        End If
                        PresenterObject.ValidateTrendTimer()
                    End If
                End If
                ' Unlike the reset, this runs whether or not a presenter is attached, so a change
                ' event is raised even when the text was left non-numeric.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Validation on leaving the leak-test minutes box, guarded by the same presenter check.
    ''' </summary>
    Private Sub txtLTTrendMinutesValue_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTTrendMinutesValue.LostFocus
        Try
            If PresenterObject IsNot Nothing Then
                PresenterObject.ValidateTrendTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leak-test minutes: same sequence as the leak-test seconds handler, with
    ''' UpdateTrendMinutesValue as the presenter call. Here the reset to "0" does not depend on a
    ''' presenter.
    ''' </summary>
    Private Sub txtLTTrendMinutesValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTTrendMinutesValue.TextChanged
        Try
            If Not initialized Then
                ' Example: "" or "x" becomes "0". That assignment re-enters this handler before
                ' the negative test below runs, so CDbl only ever sees numeric text.
                If Not IsNumeric(txtLTTrendMinutesValue.Text) Then
                    txtLTTrendMinutesValue.Text = CStr(0)
                End If
                If CDbl(txtLTTrendMinutesValue.Text) < 0 Then
                    txtLTTrendMinutesValue.Text = CStr(0)
                End If
                If PresenterObject IsNot Nothing Then
                    PresenterObject.UpdateTrendMinutesValue()
                    ' TrendTimeUpdating is read right after UpdateTrendMinutesValue, so the flag
                    ' set here follows the state left by that call.
                    If PresenterObject.TrendTimeUpdating Then
                        PresenterObject.TrendTimeMessage = True
                    Else
                        PresenterObject.TrendTimeMessage = False
                    End If
                    PresenterObject.ValidateTrendTimer()
                End If
                ' Raised once per handler run, so a reset to "0" that re-enters the handler leads
                ' to two change events.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Validation on leaving the leak-test hours box, with the same presenter check and no
    ''' argument.
    ''' </summary>
    Private Sub txtLTTrendHoursValue_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTTrendHoursValue.LostFocus
        Try
            If PresenterObject IsNot Nothing Then
                PresenterObject.ValidateTrendTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leak-test hours: same checks and order as the other leak-test fields. The reset to "0" is
    ''' applied even with no presenter attached, and the change event is raised in both cases.
    ''' </summary>
    Private Sub txtLTTrendHoursValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTTrendHoursValue.TextChanged
        Try
            If Not initialized Then
                If Not IsNumeric(txtLTTrendHoursValue.Text) Then
                    txtLTTrendHoursValue.Text = CStr(0)
                End If
                ' CDbl cannot meet non-numeric text here, because the IsNumeric reset above has
                ' already replaced it with "0".
                If CDbl(txtLTTrendHoursValue.Text) < 0 Then
                    txtLTTrendHoursValue.Text = CStr(0)
                End If
                If PresenterObject IsNot Nothing Then
                    ' The hours text has been made numeric and non-negative before this call,
                    ' which receives no value from the handler.
                    PresenterObject.UpdateTrendHoursValue()
                    If PresenterObject.TrendTimeUpdating Then
                        PresenterObject.TrendTimeMessage = True
                    Else
                        PresenterObject.TrendTimeMessage = False
                    End If
                    PresenterObject.ValidateTrendTimer()
                End If
                ' Sent only while initialized is False. Text assigned while the flag is raised
                ' therefore produces no change event from this box.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Validation on leaving the full-breath minutes box, skipped when no presenter is attached.
    ''' </summary>
    Private Sub txtFBTrendMinutesValue_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFBTrendMinutesValue.LostFocus
        Try
            If PresenterObject IsNot Nothing Then
                PresenterObject.ValidateTrendTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Full-breath minutes: same shape as the full-breath hours handler, ending in
    ''' UpdateTrendMinutesValue. A typed or pasted value is not capped in this handler, so "90" is
    ''' passed on as entered.
    ''' </summary>
    Private Sub txtFBTrendMinutesValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFBTrendMinutesValue.TextChanged
        Try
            If Not initialized Then
                ' As with the full-breath hours, the reset to 0 depends on a presenter being
                ' attached, and SendChangeEvent is still raised without one.
                If PresenterObject IsNot Nothing Then
                    ' Example: with a presenter attached, "" becomes "0" and the nested run
                    ' handles it. Without a presenter, "" stays in the box, and only the change
                    ' event is raised.
                    If Not IsNumeric(txtFBTrendMinutesValue.Text) Then
                        txtFBTrendMinutesValue.Text = CStr(0)
                    End If
                    If CDbl(txtFBTrendMinutesValue.Text) < 0 Then
                        txtFBTrendMinutesValue.Text = CStr(0)
                    End If
                    If PresenterObject IsNot Nothing Then
                        ' The full-breath and leak-test minutes fields both call
                        ' UpdateTrendMinutesValue with no argument identifying the field.
                        PresenterObject.UpdateTrendMinutesValue()
                        If PresenterObject.TrendTimeUpdating Then
                            PresenterObject.TrendTimeMessage = True
                        Else
                            PresenterObject.TrendTimeMessage = False
                        End If
                        ' Validation runs after TrendTimeMessage is assigned, so the flag already
                        ' holds its new value when ValidateTrendTimer is called.
                        PresenterObject.ValidateTrendTimer()
                    End If
                End If
                ' Outside the presenter check, so this fires on every edit made while initialized
                ' is False.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Full-breath seconds box: same digit-and-Backspace filter and TrendTimeMessage reset as the
    ''' hours and minutes handlers.
    ''' </summary>
    Private Sub txtFBTrendSecondsValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFBTrendSecondsValue.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) = False And e.KeyChar <> Chr(Keys.Back) Then
                e.Handled = True
            End If
            If PresenterObject IsNot Nothing Then
                PresenterObject.TrendTimeMessage = False
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Validation on leaving the full-breath seconds box. Any exception from ValidateTrendTimer is
    ''' logged with its stack trace and rethrown to the code that raised the event.
    ''' </summary>
    Private Sub txtFBTrendSecondsValue_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFBTrendSecondsValue.LostFocus
        Try
            If PresenterObject IsNot Nothing Then
                PresenterObject.ValidateTrendTimer()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

End Class
