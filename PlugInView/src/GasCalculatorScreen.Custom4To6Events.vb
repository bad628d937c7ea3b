' Event handlers for the fourth, fifth and sixth custom gas rows of the gas calculator form. Each
' row has a radio button that marks it as the balance gas, plus inspiratory and expiratory up-down
' controls. An edit flows from a control into the presenter's preference entity, stored under the
' current blendSelectedItemKey. The presenter then recalculates viscosity and molecular weight,
' and the form recalculates the balance gas for that column. Every handler reads the shared
' initialized flag, so writes to the entity happen only once the form is set up. Any exception is
' logged with a timestamp and stack trace, then rethrown to the caller.
Imports Common
Imports PlugInPresenter
Imports System.Threading.Thread

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements IGasCalculatorView

#Region " Class Members "
#End Region

#Region " Custom Gas Events "

    ''' <summary>
    ''' Keeps the balance-gas flag of custom gas 4 in step with its radio button and locks the row's
    ''' two up-down controls while it is the balance gas. CheckedChanged fires both when the radio
    ''' gains its check and when it loses it. A single handler therefore covers setting the flag and
    ''' clearing it.
    ''' </summary>
    Private Sub rdoCustom4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom4.CheckedChanged
        Try
            ' While the form is still being populated, the radio's state comes from the entity, so
            ' writing it back is skipped; only user changes after initialization reach the stored
            ' preference.
            If initialized Then
                ' The flag is stored per blend: SetPropertyValue is indexed by
                ' blendSelectedItemKey, so choosing custom gas 4 as balance affects only the blend
                ' that is currently selected.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom4.Checked
            End If
            ' The enable/disable step sits outside the initialized check, so the controls reflect
            ' the radio state during setup too. For example, a stored True disables both fields as
            ' soon as the radio is loaded as checked.
            If rdoCustom4.Checked Then
                ' A balance-gas row is not edited directly; both of its value fields are disabled
                ' together.
                nudInspiratoryCustom4.Enabled = False
                nudExpiratoryCustom4.Enabled = False
            Else
                ' Unchecking returns both fields to editable, the exact reverse of the branch
                ' above.
                nudInspiratoryCustom4.Enabled = True
                nudExpiratoryCustom4.Enabled = True
            End If
        Catch cfaExp As GasFlowAnalyzerException
            ' In Visual Basic "\n" is not an escape sequence, so the log text contains a backslash
            ' and the letter n before the stack trace.
            LogClass.LogMessages(Me, "Exception while changing the value of Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            ' A bare Throw rethrows the same exception with its original stack trace, so the
            ' caller still sees where it started after it has been logged.
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            ' COM failures are caught separately but handled the same way: logged with the same
            ' message and rethrown.
            LogClass.LogMessages(Me, "Exception while changing the value of Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            ' The general catch must stay last. Visual Basic picks the first Catch whose type
            ' matches, so placing it earlier would hide the two specific cases above.
            LogClass.LogMessages(Me, "Exception while changing the value of Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Runs when focus moves off the expiratory field of custom gas 4. It hands the control, its
    ''' configured number of decimals and its current value to the shared validation helper.
    ''' </summary>
    Private Sub nudExpiratoryCustom4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom4.Leave
        Try
            If initialized Then
                ' The decimal count is read from the entity's Expiratory settings for custom gas
                ' 4, so precision is driven by preference data and not by the control's own
                ' setting.
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.Expiratory.NoofDecimals, Me.nudExpiratoryCustom4.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            ' The message names the control, so the log shows which field failed; the wording
            ' matches the ValueChanged handler for the same field.
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Main path for an expiratory edit on custom gas 4: apply limits, store the value, recalculate
    ''' the gas properties, then refresh the expiratory balance gas.
    ''' </summary>
    Private Sub nudExpiratoryCustom4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom4.ValueChanged
        Try
            If initialized Then
                ' The minimum and maximum come from the entity's Expiratory settings for this gas,
                ' and they are applied to the control before its value is read and stored.
                validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryCustom4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.Expiratory.MaxValue)
                ' The control's Decimal value is converted to Double for storage. For example, 2.5
                ' in the control is stored as 2.5 under the current blend key.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudExpiratoryCustom4.Value)
            End If

            ' The value is stored before this call because the presenter receives only the blend
            ' key, not the new number. This call and the next run even when initialized is False,
            ' so recalculation also happens during setup.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Called after the presenter's recalculation so the expiratory balance is computed
            ' from properties that already reflect this edit; the edited control is passed in.
            CalculateExpiratoryBalanceGas(Me.nudExpiratoryCustom4)
        Catch cfaExp As GasFlowAnalyzerException
            ' Each of the three catches for this field logs the same text; only the exception's
            ' stack trace differs.
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Focus-leave handler for the inspiratory field of custom gas 4. It mirrors the expiratory one
    ''' but reads NoofDecimals from the Inspiratory settings.
    ''' </summary>
    Private Sub nudInspiratoryCustom4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom4.Leave
        Try
            If initialized Then
                ' The helper receives the control itself, so it can act on it directly as well as
                ' on the value passed alongside.
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.Inspiratory.NoofDecimals, Me.nudInspiratoryCustom4.Value)
            End If

        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Inspiratory counterpart of the expiratory ValueChanged handler: same order of limits,
    ''' storage and recalculation, but using the Inspiratory settings and balance routine.
    ''' </summary>
    Private Sub nudInspiratoryCustom4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom4.ValueChanged
        Try
            If initialized Then
                ' Limits come from Custom4.Inspiratory, so the inspiratory and expiratory fields
                ' of one gas may have different ranges.
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryCustom4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.Inspiratory.MaxValue)
                ' Stored per blend under the same key as the balance-gas flag, so switching blends
                ' switches the whole set of values together.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom4.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryCustom4.Value)
            End If
            ' Runs whether or not the store above happened. Before initialization it therefore
            ' works on whatever the entity already holds.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Only the inspiratory balance is refreshed here; an inspiratory edit does not call
            ' the expiratory routine.
            CalculateInspiratoryBalanceGas(Me.nudInspiratoryCustom4)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Balance-gas radio for custom gas 5, identical in behaviour to custom gas 4 but bound to the
    ''' Custom5 entry and the Custom5 up-down controls.
    ''' </summary>
    Private Sub rdoCustom5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom5.CheckedChanged
        Try
            If initialized Then
                ' True when the radio becomes checked and False when another choice takes the
                ' check, always for the selected blend only.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom5.Checked
            End If
            ' Checked means both custom gas 5 fields are disabled; unchecked re-enables them.
            If rdoCustom5.Checked Then
                nudInspiratoryCustom5.Enabled = False
                nudExpiratoryCustom5.Enabled = False
            Else
                nudInspiratoryCustom5.Enabled = True
                nudExpiratoryCustom5.Enabled = True
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leave handler for the expiratory field of custom gas 5. The decimal count comes from
    ''' Custom5.Expiratory.
    ''' </summary>
    Private Sub nudExpiratoryCustom5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom5.Leave
        Try
            If initialized Then
                ' Skipped before initialization, so focus changes while the form is loading do not
                ' trigger validation.
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.Expiratory.NoofDecimals, Me.nudExpiratoryCustom5.Value)
            End If

        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Expiratory ValueChanged for custom gas 5. The sequence matters: configure limits, store the
    ''' value, recalculate through the presenter, then refresh the expiratory balance gas.
    ''' </summary>
    Private Sub nudExpiratoryCustom5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom5.ValueChanged
        Try
            If initialized Then
                ' Limits are reapplied on every value change, so the range follows the entity's
                ' MinValue and MaxValue at the time of each edit.
                validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryCustom5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.Expiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudExpiratoryCustom5.Value)
            End If

            ' Recomputes viscosity and molecular weight for the selected blend after the new
            ' custom gas 5 value is in place.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' The expiratory balance is refreshed last, once the presenter's values are current.
            CalculateExpiratoryBalanceGas(Me.nudExpiratoryCustom5)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Leave handler for the inspiratory field of custom gas 5, using
    ''' Custom5.Inspiratory.NoofDecimals.
    ''' </summary>
    Private Sub nudInspiratoryCustom5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom5.Leave
        Try
            If initialized Then
                ' The control, its decimal count and its current value are passed together, so the
                ' helper has all it needs from a single call.
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.Inspiratory.NoofDecimals, Me.nudInspiratoryCustom5.Value)
            End If

        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Inspiratory ValueChanged for custom gas 5, following the same limits, store, recalculate,
    ''' balance order as the other value handlers.
    ''' </summary>
    Private Sub nudInspiratoryCustom5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom5.ValueChanged
        Try
            If initialized Then
                ' Range limits come from Custom5.Inspiratory before the value is stored.
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryCustom5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom5.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryCustom5.Value)
            End If
            ' The presenter call takes only the blend key and works from stored state, which is
            ' why the store above must come first.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' The inspiratory balance is recomputed with the edited control passed in.
            CalculateInspiratoryBalanceGas(Me.nudInspiratoryCustom5)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom5 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Balance-gas radio for custom gas 6, with the same storage and locking rules as gases 4 and
    ''' 5.
    ''' </summary>
    Private Sub rdoCustom6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom6.CheckedChanged
        Try
            If initialized Then
                ' Writes the radio state into Custom6.BalanceGas for the current blend, but only
                ' after initialization.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom6.Checked
            End If
            ' Runs regardless of initialization, so a loaded True state disables both custom gas 6
            ' fields straight away.
            If rdoCustom6.Checked Then
                nudInspiratoryCustom6.Enabled = False
                nudExpiratoryCustom6.Enabled = False
            Else
                nudInspiratoryCustom6.Enabled = True
                nudExpiratoryCustom6.Enabled = True
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leave handler for the expiratory field of custom gas 6, with precision taken from
    ''' Custom6.Expiratory.
    ''' </summary>
    Private Sub nudExpiratoryCustom6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom6.Leave
        Try
            If initialized Then
                ' A guard on initialized keeps validation out of the loading phase, as in the
                ' other leave handlers.
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom6, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.Expiratory.NoofDecimals, Me.nudExpiratoryCustom6.Value)
            End If

        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Expiratory ValueChanged for custom gas 6: limits, storage, presenter recalculation, then the
    ''' expiratory balance.
    ''' </summary>
    Private Sub nudExpiratoryCustom6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom6.ValueChanged
        Try
            If initialized Then
                ' Bounds come from Custom6.Expiratory; writing Me. here behaves the same as the
                ' unqualified calls in the other handlers.
                Me.validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryCustom6, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.Expiratory.MaxValue)
                ' Stores the new expiratory value as a Double under the selected blend key.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudExpiratoryCustom6.Value)
            End If
            ' Recalculation follows the store and also runs when initialized is False.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Refreshes the expiratory balance gas with custom gas 6's control as the changed
            ' source.
            CalculateExpiratoryBalanceGas(Me.nudExpiratoryCustom6)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Leave handler for the inspiratory field of custom gas 6, reading its decimal count from
    ''' Custom6.Inspiratory.
    ''' </summary>
    Private Sub nudInspiratoryCustom6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom6.Leave
        Try
            If initialized Then
                ' The control, its configured decimals and its current value go to the shared
                ' helper, the same as for gases 4 and 5.
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom6, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.Inspiratory.NoofDecimals, Me.nudInspiratoryCustom6.Value)
            End If

        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom6 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


#End Region

End Class
