' Event handlers on the gas calculator form for custom gas slots 9 and 10, which move edits from
' the numeric and combo controls into the presenter's preference entity. Each numeric control has
' two handlers. On Leave, it passes its value and the property's configured number of decimals to
' the validation helper. On ValueChanged, it applies the property's min/max, stores the value
' under the slot's current gas key, and asks the presenter to recalculate the blend's viscosity
' and molecular weight. The slot 10 combo handlers record which gas is chosen, load that gas into
' the controls, and enable or lock the editing controls by list position.
Imports PlugInPresenter
Imports Common

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form

#Region "User Events"

    ''' <summary>
    ''' Runs when focus leaves the slot 9 molecular weight box; it makes no change to the stored
    ''' preference itself.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas9_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas9.Leave
        Try
            ' Sends the control, the decimal count configured for slot 9's molecular weight, and
            ' the control's current value to the validation helper.
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.MolecularWeight.NoofDecimals, nudMolecularWeightUserGas9.Value)
        Catch ex As Common.GasFlowAnalyzerException
            ' Every catch in this file builds the same kind of entry: a fixed message, the current
            ' time in the current culture, and the stack trace. In a VB string, "\n" is the two
            ' characters backslash and n, not a line break.
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            ' A bare Throw rethrows the caught exception with its original stack trace, so logging
            ' never swallows an error raised from a UI event.
            Throw
        Catch cx As Runtime.InteropServices.COMException
            ' COM failures get their own clause but are logged and rethrown exactly like the other
            ' two cases.
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            ' VB takes the first Catch whose type matches, so this clause only sees exceptions
            ' that are neither GasFlowAnalyzerException nor COMException.
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Keeps slot 9's stored molecular weight in step with the control. The order is fixed: apply
    ''' bounds, write the value, then recalculate the blend.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas9.ValueChanged
        Try
            ' The min/max come from the preference entity on every change, so bounds edited there
            ' take effect the next time the value changes.
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.MolecularWeight.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.MolecularWeight.MaxValue)
            ' The value is stored under userGas9SelectedItemKey, so it belongs to whichever gas
            ' slot 9 currently has selected. Edits made before that key is set go under its
            ' previous value.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.MolecularWeight.Value.SetPropertyValue(userGas9SelectedItemKey) = nudMolecularWeightUserGas9.Value
            ' The recalculation runs after the write so that it can read the new molecular weight,
            ' and it is keyed by blendSelectedItemKey, the blend, rather than by the slot's gas
            ' key.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leave handling for slot 9's viscosity coefficient, using that property's own decimal count.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas9_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas9.Leave
        Try
            ' Same call shape as the molecular weight Leave handler, with the ViscosityCoefficient
            ' property supplying the decimals.
            validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityCoefficient.NoofDecimals, nudViscosityCoEfficientUserGas9.Value)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Stores slot 9's viscosity coefficient and refreshes the blend, in the same three steps as
    ''' the molecular weight handler.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas9.ValueChanged
        Try
            ' Bounds are taken from ViscosityCoefficient's MinValue and MaxValue, which are
            ' independent of the molecular weight limits.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityCoefficient.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityCoefficient.MaxValue)
            ' Written under the same slot 9 key as the other slot 9 properties, so all three
            ' values stay attached to one gas.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityCoefficient.Value.SetPropertyValue(userGas9SelectedItemKey) = nudViscosityCoEfficientUserGas9.Value
            ' Every slot 9 edit triggers a full blend recalculation of both viscosity and
            ' molecular weight, not just the property that changed.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leave handling for slot 9's viscosity intercept.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas9_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas9.Leave
        Try
            ' The decimal count comes from ViscosityIntercept.NoofDecimals, so each of the three
            ' properties can round differently.
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityIntercept.NoofDecimals, nudViscosityInterceptUserGas9.Value)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Stores slot 9's viscosity intercept and recalculates the blend.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas9.ValueChanged
        Try
            ' Bounds are applied before the value is stored, matching the other ValueChanged
            ' handlers.
            validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityIntercept.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityIntercept.MaxValue)
            ' Keyed by userGas9SelectedItemKey, as with the other slot 9 writes.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityIntercept.Value.SetPropertyValue(userGas9SelectedItemKey) = nudViscosityInterceptUserGas9.Value
            ' Recalculated after the write so the blend sees the new intercept.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept9 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether typing in the slot 10 gas combo is accepted, based on the companion button's
    ''' caption and enabled state.
    ''' </summary>
    Private Sub CboSelectGasUserGas10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas10.KeyPress
        Try
            ' The caption is compared with the translated Edit text. Typing is swallowed only when
            ' the button shows that text and is enabled. Example: caption Edit and enabled, so the
            ' key is blocked; caption Edit but disabled, so neither branch runs and Handled keeps
            ' its incoming value.
            If (btnUserGas10.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") And btnUserGas10.Enabled = True) Then
                e.Handled = True
            ElseIf btnUserGas10.Text = "Save" Then
                ' This branch compares against the literal "Save" text, not a translation, and
                ' explicitly lets the keystroke through.
                e.Handled = False
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' The KeyPress handler reuses the combo's "changing the index" message text, so its
            ' log entries read the same as those from the selection handler.
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Runs when a different gas is chosen for slot 10. It records the choice, loads that gas into
    ''' the controls, resets the button caption, and enables the editing controls by list position.
    ''' </summary>
    Private Sub CboSelectGasUserGas10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas10.SelectedIndexChanged
        Try
            ' The tooltip repeats the selected text, so a gas name too long for the combo's width
            ' can still be read.
            ToolTip1.SetToolTip(CboSelectGasUserGas10, CboSelectGasUserGas10.Text)
            ' Switching to DropDownList stops free text entry after a selection, whatever style
            ' the combo had before.
            CboSelectGasUserGas10.DropDownStyle = ComboBoxStyle.DropDownList
            ' SelectedItem is typed Object, so .key is late-bound and the item must expose a key
            ' member. With no selection it is Nothing, the access throws, and the general Catch
            ' logs and rethrows. The gas type is stored under blendSelectedItemKey, the blend,
            ' rather than the slot's own key.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.GasType.SetPropertyValue(blendSelectedItemKey) = CboSelectGasUserGas10.SelectedItem.key
            ' This key is what the slot 10 ValueChanged handlers write under. Setting it here,
            ' before the load call, means any value-change events raised during loading store
            ' under the newly chosen gas.
            userGas10SelectedItemKey = CboSelectGasUserGas10.SelectedItem.key
            ' The selected position is also kept in a field.
            userGas10SelectedIndex = CboSelectGasUserGas10.SelectedIndex
            ' The presenter fills the slot 10 controls for the chosen gas key after the fields
            ' above are updated.
            gasCalculatorPresenterObject.LoadUserGas10Controls(CboSelectGasUserGas10.SelectedItem.key)
            ' Any change of gas resets the button to its translated Edit caption. Together with
            ' the KeyPress handler, this blocks typing while the button is enabled.
            btnUserGas10.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
            ' Only list position 1 enables the button. Example: index 1 enables it; indexes 0, 2
            ' and 3 disable it.
            Select Case CboSelectGasUserGas10.SelectedIndex.Equals(1)
                Case True
                    btnUserGas10.Enabled = True
                Case Else
                    btnUserGas10.Enabled = False
            End Select
            ' Position 0 locks the custom radio button and all five slot 10 numeric controls; any
            ' other position unlocks them. Example: index 0 gives button off and controls off;
            ' index 1 gives button on and controls on; index 3 gives button off and controls on.
            Select Case CboSelectGasUserGas10.SelectedIndex.Equals(0)
                Case True
                    rdoCustom10.Enabled = False
                    nudInspiratoryCustom10.Enabled = False
                    nudExpiratoryCustom10.Enabled = False
                    nudMolecularWeightUserGas10.Enabled = False
                    nudViscosityCoEfficientUserGas10.Enabled = False
                    nudViscosityInterceptUserGas10.Enabled = False
                Case Else
                    rdoCustom10.Enabled = True
                    nudInspiratoryCustom10.Enabled = True
                    nudExpiratoryCustom10.Enabled = True
                    nudMolecularWeightUserGas10.Enabled = True
                    nudViscosityCoEfficientUserGas10.Enabled = True
                    nudViscosityInterceptUserGas10.Enabled = True
            End Select


        Catch ex As Common.GasFlowAnalyzerException
            ' Errors raised while loading controls or setting values surface here, are logged
            ' under the combo's message, and are rethrown.
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#Region "Meter 2 Custom Gases"

    ''' <summary>
    ''' Leave handling for slot 10's molecular weight, mirroring the slot 9 version but reading slot
    ''' 10's settings.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas10_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas10.Leave
        Try
            ' The decimal count is read from UserGas10, so slot 10 can be configured apart from
            ' slot 9.
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.MolecularWeight.NoofDecimals, nudMolecularWeightUserGas10.Value)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Stores slot 10's molecular weight and recalculates the blend.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas10.ValueChanged
        Try
            ' The bounds come from UserGas10.MolecularWeight, applied before the value is stored.
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.MolecularWeight.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.MolecularWeight.MaxValue)
            ' Stored under userGas10SelectedItemKey, which the slot 10 selection handler sets
            ' before it loads the controls.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.MolecularWeight.Value.SetPropertyValue(userGas10SelectedItemKey) = nudMolecularWeightUserGas10.Value
            ' Both slots feed the same blend recalculation, since each uses blendSelectedItemKey.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Leave handling for slot 10's viscosity coefficient.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas10_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas10.Leave
        Try
            ' Passes the UserGas10 ViscosityCoefficient decimal count together with the current
            ' value.
            validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityCoefficient.NoofDecimals, nudViscosityCoEfficientUserGas10.Value)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Stores slot 10's viscosity coefficient, with bounds applied first and a blend recalculation
    ''' last.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas10.ValueChanged
        Try
            ' The limits are the slot 10 ViscosityCoefficient MinValue and MaxValue.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityCoefficient.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityCoefficient.MaxValue)
            ' Keyed by the slot 10 gas key, so the value follows the gas currently selected in the
            ' slot 10 combo.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityCoefficient.Value.SetPropertyValue(userGas10SelectedItemKey) = nudViscosityCoEfficientUserGas10.Value
            ' Recalculation follows the write so the blend reflects the new coefficient.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Leave handling for slot 10's viscosity intercept, using the UserGas10 decimal count.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas10_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas10.Leave
        Try
            ' Same helper call as the other Leave handlers, with ViscosityIntercept supplying the
            ' decimals.
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityIntercept.NoofDecimals, nudViscosityInterceptUserGas10.Value)
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cx As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            ' The general clause logs and rethrows anything not caught by the two more specific
            ' clauses above it.
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept10 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region
#End Region

End Class
