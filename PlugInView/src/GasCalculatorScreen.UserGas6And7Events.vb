' Handles the numeric and combo-box events for the user gas 6 and user gas 7 rows of the gas
' calculator form. Numeric edits flow one way. ValueChanged applies the minimum and maximum from
' the presenter's preference entity, writes the control's value into that entity under the row's
' currently selected gas key, then asks the presenter to recalculate for the selected blend. Leave
' only passes the control and its configured decimal count to the shared validation object. The
' gas 7 combo box sets the key that later gas 7 edits are stored under, and decides which of the
' row's controls are enabled. Its key-press handler uses the row button's text to decide whether
' typing reaches the combo. Every handler logs any exception with a timestamp and stack trace,
' then rethrows it.
Imports PlugInPresenter
Imports DeviceAccess
Imports Common
Imports System.Globalization
Imports PlugInDTO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles
Imports System.Drawing.Drawing2D

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements IGasCalculatorView

    ''' <summary>
    ''' Runs when focus leaves the gas 6 molecular weight box. It passes the control, the decimal
    ''' count from the preference entity and the current value to the validation object, and the
    ''' form keeps no result of its own.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas6.Leave
        Try
            ' NoofDecimals goes through CInt because UpDownControlLeave takes an integer decimal
            ' count. CInt rounds to the nearest integer, with halves going to the even neighbour.
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas6, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.MolecularWeight.NoofDecimals), nudMolecularWeightUserGas6.Value)

        Catch exceptionObject As GasFlowAnalyzerException
            ' The three catch blocks write the same message and differ only in which exception's
            ' stack trace they append. Each ends with a bare Throw, which rethrows the caught
            ' exception with its original stack trace, so the caller still sees the failure after
            ' it is logged.
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every change to the gas 6 molecular weight, whether the user typed it or code set
    ''' it. The order matters: set the bounds, then store the value, then recalculate, so the
    ''' recalculation reads the value just stored.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas6.ValueChanged
        Try
            ' The control is configured with the preference's bounds before its Value is read on
            ' the next line. The number stored is therefore whatever the control holds after this
            ' call.
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas6, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.MolecularWeight.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.MolecularWeight.MaxValue)
            ' The value is stored under userGas6SelectedItemKey, the key of the gas chosen for row
            ' 6, not under the blend key. If that key has not been set yet, the write goes to
            ' whatever the field currently holds. CDbl converts the control's Decimal to the
            ' nearest Double, so 28.01 is kept as the closest binary value rather than exactly.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.MolecularWeight.Value.SetPropertyValue(userGas6SelectedItemKey) = CDbl(nudMolecularWeightUserGas6.Value)
            ' Recalculation is keyed by blendSelectedItemKey rather than the row's gas key. An
            ' edit to user gas 6 therefore refreshes whichever blend is selected at that moment.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on leaving the gas 6 viscosity coefficient box, and does the same as the molecular
    ''' weight Leave handler, but uses the ViscosityCoefficient decimal count.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas6.Leave
        Try
            ' The decimal count comes from the preference entity on every call, so a changed
            ' preference takes effect the next time focus leaves the box.
            validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas6, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityCoefficient.NoofDecimals), nudViscosityCoEfficientUserGas6.Value)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same bounds, store, recalculate sequence as the gas 6 molecular weight handler,
    ''' applied to the viscosity coefficient.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas6.ValueChanged
        Try
            ' Minimum and maximum are read from the ViscosityCoefficient preference, not the
            ' molecular weight one, so each box keeps its own range.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas6, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityCoefficient.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityCoefficient.MaxValue)
            ' Stored under row 6's selected gas key, alongside the molecular weight written by the
            ' handler above for the same key.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityCoefficient.Value.SetPropertyValue(userGas6SelectedItemKey) = CDbl(nudViscosityCoEfficientUserGas6.Value)
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on leaving the gas 6 viscosity intercept box. It applies the intercept's own decimal
    ''' count through the shared validation object.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas6.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas6, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityIntercept.NoofDecimals), nudViscosityInterceptUserGas6.Value)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same bounds, store, recalculate sequence as the other gas 6 ValueChanged
    ''' handlers, this time for the viscosity intercept.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas6.ValueChanged
        Try
            ' The intercept has its own MinValue and MaxValue in the preference entity. They are
            ' applied before the value is read.
            validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas6, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityIntercept.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityIntercept.MaxValue)
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityIntercept.Value.SetPropertyValue(userGas6SelectedItemKey) = CDbl(nudViscosityInterceptUserGas6.Value)
            ' Any of the three gas 6 values triggers the same blend recalculation, so changing all
            ' three in a row recalculates three times.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept6 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Filters typing into the gas 7 combo box. Setting e.Handled to True stops the key from
    ''' reaching the control.
    ''' </summary>
    Private Sub CboSelectGasUserGas7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas7.KeyPress
        Try
            ' Typing is blocked only while the button is enabled and its text equals the
            ' translated Edit. In Save mode, keys pass through. In any other state, e.Handled is left as it
            ' arrived, which also lets keys through.
            If ((btnUserGas7.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")) And (btnUserGas7.Enabled = True)) Then
                ' With the button enabled and showing the translated Edit text, every key is
                ' swallowed, so the combo cannot be typed into in that state.
                e.Handled = True
            ElseIf btnUserGas7.Text = "Save" Then
                ' The comparison uses the literal text Save, not a translated string, so this
                ' branch matches only when the button text is exactly that.
                e.Handled = False
            End If
        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the gas 7 selection changes. It records the new selection, has the presenter load
    ''' the row's values for it, resets the button to Edit, and sets which controls are enabled from
    ''' the selected index.
    ''' </summary>
    Private Sub CboSelectGasUserGas7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas7.SelectedIndexChanged
        Try
            ' The tooltip shows the selected text, so a name too long for the combo's width can
            ' still be read on hover.
            ToolTip1.SetToolTip(CboSelectGasUserGas7, CboSelectGasUserGas7.Text)
            ' Switching to DropDownList after a selection means the combo accepts only items from
            ' its list, not free text, from then on.
            CboSelectGasUserGas7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            ' The gas type for user gas 7 is written under blendSelectedItemKey, the blend key,
            ' while the numeric values below are written under userGas7SelectedItemKey.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.GasType.SetPropertyValue(blendSelectedItemKey) = CStr(CboSelectGasUserGas7.SelectedItem.key)
            ' This key is the one the gas 7 ValueChanged handlers store their values under. It is
            ' set before LoadUserGas7Controls, so any ValueChanged raised while the controls load
            ' already writes under the new key.
            userGas7SelectedItemKey = CStr(CboSelectGasUserGas7.SelectedItem.key)
            userGas7SelectedIndex = CboSelectGasUserGas7.SelectedIndex
            ' The presenter fills the row's controls for the chosen key. It receives the key
            ' directly from the selected item rather than from the field set above, though both
            ' hold the same string.
            gasCalculatorPresenterObject.LoadUserGas7Controls(CStr(CboSelectGasUserGas7.SelectedItem.key))
            ' Every new selection puts the button back into Edit mode. Combined with the key-press
            ' handler, this blocks typing whenever the button ends up enabled.
            btnUserGas7.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
            ' Only index 1 enables the button. For example, index 0 gives a disabled button, index
            ' 1 an enabled one, and index 3 a disabled one.
            If CboSelectGasUserGas7.SelectedIndex.Equals(1) Then
                btnUserGas7.Enabled = True
            Else
                btnUserGas7.Enabled = False
            End If
            ' Index 0 disables the custom radio button and all five numeric boxes. Any other index
            ' enables them all. So at index 3 the inputs are editable even though the button is
            ' disabled.
            If CboSelectGasUserGas7.SelectedIndex.Equals(0) Then
                rdoCustom7.Enabled = False
                nudInspiratoryCustom7.Enabled = False
                nudExpiratoryCustom7.Enabled = False
                nudMolecularWeightUserGas7.Enabled = False
                nudViscosityCoEfficientUserGas7.Enabled = False
                nudViscosityInterceptUserGas7.Enabled = False
            Else
                rdoCustom7.Enabled = True
                nudInspiratoryCustom7.Enabled = True
                nudExpiratoryCustom7.Enabled = True
                nudMolecularWeightUserGas7.Enabled = True
                nudViscosityCoEfficientUserGas7.Enabled = True
                nudViscosityInterceptUserGas7.Enabled = True
            End If
        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on leaving the gas 7 molecular weight box. It mirrors the gas 6 handler but reads the
    ''' UserGas7 decimal count.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas7_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas7.Leave
        Try
            ' The decimal count is read from the UserGas7 preference, so rows 6 and 7 can round
            ' differently.
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas7, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.MolecularWeight.NoofDecimals), nudMolecularWeightUserGas7.Value)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same bounds, store, recalculate sequence as the gas 6 molecular weight handler,
    ''' but for row 7. It depends on userGas7SelectedItemKey having been set by the combo's
    ''' SelectedIndexChanged handler.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas7.ValueChanged
        Try
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas7, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.MolecularWeight.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.MolecularWeight.MaxValue)
            ' The key here is the one recorded when the gas 7 combo selection last changed.
            ' Editing before any selection writes under the field's initial value.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.MolecularWeight.Value.SetPropertyValue(userGas7SelectedItemKey) = CDbl(nudMolecularWeightUserGas7.Value)
            ' As with gas 6, the recalculation targets the currently selected blend, not the user
            ' gas 7 key.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on leaving the gas 7 viscosity coefficient box, and applies that field's own decimal
    ''' count.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas7_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas7.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas7, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityCoefficient.NoofDecimals), nudViscosityCoEfficientUserGas7.Value)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the gas 7 viscosity coefficient changes. It applies the bounds, uses the control's
    ''' value with the row 7 key on the next line, then recalculates the blend.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas7.ValueChanged
        Try
            ' Bounds come from the UserGas7 ViscosityCoefficient preference and are applied before
            ' the value is used.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas7, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityCoefficient.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityCoefficient.MaxValue)
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityCoefficient.Value.GetPropertyValue(userGas7SelectedItemKey) = CDbl(nudViscosityCoEfficientUserGas7.Value)
            ' The recalculation runs after the line above, keyed by the blend selection.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch exceptionObject As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on leaving the gas 7 viscosity intercept box, and passes the intercept's decimal count
    ''' and current value to the validation object.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas7_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas7.Leave
        Try
            ' As with the other Leave handlers, the control is passed by reference to the
            ' validation object, so any change that call makes is applied to the box itself.
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas7, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityIntercept.NoofDecimals), nudViscosityInterceptUserGas7.Value)
        Catch exceptionObject As GasFlowAnalyzerException
            ' This handler logs with the same text and rethrows with a bare Throw in all three
            ' catch blocks, like every other handler here. A failure during validation therefore
            ' still reaches the form's caller.
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch COMExceptionObject As COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExceptionObject.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept7 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

End Class
