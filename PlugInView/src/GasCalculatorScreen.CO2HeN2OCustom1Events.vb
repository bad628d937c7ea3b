' Event handlers for the gas calculator form keep the CO2, He, N2O and Custom1 up-down and radio
' controls in step with the preference model held by the presenter. Each ValueChanged handler
' stores the control's value under the selected blend key, asks the presenter to recompute
' viscosity and molecular weight, and then recalculates the inspiratory or expiratory balance gas.
' Each Leave handler rounds the entry to the gas's configured number of decimals. The radio
' handlers record which gas is the balance gas and lock that gas's two fields. Model writes and
' control checks run only once the form's initialized flag is set; the recalculation and enabling
' steps always run.
Imports System.Globalization
Imports PlugInDTO.ApplicationDTO
Imports PlugInPresenter
Imports Common
Imports DeviceAccess

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements IGasCalculatorView

#Region "Private Variables"

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Runs when focus leaves the expiratory CO2 field, which is the point where a typed entry is
    ''' tidied to the configured precision, not on every keystroke.
    ''' </summary>
    Private Sub nudExpiratoryCO2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryCO2.Leave
        Try
            ' The precision comes from the CO2 expiratory preference, so changing NoofDecimals
            ' there changes how this field is finalized. The call is skipped until the form is
            ' initialized.
            If (initialized) Then validateControlsClassObject.UpDownControlLeave(nudExpiratoryCO2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.Expiratory.NoofDecimals, nudExpiratoryCO2.Value)
        Catch ex As GasFlowAnalyzerException
            ' Each catch clause writes the same text, the current time in the user's culture and
            ' the stack trace, then rethrows, so logging never swallows the failure.
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory CO2 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            ' A bare Throw rethrows the caught exception with its original stack trace; using
            ' Throw ex here would reset the trace to this line.
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            ' COM failures are caught separately but handled the same way: they are logged and
            ' rethrown.
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory CO2 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            ' This general clause must stay after the specific ones, because VB tests Catch
            ' clauses in order and the first match wins.
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory CO2 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Fires on every change to the expiratory CO2 value, whether the user typed it or code set it.
    ''' The order is: apply the range, store the value, recompute the derived values, then
    ''' rebalance.
    ''' </summary>
    Private Sub nudExpiratoryCO2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryCO2.ValueChanged
        Try
            ' While initialized is False, the range is not reapplied and the value is not written
            ' to the preferences, yet the recalculation below still runs.
            If (initialized) Then
                ' Reapplies the CO2 expiratory minimum and maximum from the preferences before the
                ' value is stored, so the model receives a value checked against the current
                ' limits.
                validateControlsClassObject.UpDownConfigure(nudExpiratoryCO2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.Expiratory.MaxValue)
                ' NumericUpDown.Value is a Decimal and is converted to Double for the model; for
                ' example, 4.5D is stored as 4.5 under the current blendSelectedItemKey. Writing
                ' it before the presenter call below means the recalculation for this key sees the
                ' new figure.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudExpiratoryCO2.Value)
            End If
            ' Outside the initialized guard, so viscosity and molecular weight for the selected
            ' blend are recomputed even when the model was not updated above.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Passes the changed control itself so the expiratory balance calculation knows which
            ' field triggered it. It must run after the model write, or the balance would use the
            ' old value.
            CalculateExpiratoryBalanceGas(nudExpiratoryCO2)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory CO2 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory CO2 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory CO2 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Marks helium as the balance gas for the selected blend or clears that mark. CheckedChanged
    ''' fires both when the radio becomes checked and when it becomes unchecked.
    ''' </summary>
    Private Sub rdoHe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHe.CheckedChanged
        Try
            If (initialized) Then
                ' The flag is stored for both states, so unchecking writes False and clears the He
                ' balance-gas mark for this blend key.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoHe.Checked
            End If
            ' A gas chosen as balance gas has both of its fields disabled, because its amount is
            ' the one left to the balance calculation rather than typed in.
            If rdoHe.Checked Then
                nudInspiratoryHe.Enabled = False
                nudExpiratoryHe.Enabled = False
            Else
                ' When another radio takes over, this branch re-enables both He fields so they can
                ' be entered again. It runs even before initialization, so the enabled state
                ' follows the radio during setup too.
                nudInspiratoryHe.Enabled = True
                nudExpiratoryHe.Enabled = True
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Rounds the inspiratory He entry to the He inspiratory decimal setting when focus leaves it.
    ''' It only acts once the form is initialized.
    ''' </summary>
    Private Sub nudInspiratoryHe_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInspiratoryHe.Leave
        Try
            ' Passes the control and its current value together, so the rounding is applied to
            ' what the field shows at the moment focus leaves.
            If (initialized) Then validateControlsClassObject.UpDownControlLeave(nudInspiratoryHe, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.Inspiratory.NoofDecimals, nudInspiratoryHe.Value)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles changes to the inspiratory He value. It follows the same apply-range, store,
    ''' recompute, rebalance sequence as the CO2 handler, but uses the He inspiratory limits.
    ''' </summary>
    Private Sub nudInspiratoryHe_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInspiratoryHe.ValueChanged
        Try
            If (initialized) Then
                ' The minimum and maximum are read fresh from the preferences on every change, so
                ' any change to these limits takes effect on the next edit.
                validateControlsClassObject.UpDownConfigure(nudInspiratoryHe, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.Inspiratory.MaxValue)
                ' Stored under the selected blend key. Values stored for other blend keys are left
                ' unchanged by this write.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudInspiratoryHe.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Inspiratory fields feed the inspiratory balance, while the expiratory fields use
            ' CalculateExpiratoryBalanceGas.
            CalculateInspiratoryBalanceGas(nudInspiratoryHe)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Finalizes the expiratory He entry using the He expiratory decimal setting, which is kept
    ''' separately from the inspiratory one.
    ''' </summary>
    Private Sub nudExpiratoryHe_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryHe.Leave
        Try
            If (initialized) Then validateControlsClassObject.UpDownControlLeave(nudExpiratoryHe, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.Expiratory.NoofDecimals, nudExpiratoryHe.Value)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles changes to the expiratory He value. It stores the value, recomputes viscosity and
    ''' molecular weight, and updates the expiratory balance gas.
    ''' </summary>
    Private Sub nudExpiratoryHe_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryHe.ValueChanged
        Try
            If (initialized) Then
                ' Uses the He expiratory limits, which are held apart from the inspiratory limits
                ' applied in the inspiratory handler.
                validateControlsClassObject.UpDownConfigure(nudExpiratoryHe, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.Expiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.He.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudExpiratoryHe.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Rebalances the expiratory side only. The inspiratory balance is not touched by this
            ' change.
            CalculateExpiratoryBalanceGas(nudExpiratoryHe)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory He control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same balance-gas toggle as for He, applied to N2O: it records the flag for the selected
    ''' blend and locks or unlocks both N2O fields.
    ''' </summary>
    Private Sub rdoN2O_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoN2O.CheckedChanged
        Try
            If (initialized) Then
                ' Writes the current Checked state, True or False, into the N2O BalanceGas entry
                ' for blendSelectedItemKey, but only once the form is initialized.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoN2O.Checked
            End If
            ' Checked disables the inspiratory and expiratory N2O fields. Unchecked enables them
            ' again, so the two fields always share one enabled state.
            If rdoN2O.Checked Then
                nudInspiratoryN2O.Enabled = False
                nudExpiratoryN2O.Enabled = False
            Else
                nudInspiratoryN2O.Enabled = True
                nudExpiratoryN2O.Enabled = True
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Rounds the inspiratory N2O entry on leaving the field, using the N2O inspiratory decimal
    ''' count from the preferences.
    ''' </summary>
    Private Sub nudInspiratoryN2O_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInspiratoryN2O.Leave
        Try
            If (initialized) Then validateControlsClassObject.UpDownControlLeave(nudInspiratoryN2O, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.Inspiratory.NoofDecimals, nudInspiratoryN2O.Value)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles changes to the inspiratory N2O value, with range check, model write, recomputation
    ''' and rebalancing in that order.
    ''' </summary>
    Private Sub nudInspiratoryN2O_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInspiratoryN2O.ValueChanged
        Try
            If (initialized) Then
                validateControlsClassObject.UpDownConfigure(nudInspiratoryN2O, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudInspiratoryN2O.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' The recompute for the selected blend comes first, then the inspiratory balance using
            ' the N2O field that changed.
            CalculateInspiratoryBalanceGas(nudInspiratoryN2O)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Rounds the expiratory N2O entry when focus leaves it, using the N2O expiratory decimal
    ''' setting, and only once the form is initialized.
    ''' </summary>
    Private Sub nudExpiratoryN2O_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryN2O.Leave
        Try
            If (initialized) Then validateControlsClassObject.UpDownControlLeave(nudExpiratoryN2O, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.Expiratory.NoofDecimals, nudExpiratoryN2O.Value)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles changes to the expiratory N2O value, with the same sequence as the other expiratory
    ''' handlers.
    ''' </summary>
    Private Sub nudExpiratoryN2O_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryN2O.ValueChanged
        Try
            If (initialized) Then
                validateControlsClassObject.UpDownConfigure(nudExpiratoryN2O, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.Expiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2O.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudExpiratoryN2O.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Rebalances the expiratory side after the presenter has recomputed viscosity and
            ' molecular weight for the selected blend key.
            CalculateExpiratoryBalanceGas(nudExpiratoryN2O)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2O control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Balance-gas toggle for the Custom1 gas. It follows the same rules as He and N2O: store the
    ''' flag when initialized, then lock the fields while checked.
    ''' </summary>
    Private Sub rdoCustom1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCustom1.CheckedChanged
        Try
            If (initialized) Then
                ' Stores the Custom1 BalanceGas flag under the selected blend key. Unchecking
                ' stores False.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom1.Checked
            End If
            ' Disabling takes both Custom1 up-downs out of user entry while Custom1 is the balance
            ' gas, and the Else branch restores them.
            If rdoCustom1.Checked Then
                nudInspiratoryCustom1.Enabled = False
                nudExpiratoryCustom1.Enabled = False
            Else
                nudInspiratoryCustom1.Enabled = True
                nudExpiratoryCustom1.Enabled = True
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Rounds the expiratory Custom1 entry on leaving the field, using the Custom1 expiratory
    ''' decimal setting from the preferences.
    ''' </summary>
    Private Sub nudExpiratoryCustom1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom1.Leave
        Try
            ' Runs only when initialized; before that, a Leave event leaves the field's value as
            ' it is.
            If (initialized) Then validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom1, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom1.Expiratory.NoofDecimals, nudExpiratoryCustom1.Value)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch com As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & com.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

#End Region

End Class
