' Handles edits to the third and fourth user-defined gases on the gas calculator form. Each
' numeric input has two handlers. On Leave, the control, its configured decimal count and its
' current value go to the shared validator. On ValueChanged, the min and max limits are reapplied,
' the value is written into the presenter's preference entity under the selected gas key, and the
' presenter recalculates viscosity and molecular weight for the selected blend. For the fourth
' gas, the selection handler stores the chosen key and index in form fields that its ValueChanged
' handlers read, loads that gas through the presenter, and enables or disables the button and
' inputs by index. Every handler logs a timestamped message with the stack trace and then
' rethrows.
Imports System.Runtime.InteropServices
Imports PlugInPresenter
Imports Common
Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.IGasCalculatorView
#Region "Constants"
#End Region
#Region "Variables"

#End Region

    ''' <summary>
    ''' Runs when focus leaves the third gas's molecular-weight input. It sends the validator the
    ''' decimal count stored for this field in the preferences, together with the control's current
    ''' Value. No min or max is passed here; those limits are applied by the ValueChanged handler
    ''' below.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas3.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.MolecularWeight.NoofDecimals, nudMolecularWeightUserGas3.Value)
        Catch ex As Common.GasFlowAnalyzerException
            ' The message joins a fixed text, the current time formatted with the current culture,
            ' Chr(92) and Chr(110), a space and the stack trace. Chr(92) and Chr(110) are the two
            ' characters backslash and n, not a line break, so the log entry stays on one line.
            LogMessages(Me, "Exception while changing the value of MolecularWeight3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            ' A bare Throw rethrows the same exception with its original stack. The caller
            ' therefore still sees the failure after it has been logged.
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of MolecularWeight3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            ' This general catch must stay after the two specific ones. If it came first, it would
            ' take every exception and the other clauses would never run. All three clauses log
            ' the same text.
            LogMessages(Me, "Exception while changing the value of MolecularWeight3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every change to the third gas's molecular weight, whether made by the user or by
    ''' code. The order is: apply the limits, store the value, then recalculate the blend.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas3.ValueChanged
        Try
            ' The min and max are read from the UserGas3 MolecularWeight preference entry and
            ' applied to the control before its Value is read on the next line.
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.MolecularWeight.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.MolecularWeight.MaxValue)
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.MolecularWeight.Value.SetPropertyValue(userGas3SelectedItemKey) = Convert.ToDouble(nudMolecularWeightUserGas3.Value)

            ' The recalculation is keyed by the blend, not by the third gas. It runs after the
            ' store, so the presenter is called when the entity already holds the new number.
            ' Example: moving the control from 28 to 32 stores 32 under the third gas's key and
            ' then recalculates the selected blend.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of MolecularWeight3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of MolecularWeight3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of MolecularWeight3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leave handler for the third gas's viscosity coefficient. It works like the molecular-weight
    ''' one but takes the decimal count from the ViscosityCoefficient entry.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas3.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityCoefficient.NoofDecimals, nudViscosityCoEfficientUserGas3.Value)
        Catch ex As Common.GasFlowAnalyzerException
            ' Same log format as above. Only the fixed text names this control.
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same three steps as the molecular-weight handler, using the third gas's ViscosityCoefficient
    ''' entry for the limits and the stored value.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas3.ValueChanged
        Try
            ' The limits are reapplied on each change. This keeps the control in step with the
            ' preference entry even if that entry's range has changed since the form was built.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityCoefficient.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityCoefficient.MaxValue)
            ' The coefficient is stored under userGas3SelectedItemKey. It therefore belongs to the
            ' gas currently chosen for the third slot, not to the blend.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityCoefficient.Value.SetPropertyValue(userGas3SelectedItemKey) = Convert.ToDouble(nudViscosityCoEfficientUserGas3.Value)

            ' The blend is recalculated with the new coefficient in place, using the same call and
            ' key as the other value handlers.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leave handler for the third gas's viscosity intercept. The decimal count comes from the
    ''' ViscosityIntercept entry.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas3.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityIntercept.NoofDecimals, nudViscosityInterceptUserGas3.Value)
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' ValueChanged handler for the third gas's viscosity intercept, following the same order:
    ''' limits, then store, then recalculate.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas3.ValueChanged
        Try
            ' The limits come from the UserGas3 ViscosityIntercept entry and are applied before
            ' the value is read.
            validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas3, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityIntercept.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityIntercept.MaxValue)
            ' The intercept is converted from Decimal to Double and stored under the third gas's
            ' selected key.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityIntercept.Value.SetPropertyValue(userGas3SelectedItemKey) = Convert.ToDouble(nudViscosityInterceptUserGas3.Value)

            ' The blend is recalculated after the intercept has been stored.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept3 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

#Region "Events"

    ''' <summary>
    ''' Blocks typing in the gas list while the button reads "Edit" and is enabled. Typing is
    ''' allowed while it reads "Save". In any other state e.Handled is left as it came, so keys pass
    ''' through. The Edit check uses the translated caption, the Save check the literal text.
    ''' </summary>
    Private Sub CboSelectGasUserGas4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas4.KeyPress

        Try
            ' VB's And does not short-circuit. Translate is therefore called on every key press,
            ' even when the button is disabled. The comparison is against the translated caption,
            ' which is the same text the selection handler writes onto the button.
            If btnUserGas4.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") And btnUserGas4.Enabled = True Then
                e.Handled = True
            ElseIf btnUserGas4.Text = "Save" Then
                ' Setting Handled to False only restates the default for a key that nothing has
                ' handled yet.
                e.Handled = False
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the index of SelectGas4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the index of SelectGas4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the index of SelectGas4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever the fourth gas's selection changes, including changes made from code. It
    ''' records the choice, reloads the inputs and then sets which controls are enabled.
    ''' </summary>
    Private Sub CboSelectGasUserGas4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas4.SelectedIndexChanged
        Try
            ' The tooltip repeats the selected text, so a long gas name can still be read when the
            ' combo box cuts it off.
            ToolTip1.SetToolTip(CboSelectGasUserGas4, CboSelectGasUserGas4.Text)
            ' DropDownList limits the user to picking an item from the list, with no typing. The
            ' style is set again on every selection change.
            CboSelectGasUserGas4.DropDownStyle = ComboBoxStyle.DropDownList
            ' The fourth gas's GasType is stored under blendSelectedItemKey, while its value
            ' handlers index by userGas4SelectedItemKey. SelectedItem is an Object, so key is
            ' resolved late bound at run time. If nothing is selected (index -1), SelectedItem is
            ' Nothing, this line throws, and the catches log and rethrow.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType.SetPropertyValue(blendSelectedItemKey) = CboSelectGasUserGas4.SelectedItem.key
            ' The key and index are stored before LoadUserGas4Controls runs. If loading changes
            ' the numeric inputs and their ValueChanged handlers fire, those writes use the newly
            ' chosen key.
            userGas4SelectedItemKey = CboSelectGasUserGas4.SelectedItem.key
            userGas4SelectedIndex = CboSelectGasUserGas4.SelectedIndex
            'Method to Initialise Values to the Controls of the View On selection of GasType
            gasCalculatorPresenterObject.LoadUserGas4Controls(CboSelectGasUserGas4.SelectedItem.key)
            ' The caption is reset to the translated Edit on every selection. While the button is
            ' enabled, this puts the KeyPress handler into its blocking branch.
            btnUserGas4.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")

            ' Only index 1 enables the button. Example: index 0 disables the button; index 1
            ' enables it; index 2 or higher disables it again.
            If (CboSelectGasUserGas4.SelectedIndex).Equals(1) Then
                btnUserGas4.Enabled = True
            Else : btnUserGas4.Enabled = False
            End If
            ' The radio button and the five numeric inputs switch together, and only index 0 turns
            ' them off. Example: index 0 disables all six. Index 1 enables all six along with the
            ' button. Index 2 enables all six while the button stays disabled.
            If CboSelectGasUserGas4.SelectedIndex.Equals(0) Then
                rdoCustom4.Enabled = False
                nudInspiratoryCustom4.Enabled = False
                nudExpiratoryCustom4.Enabled = False
                nudMolecularWeightUserGas4.Enabled = False
                nudViscosityCoEfficientUserGas4.Enabled = False
                nudViscosityInterceptUserGas4.Enabled = False
            Else
                rdoCustom4.Enabled = True
                nudInspiratoryCustom4.Enabled = True
                nudExpiratoryCustom4.Enabled = True
                nudMolecularWeightUserGas4.Enabled = True
                nudViscosityCoEfficientUserGas4.Enabled = True
                nudViscosityInterceptUserGas4.Enabled = True
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the index of SelectGas4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the index of SelectGas4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the index of SelectGas4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Leave handler for the fourth gas's molecular weight. It takes its decimal count from the
    ''' UserGas4 entry and otherwise matches the third gas's handler.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas4.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.MolecularWeight.NoofDecimals, nudMolecularWeightUserGas4.Value)
        Catch ex As Common.GasFlowAnalyzerException
            ' Same log format as the other handlers. The fixed text names the fourth gas's
            ' control.
            LogMessages(Me, "Exception while changing the value of MolecularWeight4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of MolecularWeight4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of MolecularWeight4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same three steps as the third gas's version, but reading the UserGas4 MolecularWeight entry
    ''' and storing under the fourth gas's key.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas4.ValueChanged
        Try
            ' The range is taken from the UserGas4 MolecularWeight entry, so the third and fourth
            ' gases can have different limits.
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.MolecularWeight.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.MolecularWeight.MaxValue)
            ' userGas4SelectedItemKey is set by the selection handler above from the chosen item.
            ' A change made before any selection is stored under whatever that field held
            ' initially.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.MolecularWeight.Value.SetPropertyValue(userGas4SelectedItemKey) = Convert.ToDouble(nudMolecularWeightUserGas4.Value)

            ' The recalculation uses the same blend key as the third gas's handlers. Editing
            ' either gas therefore refreshes the same blend result.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of MolecularWeight4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of MolecularWeight4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of MolecularWeight4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leave handler for the fourth gas's viscosity coefficient. The decimal count comes from the
    ''' UserGas4 ViscosityCoefficient entry.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas4.Leave
        Try
            validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityCoefficient.NoofDecimals, nudViscosityCoEfficientUserGas4.Value)
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Applies the limits, stores the value and recalculates, using the fourth gas's
    ''' ViscosityCoefficient entry and userGas4SelectedItemKey.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas4.ValueChanged
        Try
            ' The limits for the fourth gas's coefficient are reapplied before the value is read.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityCoefficient.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityCoefficient.MaxValue)
            ' The coefficient is converted from Decimal to Double and stored under the fourth
            ' gas's selected key.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityCoefficient.Value.SetPropertyValue(userGas4SelectedItemKey) = Convert.ToDouble(nudViscosityCoEfficientUserGas4.Value)

            ' The blend is recalculated after the new coefficient has been stored.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leave handler for the fourth gas's viscosity intercept. The decimal count comes from the
    ''' UserGas4 ViscosityIntercept entry.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas4.Leave
        Try
            ' The control's current Value is passed along with the decimal count. The limits are
            ' not passed here; they are applied by the matching ValueChanged handler.
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityIntercept.NoofDecimals, nudViscosityInterceptUserGas4.Value)
        Catch ex As Common.GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of  ViscosityIntercept4 control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + Chr(92) + Chr(110) + " " + ex.StackTrace, EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

End Class
