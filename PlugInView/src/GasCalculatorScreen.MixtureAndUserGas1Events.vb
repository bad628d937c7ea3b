' Event handlers on the gas calculator form copy edited control values into the presenter's
' preference model and ask the presenter to recalculate viscosity and molecular weight. Mixture
' values (humidity, viscosity, molecular weight) are stored under the selected blend key. User gas
' 1 values are stored under userGas1SelectedItemKey, which the combo box selection handler sets,
' so a selection must happen before those values are stored under the intended gas. The up-down
' handlers pass limits to validateControlsClassObject on each change and decimal counts when focus
' leaves. Option Strict Off is needed for the late-bound SelectedItem.key lookups, and every
' handler logs any exception and rethrows it unchanged.
Option Strict Off
Option Explicit On

#Region "Imports"

Imports PlugInPresenter
Imports PlugInDTO
Imports Common
Imports System.Globalization
Imports System.Runtime.InteropServices

#End Region

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.IGasCalculatorView

#Region "Control Events"

    'To set the Humidity on the UI.
    Private Sub nudExpiratoryHumidity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryHumidity.ValueChanged
        Try
            ' Until the form reports itself initialized, the limits and the model write are
            ' skipped, so values set while the form is still loading are not stored.
            If initialized Then
                ' The expiratory humidity minimum and maximum from the settings are passed to the
                ' shared helper on every change, so the limits follow the current settings rather
                ' than values fixed at design time.
                validateControlsClassObject.UpDownConfigure(nudExpiratoryHumidity, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Expiratory.MinValue, _
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Expiratory.MaxValue)
                ' SetPropertyValue is an indexed setter, so the humidity is stored only for the
                ' blend identified by blendSelectedItemKey and other blends keep their own values.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Expiratory.Value.SetPropertyValue(Me.blendSelectedItemKey) = Convert.ToDouble(nudExpiratoryHumidity.Value)
            End If
            ' This call is outside the initialized check, so the recalculation for the selected
            ' blend runs on every value change, including those raised during loading.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(Me.blendSelectedItemKey)
        Catch ex As GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Humidity control.", EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Humidity control.", EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Humidity control.", EnumMessageType.Clinical)
            Throw
        End Try
    End Sub


    'To set the Inspiratory viscosity on the UI
    Private Sub txtInspiratoryViscosity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInspiratoryViscosity.TextChanged
        Try
            ' The text is rounded by FormatNumber to the presenter's viscosity digit count, with a
            ' leading zero forced by TriState.True, and then parsed back with CDbl. If the count
            ' were 3, the text 0.018345 would become "0.018" and 0.018 would be stored. Text that
            ' cannot be read as a number makes FormatNumber throw, and the general Exception
            ' branch logs and rethrows it.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Viscosity.Inspiratory.Value.SetPropertyValue(Me.blendSelectedItemKey) = CDbl(FormatNumber(txtInspiratoryViscosity.Text, GasCalculatorPresenter.defaultViscoitySignificantDigits, TriState.True, TriState.UseDefault, TriState.UseDefault))
        Catch ex As GasFlowAnalyzerException
            ' Unlike the up-down handlers, the viscosity and molecular weight text handlers store
            ' the value without calling the recalculation.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Viscosity control.", EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Viscosity control.", EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Viscosity control.", EnumMessageType.Clinical)
            Throw
        End Try
    End Sub


    'To set the Expiratory Viscosity on the UI
    Private Sub txtExpiratoryViscosity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExpiratoryViscosity.TextChanged
        Try
            ' This follows the inspiratory handler but writes the rounded value to the expiratory
            ' viscosity slot of the selected blend.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Viscosity.Expiratory.Value.SetPropertyValue(Me.blendSelectedItemKey) = CDbl(FormatNumber(txtExpiratoryViscosity.Text, GasCalculatorPresenter.defaultViscoitySignificantDigits, TriState.True, TriState.UseDefault, TriState.UseDefault))
        Catch ex As GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Viscosity control.", EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Viscosity control.", EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Viscosity control.", EnumMessageType.Clinical)
            Throw
        End Try
    End Sub


    'To set the Inspiratory Molecular Weight on the UI.
    Private Sub txtInspiratoryMolecularWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInspiratoryMolecularWeight.TextChanged
        Try
            ' The value is rounded to the presenter's molecular weight digit count, which is
            ' separate from the viscosity count, before it is stored for the selected blend.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.MolecularWeight.Inspiratory.Value.SetPropertyValue(Me.blendSelectedItemKey) = CDbl(FormatNumber(txtInspiratoryMolecularWeight.Text, GasCalculatorPresenter.defaultMolecularWeightSignificantDigits, TriState.True, TriState.UseDefault, TriState.UseDefault))
        Catch ex As GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory MolecularWeight control.", EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory MolecularWeight control.", EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory MolecularWeight control.", EnumMessageType.Clinical)
            Throw
        End Try
    End Sub


    'To set the Expiratory molecular weight on the UI.
    Private Sub txtExpiratoryMolecularWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExpiratoryMolecularWeight.TextChanged
        Try
            ' This is the expiratory counterpart of the inspiratory molecular weight handler.
            ' Empty or non-numeric text throws during FormatNumber and is logged and rethrown
            ' below.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.MolecularWeight.Expiratory.Value.SetPropertyValue(Me.blendSelectedItemKey) = CDbl(FormatNumber(txtExpiratoryMolecularWeight.Text, GasCalculatorPresenter.defaultMolecularWeightSignificantDigits, TriState.True, TriState.UseDefault, TriState.UseDefault))
        Catch ex As GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory MolecularWeight control.", EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory MolecularWeight control.", EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory MolecularWeight control.", EnumMessageType.Clinical)
            Throw
        End Try
    End Sub

    'This part is responsible to create the user name combobox as read only.
    Private Sub CboSelectGasUserGas1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas1.KeyPress
        Try
            ' Keystrokes are swallowed while the button shows "Edit" and is enabled, which keeps
            ' the combo box read only. With "Save", typing goes through. The Edit check compares
            ' the translated caption, so any other caption leaves e.Handled as it was.
            If (btnUserGas1.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") And btnUserGas1.Enabled = True) Then
                e.Handled = True
            ElseIf btnUserGas1.Text = "Save" Then
                e.Handled = False
            End If
        Catch ex As GasFlowAnalyzerException
            ' The KeyPress and selection handlers add the current time, formatted with the current
            ' culture, and the exception's stack trace to the logged message.
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExp.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Clinical)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles a new user gas 1 selection. It records the gas type for the current blend, caches
    ''' the selection, reloads the user gas 1 controls and sets the Edit button and the custom
    ''' controls for the chosen index.
    ''' </summary>
    Private Sub CboSelectGasUserGas1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas1.SelectedIndexChanged
        Try
            ' The tooltip is refreshed to the selected text so the full name shows on hover.
            ToolTip1.SetToolTip(CboSelectGasUserGas1, Me.CboSelectGasUserGas1.Text)
            ' DropDownList allows only picks from the list, so free typing is switched off again
            ' after each selection.
            Me.CboSelectGasUserGas1.DropDownStyle = ComboBoxStyle.DropDownList
            ' The selected item's key is read through late binding and stored as the gas type for
            ' the current blend. If nothing is selected (index -1), SelectedItem is Nothing, the
            ' lookup throws, and the catch blocks log and rethrow.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType.SetPropertyValue(Me.blendSelectedItemKey) = CStr(CboSelectGasUserGas1.SelectedItem.key)
            Me.userGas1SelectedIndex = Me.CboSelectGasUserGas1.SelectedIndex
            ' The cached key is the index the user gas 1 ValueChanged handlers use when they store
            ' molecular weight and viscosity coefficient. It is set before the presenter loads the
            ' controls, so any value changes raised during that load are stored under the new gas.
            Me.userGas1SelectedItemKey = CStr(CboSelectGasUserGas1.SelectedItem.key)
            ' The presenter fills the user gas 1 controls for the chosen key.
            gasCalculatorPresenterObject.LoadUserGas1Controls(CStr(CboSelectGasUserGas1.SelectedItem.key))
            ' The caption goes back to the translated Edit text on every selection, which makes
            ' the KeyPress handler swallow keystrokes again while the button is enabled.
            btnUserGas1.Text = Me.commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
            ' Only index 1 enables the Edit button. For example, index 1 enables it, while index 0
            ' or index 2 disables it.
            If (CboSelectGasUserGas1.SelectedIndex.Equals(1)) Then
                btnUserGas1.Enabled = True
            Else
                btnUserGas1.Enabled = False
            End If
            ' Index 0 disables the custom radio button and all five user gas 1 up-down controls,
            ' and any other index enables them. So index 2 leaves the controls editable while the
            ' Edit button stays disabled.
            If (CboSelectGasUserGas1.SelectedIndex.Equals(0)) Then
                Me.rdoCustom1.Enabled = False
                Me.nudInspiratoryCustom1.Enabled = False
                Me.nudExpiratoryCustom1.Enabled = False
                Me.nudMolecularWeightUserGas1.Enabled = False
                Me.nudViscosityCoEfficientUserGas1.Enabled = False
                Me.nudViscosityInterceptUserGas1.Enabled = False
            Else
                Me.rdoCustom1.Enabled = True
                Me.nudInspiratoryCustom1.Enabled = True
                Me.nudExpiratoryCustom1.Enabled = True
                Me.nudMolecularWeightUserGas1.Enabled = True
                Me.nudViscosityCoEfficientUserGas1.Enabled = True
                Me.nudViscosityInterceptUserGas1.Enabled = True
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExp.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of SelectGas1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Clinical)
            Throw
        End Try
    End Sub

    'This sub keeps the validation of user entered value within the range for that database version.
    'If the user enters value greater/less than the rage, then on Leave control, value will be set to its minimum/maximum value in the range.
    Private Sub nudMolecularWeightUserGas1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas1.Leave
        Try
            ' Only the decimal count and the current value are passed on leave. The minimum and
            ' maximum come from the UpDownConfigure call in the ValueChanged handler.
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas1, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.MolecularWeight.NoofDecimals, _
            Me.nudMolecularWeightUserGas1.Value)
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch COMExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExp.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Clinical)
            Throw
        End Try
    End Sub

    'Up/Down control in Visual Basic 6.0 does not provide the flexibility to set values with decimal values.
    'When values are set to the control, it does not update the UI with the decimal values.
    'Here, the property of UI is set to the value and then the value of the control is got from the UI and saved to the model.
    Private Sub nudMolecularWeightUserGas1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas1.ValueChanged
        Try
            ' The molecular weight limits of user gas 1 are passed again on each change, before
            ' the value is read and stored.
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas1, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.MolecularWeight.MinValue, _
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.MolecularWeight.MaxValue)
            ' The value is stored under the cached user gas key, not the blend key. This ties it
            ' to the gas picked in the combo box, whichever blend is selected.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.MolecularWeight.Value.SetPropertyValue(Me.userGas1SelectedItemKey) = Convert.ToDouble(nudMolecularWeightUserGas1.Value)
            ' After the user gas property changes, the blend's derived viscosity and molecular
            ' weight are recalculated, which is how an edit to a custom gas reaches the mixture
            ' values.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(Me.blendSelectedItemKey)
        Catch ex As GasFlowAnalyzerException
            ' The ValueChanged handlers log a fixed message without the time or stack trace that
            ' their Leave counterparts add.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight1 control.", EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight1 control.", EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight1 control.", EnumMessageType.Clinical)
            Throw
        End Try
    End Sub

    'This sub keeps the validation of user entered value within the range for that database version.
    'If the user enters value greater/less than the rage, then on Leave control, value will be set to its minimum/maximum value in the range.
    Private Sub nudViscosityCoEfficientUserGas1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas1.Leave
        Try
            ' The viscosity coefficient's own decimal count is passed, so its rounding on leave
            ' can differ from the molecular weight's.
            Me.validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas1, _
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityCoefficient. _
            NoofDecimals, nudViscosityCoEfficientUserGas1.Value)
        Catch ex As GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExp.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Clinical)
            Throw
        End Try
    End Sub

    'Up/Down control in Visual Basic 6.0 does not provide the flexibility to set values with decimal values.
    'When values are set to the control, it does not update the UI with the decimal values.
    'Here, the property of UI is set to the value and then the value of the control is got from the UI and saved to the model.
    Private Sub nudViscosityCoEfficientUserGas1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas1.ValueChanged
        Try
            ' The coefficient limits are passed on each change, in the same order of steps as the
            ' molecular weight handler: limits, then store, then recalculate.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas1, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityCoefficient.MinValue, _
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityCoefficient.MaxValue)
            ' As with molecular weight, the coefficient is written under userGas1SelectedItemKey.
            ' Editing before any selection has set that key leaves it at whatever value the field
            ' already holds.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityCoefficient.Value.SetPropertyValue(Me.userGas1SelectedItemKey) = Convert.ToDouble(nudViscosityCoEfficientUserGas1.Value)
            ' The blend values are recalculated so the new coefficient takes effect in the derived
            ' viscosity.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(Me.blendSelectedItemKey)
        Catch ex As GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient1 control.", EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient1 control.", EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient1 control.", EnumMessageType.Clinical)
            Throw
        End Try

    End Sub

    'This sub keeps the validation of user entered value within the range for that database version.
    'If the user enters value greater/less than the rage, then on Leave control, value will be set to its minimum/maximum value in the range.
    Private Sub nudViscosityInterceptUserGas1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas1.Leave
        Try
            ' On leave, the viscosity intercept gets its own decimal count. This file has no
            ' ValueChanged handler for the intercept, so no limit call or model write for it
            ' happens here.
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas1, _
                        gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityIntercept. _
                        NoofDecimals, nudViscosityInterceptUserGas1.Value)
        Catch ex As GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch COMExp As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & COMExp.StackTrace, EnumMessageType.Clinical)
            Throw
        Catch exp As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept1 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Clinical)
            Throw
        End Try
    End Sub


#End Region

#Region "Controls"


#End Region

End Class
