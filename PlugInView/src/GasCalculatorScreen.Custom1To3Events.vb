' Handles edits to the Custom1, Custom2 and Custom3 rows of the gas calculator form and keeps the
' preference entity for the selected blend in step with the up-down controls and radio buttons.
' After the form's initialized flag is set, a value change passes the control and its preference
' minimum and maximum to UpDownConfigure. It then stores the control's value under
' blendSelectedItemKey, has the presenter recompute viscosity and molecular weight, and
' recalculates the balance gas for that side. Leave events pass the control and its preference
' decimal count to UpDownControlLeave. The Custom2 and Custom3 radio buttons record whether that
' gas is the balance gas and disable its two up-downs while checked. Every handler logs any
' exception with a timestamp and stack trace and then rethrows it.
#Region "Imports"
Imports Common

#End Region

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form

#Region " Declaration Part "

#End Region

#Region " Custom1 Event Handlers & Functions "

    ''' <summary>
    ''' Runs on every change of the Custom1 expiratory up-down, including changes made in code,
    ''' because WinForms raises ValueChanged for those as well. The initialized check below
    ''' separates setup-time changes from user edits.
    ''' </summary>
    Private Sub nudExpiratoryCustom1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles nudExpiratoryCustom1.ValueChanged

        Try
            ' A change that arrives before initialized is set is not written back to the
            ' preference entity. The recomputation after the If still runs, so derived values are
            ' refreshed either way.
            If initialized Then
                ' The limits come from the Custom1 expiratory preference rather than from the
                ' control itself.
                Call validateControlsClassObject.UpDownConfigure(nudExpiratoryCustom1, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.Expiratory.MaxValue)
                ' SetPropertyValue is indexed by blendSelectedItemKey, so each blend keeps its own
                ' Custom1 expiratory value. CDbl turns the control's Decimal into a Double; for
                ' example, 12.5D is stored as 12.5.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = CDbl(nudExpiratoryCustom1.Value)
            End If
            ' This runs after the store, so any value the presenter reads from the preference
            ' entity for this blend is already the new one. Moving it above the If would compute
            ' from the previous value.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Only the expiratory balance is recalculated, and the control that changed is passed
            ' in.
            CalculateExpiratoryBalanceGas(nudExpiratoryCustom1)

        Catch gfae As GasFlowAnalyzerException
            ' The log line joins a fixed description, the current time formatted in the current
            ' culture, and the stack trace. The exception message itself is not included.
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            ' Throw with no argument rethrows the same exception with its original stack trace.
            ' The failure therefore still reaches whoever raised the event after it has been
            ' logged.
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            ' COM failures have their own clause but are logged and rethrown exactly like the
            ' other two types.
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            ' Catch clauses are tried in order, so this general clause only sees exceptions that
            ' are neither of the two types above.
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves the Custom1 inspiratory up-down, only UpDownControlLeave is called.
    ''' Storing and recalculation happen in ValueChanged, which fires again if that call changes the
    ''' control's Value.
    ''' </summary>
    Private Sub nudInspiratoryCustom1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles nudInspiratoryCustom1.Leave
        Try
            ' Skipped before initialization, so focus changes during form setup do not reach the
            ' validation object.
            If initialized Then
                ' The decimal count is read from the Custom1 inspiratory preference. The current
                ' Decimal value is passed alongside the control itself.
                Call validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom1, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.Inspiratory.NoofDecimals, nudInspiratoryCustom1.Value)
            End If
        Catch gfae As GasFlowAnalyzerException
            ' The text says "changing the value" even though this is the Leave handler. It matches
            ' the ValueChanged handler's text for the same control, so the log alone does not show
            ' which one failed.
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Follows the same order as the expiratory handler, but on the inspiratory side: bounds,
    ''' per-blend store, presenter recomputation, then the inspiratory balance.
    ''' </summary>
    Private Sub nudInspiratoryCustom1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles nudInspiratoryCustom1.ValueChanged

        Try
            ' Both the bounds call and the store are guarded, so a change during setup leaves the
            ' preference entity untouched.
            If initialized Then


                ' The minimum and maximum are read from Custom1.Inspiratory, separately from the
                ' expiratory limits, so the two sides can carry different ranges.
                Call validateControlsClassObject.UpDownConfigure(nudInspiratoryCustom1, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.Inspiratory.MaxValue)
                ' The value is written into the slot for blendSelectedItemKey. After the selected
                ' blend changes, later edits land in the new blend's slot.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = CDbl(nudInspiratoryCustom1.Value)

            End If
            ' Runs even when initialized is False, so derived values are recomputed for every
            ' change the control reports.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Only the inspiratory balance is recalculated here; the expiratory side keeps its
            ' current value.
            CalculateInspiratoryBalanceGas(nudInspiratoryCustom1)
        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom1 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' CheckedChanged fires both when rdoCustom2 becomes checked and when it is cleared. Both
    ''' branches of the If below are therefore reached during normal use.
    ''' </summary>
    Private Sub rdoCustom2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom2.CheckedChanged

        Try
            ' The Checked state is only stored after initialization. The enabling logic below
            ' still runs during setup, so the up-downs match the radio button from the start.
            If initialized Then

                ' Stores True or False under blendSelectedItemKey, so each blend records on its
                ' own whether Custom2 is its balance gas.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom2.Checked

            End If
            ' While Custom2 is the balance gas, both of its up-downs are disabled and cannot be
            ' edited. Clearing the radio button re-enables them.
            If rdoCustom2.Checked Then
                nudInspiratoryCustom2.Enabled = False
                nudExpiratoryCustom2.Enabled = False
            Else
                nudInspiratoryCustom2.Enabled = True
                nudExpiratoryCustom2.Enabled = True
            End If

        Catch gfae As GasFlowAnalyzerException
            ' The message names only Custom2, not a side, because this handler covers the radio
            ' button rather than either up-down.
            LogClass.LogMessages(Me, "Exception while changing the value of Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles the decimal formatting step for the Custom2 expiratory control on focus loss.
    ''' Nothing is stored or recalculated here.
    ''' </summary>
    Private Sub nudExpiratoryCustom2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom2.Leave
        Try
            If initialized Then


                ' Passes the control, the Custom2 expiratory decimal count from the preference
                ' entity, and the control's current Decimal value.
                Call validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.Expiratory.NoofDecimals, nudExpiratoryCustom2.Value)

            End If
        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Custom2 expiratory edits go through the same four steps as Custom1: bounds, per-blend store,
    ''' presenter recomputation and expiratory rebalance.
    ''' </summary>
    Private Sub nudExpiratoryCustom2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom2.ValueChanged

        Try
            If initialized Then
                ' Uses the Custom2 expiratory limits, not those of Custom1. Copying a handler
                ' between rows without changing this path would apply the wrong range.
                Call validateControlsClassObject.UpDownConfigure(nudExpiratoryCustom2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.Expiratory.MaxValue)
                ' Kept ahead of the recomputation, so the new value is in the entity under the
                ' current blend key when the presenter runs.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = CDbl(nudExpiratoryCustom2.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' The Custom2 expiratory control is the one passed to CalculateExpiratoryBalanceGas.
            CalculateExpiratoryBalanceGas(nudExpiratoryCustom2)

        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Focus-loss handling for the Custom2 inspiratory up-down, guarded by initialized like the
    ''' other Leave handlers.
    ''' </summary>
    Private Sub nudInspiratoryCustom2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom2.Leave
        Try
            If initialized Then
                ' The decimal count comes from Custom2.Inspiratory, so a different precision can
                ' be set for each side and each custom gas.
                Call validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.Inspiratory.NoofDecimals, nudInspiratoryCustom2.Value)

            End If
        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Custom2 inspiratory edits follow the same order of steps, ending with the inspiratory
    ''' balance rather than the expiratory one.
    ''' </summary>
    Private Sub nudInspiratoryCustom2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom2.ValueChanged
        Try
            If initialized Then
                ' The Custom2 inspiratory limits are read again on each change, so a change to the
                ' preference bounds takes effect at the next edit.
                Call validateControlsClassObject.UpDownConfigure(nudInspiratoryCustom2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.Inspiratory.MaxValue)
                ' For example, typing 3.25 stores 3.25 as a Double in the Custom2 inspiratory slot
                ' for the current blend key.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom2.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = CDbl(nudInspiratoryCustom2.Value)

            End If
            ' The recomputation uses the selected blend key, which matches the slot just written.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' The inspiratory balance is updated last, after viscosity and molecular weight have
            ' been recomputed.
            CalculateInspiratoryBalanceGas(nudInspiratoryCustom2)

        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom2 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors rdoCustom2 for Custom3: records the balance-gas flag per blend and toggles both
    ''' Custom3 up-downs.
    ''' </summary>
    Private Sub rdoCustom3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom3.CheckedChanged
        Try
            If initialized Then

                ' Only writes after initialization, so loading the form does not overwrite the
                ' stored Custom3 balance-gas flag.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom3.Checked

            End If
            ' Checked disables both Custom3 inputs; unchecked enables them again. This runs
            ' whether or not the form is initialized.
            If rdoCustom3.Checked Then
                nudInspiratoryCustom3.Enabled = False
                nudExpiratoryCustom3.Enabled = False
            Else
                nudInspiratoryCustom3.Enabled = True
                nudExpiratoryCustom3.Enabled = True
            End If

        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' On focus loss, the Custom3 inspiratory control goes through the same decimal handling as the
    ''' other rows.
    ''' </summary>
    Private Sub nudInspiratoryCustom3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom3.Leave
        Try
            If initialized Then
                ' Precision comes from Custom3.Inspiratory.NoofDecimals in the preference entity.
                Call validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.Inspiratory.NoofDecimals, nudInspiratoryCustom3.Value)

            End If
        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Custom3 inspiratory change: bounds and storage only after initialization, then recomputation
    ''' and inspiratory rebalance on every call.
    ''' </summary>
    Private Sub nudInspiratoryCustom3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom3.ValueChanged
        Try
            If initialized Then
                ' Uses the Custom3 inspiratory minimum and maximum from the preference entity.
                Call validateControlsClassObject.UpDownConfigure(nudInspiratoryCustom3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.Inspiratory.MaxValue)
                ' The Decimal value is converted with CDbl and kept under blendSelectedItemKey,
                ' separate from other blends.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = CDbl(nudInspiratoryCustom3.Value)


            End If
            ' Placed after the If so that both initialized and setup-time changes refresh the
            ' viscosity and molecular weight.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' The Custom3 inspiratory control is passed as the one that changed.
            CalculateInspiratoryBalanceGas(nudInspiratoryCustom3)

        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Focus-loss handling for the Custom3 expiratory up-down, using that side's decimal count.
    ''' </summary>
    Private Sub nudExpiratoryCustom3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom3.Leave
        Try
            If initialized Then
                ' Passes the control, Custom3.Expiratory.NoofDecimals and the control's current
                ' value to the validation object.
                Call validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.Expiratory.NoofDecimals, nudExpiratoryCustom3.Value)

            End If
        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The last of the value handlers: Custom3 expiratory edits follow the same bounds, store,
    ''' recompute and rebalance order.
    ''' </summary>
    Private Sub nudExpiratoryCustom3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom3.ValueChanged
        Try
            If initialized Then
                ' The bounds come from Custom3.Expiratory, not from the inspiratory entry of the
                ' same gas.
                Call validateControlsClassObject.UpDownConfigure(nudExpiratoryCustom3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.Expiratory.MaxValue)
                ' Written before the presenter call so the recomputation sees the value just
                ' entered for this blend.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom3.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = CDbl(nudExpiratoryCustom3.Value)

            End If
            ' Recomputed for the selected blend even before initialization, when the store above
            ' is skipped.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Finishes by recalculating the expiratory balance from the Custom3 expiratory
            ' control.
            CalculateExpiratoryBalanceGas(nudExpiratoryCustom3)

        Catch gfae As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gfae.StackTrace, EnumMessageType.Error_)
            Throw

        Catch cexp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error_)
            Throw

        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom3 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error_)
            ' Rethrown like every other handler here, so a failure is never silently swallowed
            ' after logging.
            Throw
        End Try
    End Sub

#End Region


End Class
