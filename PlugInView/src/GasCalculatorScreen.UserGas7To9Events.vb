' Event handlers of the gas calculator form for the user-gas 7 to 9 controls, which copy what is
' entered on screen into the preference entity held by the presenter and then ask the presenter to
' recalculate the blend. Choosing a gas in a user-gas combo box records the gas type for the
' current blend, caches the chosen key and index in form fields, has the presenter load that gas's
' values, and enables or disables the Edit button and the custom inputs by index. Value handlers
' bound each up-down control to its preference limits, store the value under the cached user-gas
' key, and recalculate under blendSelectedItemKey. Leave handlers pass the preference's decimal
' count to the validation helper. Each handler logs any exception with a timestamp and stack
' trace, then rethrows it.
Imports PlugInDTO
Imports DeviceAccess
Imports Common
Imports PlugInPresenter
Imports System.Globalization

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form

#Region "GLOBAL DECLARATION"
#End Region


#Region "VARIOUS VIEW METHODS"
    ''' <summary>
    ''' Runs whenever the user-gas 7 viscosity intercept changes, whether by the user or by code
    ''' loading the control, so every change is pushed into the preferences and the blend is
    ''' recalculated at once.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas7.ValueChanged
        Try
            ' Applies the intercept's minimum and maximum from the user-gas 7 preference to the
            ' control before its value is read, so the stored value uses the current limits.
            validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas7, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityIntercept.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityIntercept.MaxValue)
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityIntercept.Value.GetPropertyValue(userGas7SelectedItemKey) = Convert.ToDouble(nudViscosityInterceptUserGas7.Value)
            ' The recalculation uses the blend key rather than the user-gas key, so the whole
            ' selected blend is refreshed after one of its component gases changes.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch gfaException As GasFlowAnalyzerException
            ' The message ends with the current time in the user's culture and the stack trace.
            ' The "\n" is written as two literal characters, because Visual Basic strings have no
            ' escape sequences.
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            ' A bare Throw rethrows the same exception with its original stack, so the caller
            ' still sees the failure after it has been logged.
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Blocks typing in the user-gas 8 combo box while its Edit button shows the translated Edit
    ''' text and is enabled, so the text cannot change outside of editing.
    ''' </summary>
    Private Sub CboSelectGasUserGas8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas8.KeyPress
        Try
            ' Visual Basic And does not short-circuit, so both the translation lookup and the
            ' Enabled check always run. Setting Handled to True discards the key.
            If btnUserGas8.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") And btnUserGas8.Enabled = True Then
                e.Handled = True
            ElseIf btnUserGas8.Text = "Save" Then
                e.Handled = False
            End If
        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Switches user gas 8 to the gas picked in the combo box and sets which controls can be used
    ''' for it.
    ''' </summary>
    Private Sub CboSelectGasUserGas8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas8.SelectedIndexChanged
        Try
            ' The tooltip shows the full text of the selected item, which helps when the item is
            ' wider than the box.
            ToolTip1.SetToolTip(CboSelectGasUserGas8, CboSelectGasUserGas8.Text)
            ' DropDownList lets the user pick only from the list and not type free text.
            CboSelectGasUserGas8.DropDownStyle = ComboBoxStyle.DropDownList
            ' Records the chosen gas type for the blend selected under blendSelectedItemKey.
            ' SelectedItem.key is late-bound, so a selection of -1 gives Nothing here and throws
            ' before any later step runs.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.GasType.GetPropertyValue(blendSelectedItemKey) = CboSelectGasUserGas8.SelectedItem.key
            ' The value handlers use these cached key and index fields to decide where their
            ' values go. They are set before LoadUserGas8Controls, so any ValueChanged event
            ' raised while that method loads the controls writes under the new key.
            userGas8SelectedItemKey = CboSelectGasUserGas8.SelectedItem.key
            userGas8SelectedIndex = CboSelectGasUserGas8.SelectedIndex
            gasCalculatorPresenterObject.LoadUserGas8Controls(CboSelectGasUserGas8.SelectedItem.key)
            ' Any earlier Save state is put back to Edit for the newly chosen gas.
            btnUserGas8.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")

            ' Only index 1 enables the Edit button. For example, index 1 enables it, while indices
            ' 0 and 2 disable it.
            Select Case CboSelectGasUserGas8.SelectedIndex

                Case 1
                    btnUserGas8.Enabled = True

                Case Else
                    btnUserGas8.Enabled = False
            End Select

            ' Index 0 locks every custom input for user gas 8, and any other index unlocks them.
            ' Combined with the switch above, index 2 gives editable inputs with a disabled Edit
            ' button, and index 0 gives neither.
            Select Case CboSelectGasUserGas8.SelectedIndex

                Case 0
                    rdoCustom8.Enabled = False
                    nudInspiratoryCustom8.Enabled = False
                    nudExpiratoryCustom8.Enabled = False
                    nudMolecularWeightUserGas8.Enabled = False
                    nudViscosityCoEfficientUserGas8.Enabled = False
                    nudViscosityInterceptUserGas8.Enabled = False

                Case Else
                    rdoCustom8.Enabled = True
                    nudInspiratoryCustom8.Enabled = True
                    nudExpiratoryCustom8.Enabled = True
                    nudMolecularWeightUserGas8.Enabled = True
                    nudViscosityCoEfficientUserGas8.Enabled = True
                    nudViscosityInterceptUserGas8.Enabled = True
            End Select

        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves the molecular weight control, the validation helper gets the control, the
    ''' decimal count from the user-gas 8 preference and the control's current value.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas8.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.MolecularWeight.NoofDecimals, nudMolecularWeightUserGas8.Value)
        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The limits are applied before the value is read, the value is stored under
    ''' userGas8SelectedItemKey, and the blend is then recalculated, in the same order as the
    ''' user-gas 7 intercept handler.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas8.ValueChanged
        Try
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.MolecularWeight.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.MolecularWeight.MaxValue)
            ' Assigning through GetPropertyValue with the cached key keeps the molecular weight
            ' per chosen gas, so switching gases in the combo box does not overwrite another gas's
            ' value.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.MolecularWeight.Value.GetPropertyValue(userGas8SelectedItemKey) = Convert.ToDouble(nudMolecularWeightUserGas8.Value)
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Gives the viscosity coefficient control the user-gas 8 coefficient's decimal count when it
    ''' loses focus.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas8.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityCoefficient.NoofDecimals, nudViscosityCoEfficientUserGas8.Value)
        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores the coefficient for the gas chosen for user gas 8, then recalculates the blend
    ''' viscosity and molecular weight.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas8.ValueChanged
        Try
            ' The key comes from the combo-box handler, so this handler depends on a gas having
            ' been chosen first to write to the intended entry.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityCoefficient.Value.SetPropertyValue(userGas8SelectedItemKey) = Convert.ToDouble(nudViscosityCoEfficientUserGas8.Value)
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Passes the user-gas 8 intercept's decimal count and current value to the validation helper
    ''' when focus leaves the control.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas8.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityIntercept.NoofDecimals, nudViscosityInterceptUserGas8.Value)
        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores a changed user-gas 8 intercept and recalculates the blend.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas8.ValueChanged
        Try
            ' Before the intercept is stored, both the coefficient control and the intercept
            ' control receive their minimum and maximum from the user-gas 8 preference.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityCoefficient.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityCoefficient.MaxValue)
            validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityIntercept.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityIntercept.MaxValue)
            ' Written under userGas8SelectedItemKey, so the intercept belongs to the gas last
            ' chosen in the user-gas 8 combo box.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityIntercept.Value.SetPropertyValue(userGas8SelectedItemKey) = Convert.ToDouble(nudViscosityInterceptUserGas8.Value)
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same key filter as for user gas 8: keys are dropped while the user-gas 9 button shows Edit
    ''' and is enabled, and pass only when it reads "Save".
    ''' </summary>
    Private Sub CboSelectGasUserGas9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas9.KeyPress
        Try
            If btnUserGas9.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") And btnUserGas9.Enabled = True Then
                e.Handled = True
            ElseIf btnUserGas9.Text = "Save" Then
                e.Handled = False
            End If
        Catch gfaException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Applies a new user-gas 9 selection in the same order as user gas 8: tooltip, list-only
    ''' style, gas type for the blend, cached key and index, loaded controls, and Edit text.
    ''' </summary>
    Private Sub CboSelectGasUserGas9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas9.SelectedIndexChanged
        Try
            ToolTip1.SetToolTip(CboSelectGasUserGas9, CboSelectGasUserGas9.Text)
            CboSelectGasUserGas9.DropDownStyle = ComboBoxStyle.DropDownList
            ' Records the gas type for the current blend through SetPropertyValue, keyed by
            ' blendSelectedItemKey and not by the user-gas key.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.GasType.SetPropertyValue(blendSelectedItemKey) = CboSelectGasUserGas9.SelectedItem.key
            userGas9SelectedItemKey = CboSelectGasUserGas9.SelectedItem.key
            userGas9SelectedIndex = CboSelectGasUserGas9.SelectedIndex
            ' The cached key and index are already set at this point, so value handlers raised
            ' during loading use the new gas.
            gasCalculatorPresenterObject.LoadUserGas9Controls(CboSelectGasUserGas9.SelectedItem.key)
            btnUserGas9.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
            ' As for user gas 8, the Edit button is enabled only at index 1.
            Select Case CboSelectGasUserGas9.SelectedIndex

                Case 1
                    btnUserGas9.Enabled = True

                Case Else
                    btnUserGas9.Enabled = False
            End Select
            ' Index 0 disables the custom radio button and all five user-gas 9 up-down controls.
            ' Every other index, including 1, enables them.
            Select Case CboSelectGasUserGas9.SelectedIndex

                Case 0
                    rdoCustom9.Enabled = False
                    nudInspiratoryCustom9.Enabled = False
                    nudExpiratoryCustom9.Enabled = False
                    nudMolecularWeightUserGas9.Enabled = False
                    nudViscosityCoEfficientUserGas9.Enabled = False
                    nudViscosityInterceptUserGas9.Enabled = False

                Case Else
                    rdoCustom9.Enabled = True
                    nudInspiratoryCustom9.Enabled = True
                    nudExpiratoryCustom9.Enabled = True
                    nudMolecularWeightUserGas9.Enabled = True
                    nudViscosityCoEfficientUserGas9.Enabled = True
                    nudViscosityInterceptUserGas9.Enabled = True
            End Select

        Catch gfaException As GasFlowAnalyzerException
            ' Selection failures are logged with the same message as the key handler, so the log
            ' text alone does not tell these two handlers apart.
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gfaException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub
#End Region

End Class
