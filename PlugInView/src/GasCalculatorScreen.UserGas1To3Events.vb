' Event handlers for the three user gas panels of the gas calculator form. Each numeric
' ValueChanged handler first sets the up-down's bounds from the preference entity's MinValue and
' MaxValue. It then writes the value under the current user gas key and asks the presenter to
' recompute viscosity and molecular weight for the current blend key. The gas selection handlers
' store that key and index in form fields, so the value handlers write to whichever gas was
' selected last. Leave handlers hand the configured decimal count to the validator, and every
' handler logs the stack trace and rethrows.
Imports System.Globalization
Imports Common

Partial Public Class GasCalculatorScreen
	Inherits System.Windows.Forms.Form
	Implements PlugInPresenter.IGasCalculatorView

	'Class level variable declarations
#Region "ClassLevelVariables"

#End Region

#Region "User Gas 1"
	''' <summary>
	''' The three steps run in a fixed order: set the bounds, store the value, then recompute. The
	''' recalculation therefore always sees the value just written, not the previous one.
	''' </summary>
	Private Sub nudViscosityInterceptUserGas1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas1.ValueChanged
		Try
			' The bounds are read again from the preference entity on every change. If the
			' entity's limits change, the control follows them on its next value change.
			validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas1, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityIntercept.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityIntercept.MaxValue)
			' The value is stored under userGas1SelectedItemKey, not under the blend key. The
			' decimal is widened to Double, so for example 1.25 is stored as the Double 1.25.
			gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityIntercept.Value.SetPropertyValue(userGas1SelectedItemKey) = CDbl(nudViscosityInterceptUserGas1.Value)
			' The recalculation is keyed by blendSelectedItemKey. Editing one user gas therefore
			' refreshes the values of the blend that is currently selected.
			gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
		Catch exceptionObject As GasFlowAnalyzerException
			' The three catch blocks run the same logging. The "\n" text is written literally,
			' because Visual Basic strings do not treat backslash sequences as escapes.
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept1 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			' A bare Throw rethrows the original exception with its stack trace intact. The error
			' leaves the event handler and reaches whatever raised the control event.
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept1 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept1 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub
#End Region

#Region "User Gas 2"
	''' <summary>
	''' Typing into the list is blocked while the button reads "Edit" and is enabled, and keys pass
	''' through when it reads "Save". The Edit test uses the translated text and the Save test a
	''' literal text, so any other text, or a disabled button with Edit, leaves e.Handled as it arrived.
	''' </summary>
	Private Sub CboSelectGasUserGas2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas2.KeyPress
		Try
			' And does not short-circuit, so Translate is called on every key press, even when the
			' button is disabled.
			If ((btnUserGas2.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")) And btnUserGas2.Enabled) Then
				e.Handled = True
			ElseIf btnUserGas2.Text = "Save" Then
				e.Handled = False
			End If
		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

	''' <summary>
	''' The selection handler records the chosen gas and switches the panel between its locked and
	''' editable states. A SelectedIndex of -1 gives a SelectedItem of Nothing, so the late-bound
	''' .key access throws, and the general catch logs the error and rethrows it.
	''' </summary>
	Private Sub CboSelectGasUserGas2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas2.SelectedIndexChanged
		Try
			' The tooltip repeats the selected text, so a name too long for the combo box can
			' still be read in full.
			ToolTip1.SetToolTip(CboSelectGasUserGas2, CboSelectGasUserGas2.Text)
			' Once this runs, the list stays in DropDownList style, and the user can only pick
			' items, not type text.
			CboSelectGasUserGas2.DropDownStyle = ComboBoxStyle.DropDownList
			' The gas type is stored under the blend key. The numeric properties below are stored
			' under the user gas key instead.
			gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType.SetPropertyValue(blendSelectedItemKey) = CStr(CboSelectGasUserGas2.SelectedItem.key)
			' These two fields must be set before the controls are loaded. If loading sets the
			' up-down values, their ValueChanged handlers already write under the new key.
			userGas2SelectedItemKey = CStr(CboSelectGasUserGas2.SelectedItem.key)
			userGas2SelectedIndex = CboSelectGasUserGas2.SelectedIndex
			' The presenter fills the user gas 2 inputs for the selected key. The enable logic
			' below runs after it, on the filled controls.
			gasCalculatorPresenterObject.LoadUserGas2Controls(CStr(CboSelectGasUserGas2.SelectedItem.key))
			' The button always returns to the translated Edit text after a selection. With that
			' text, the KeyPress handler blocks typing whenever the button is enabled.
			btnUserGas2.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")

			' Only index 1 enables the button. For example, at index 2 the button is disabled, so
			' the KeyPress test on Edit fails and typed keys are not blocked.
			If CboSelectGasUserGas2.SelectedIndex.Equals(1) Then
				btnUserGas2.Enabled = True
			Else
				btnUserGas2.Enabled = False
			End If

			' Only index 0 locks the custom inputs. Index 1 gives an enabled button with editable
			' inputs, index 0 disables both, and index 3 leaves the button disabled but the inputs
			' editable.
			If CboSelectGasUserGas2.SelectedIndex.Equals(0) Then
				rdoCustom2.Enabled = False
				nudInspiratoryCustom2.Enabled = False
				nudExpiratoryCustom2.Enabled = False
				nudMolecularWeightUserGas2.Enabled = False
				nudViscosityCoEfficientUserGas2.Enabled = False
				nudViscosityInterceptUserGas2.Enabled = False
			Else
				rdoCustom2.Enabled = True
				nudInspiratoryCustom2.Enabled = True
				nudExpiratoryCustom2.Enabled = True
				nudMolecularWeightUserGas2.Enabled = True
				nudViscosityCoEfficientUserGas2.Enabled = True
				nudViscosityInterceptUserGas2.Enabled = True
			End If

		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

	''' <summary>
	''' On leaving the control, the validator gets the current value and the decimal count from the
	''' preference entity. CInt rounds a fractional count to the nearest integer, and an exact half
	''' goes to the even neighbour.
	''' </summary>
	Private Sub nudMolecularWeightUserGas2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas2.Leave
		Try
			validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas2, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.MolecularWeight.NoofDecimals), nudMolecularWeightUserGas2.Value)
		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

	''' <summary>
	''' This handler follows the same order as the viscosity handlers: set the bounds, store the
	''' value under userGas2SelectedItemKey, then recalculate for the blend. Any molecular weight
	''' change therefore also refreshes the blend's derived values.
	''' </summary>
	Private Sub nudMolecularWeightUserGas2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMolecularWeightUserGas2.ValueChanged
		Try
			' The Min and Max values are applied before the stored value is read back from the
			' control. The value written on the next line is the one the control holds after this
			' configuration.
			validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.MolecularWeight.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.MolecularWeight.MaxValue)
			gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.MolecularWeight.Value.SetPropertyValue(userGas2SelectedItemKey) = CDbl(nudMolecularWeightUserGas2.Value)
			gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

	''' <summary>
	''' Leaving the viscosity coefficient input passes that property's own NoofDecimals. Each
	''' up-down is formatted with the precision configured for its own property, not a shared one.
	''' </summary>
	Private Sub nudViscosityCoEfficientUserGas2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas2.Leave
		Try
			validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas2, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityCoefficient.NoofDecimals), nudViscosityCoEfficientUserGas2.Value)
		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

	''' <summary>
	''' The viscosity coefficient is stored for the gas named by userGas2SelectedItemKey. The
	''' blend's viscosity and molecular weight are then recomputed.
	''' </summary>
	Private Sub nudViscosityCoEfficientUserGas2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityCoEfficientUserGas2.ValueChanged
		Try
			validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityCoefficient.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityCoefficient.MaxValue)
			gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityCoefficient.Value.SetPropertyValue(userGas2SelectedItemKey) = CDbl(nudViscosityCoEfficientUserGas2.Value)
			gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

	''' <summary>
	''' The viscosity intercept Leave handler uses the intercept's NoofDecimals, which is separate
	''' from the coefficient's decimal count.
	''' </summary>
	Private Sub nudViscosityInterceptUserGas2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas2.Leave
		Try
			validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas2, CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityIntercept.NoofDecimals), nudViscosityInterceptUserGas2.Value)
		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

	''' <summary>
	''' The intercept is stored under the user gas 2 key. The recalculation that follows is keyed by
	''' the blend, as in the other value handlers.
	''' </summary>
	Private Sub nudViscosityInterceptUserGas2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas2.ValueChanged
		Try
			validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityIntercept.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityIntercept.MaxValue)
			gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityIntercept.Value.SetPropertyValue(userGas2SelectedItemKey) = CDbl(nudViscosityInterceptUserGas2.Value)
			gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept2 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub
#End Region

#Region "User Gas 3"
	''' <summary>
	''' The rules match the user gas 2 key handler but test btnUserGas3. The literal "Save" text
	''' only lets keys through when the button shows exactly that text, and any other text leaves
	''' e.Handled unchanged.
	''' </summary>
	Private Sub CboSelectGasUserGas3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas3.KeyPress
		Try
			If ((btnUserGas3.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")) And btnUserGas3.Enabled) Then
				e.Handled = True
			ElseIf btnUserGas3.Text = "Save" Then
				e.Handled = False
			End If
		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas3 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas3 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas3 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

	''' <summary>
	''' This mirrors the user gas 2 selection handler but works on the user gas 3 controls, fields
	''' and loader. Changing one panel's selection does not touch the other panel's key or index.
	''' </summary>
	Private Sub CboSelectGasUserGas3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas3.SelectedIndexChanged
		Try
			ToolTip1.SetToolTip(CboSelectGasUserGas3, CboSelectGasUserGas3.Text) 'Setting the tooltip for the combo box
			CboSelectGasUserGas3.DropDownStyle = ComboBoxStyle.DropDownList 'To set the combobox content as read only.
			' The gas 3 type is stored under the blend key, while userGas3SelectedItemKey set just
			' below becomes the key for later property writes.
			gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType.SetPropertyValue(blendSelectedItemKey) = CStr(CboSelectGasUserGas3.SelectedItem.key)
			userGas3SelectedItemKey = CStr(CboSelectGasUserGas3.SelectedItem.key)
			userGas3SelectedIndex = CboSelectGasUserGas3.SelectedIndex
			' The user gas 3 key and index are stored before this load call, the same ordering as
			' for user gas 2.
			gasCalculatorPresenterObject.LoadUserGas3Controls(CStr(CboSelectGasUserGas3.SelectedItem.key))
			' The button text is reset after loading, so any text the loader sets on the button is
			' replaced by the translated Edit.
			btnUserGas3.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")

			' As with user gas 2, the button is enabled only at index 1, so the KeyPress blocking
			' can only take effect there.
			If CboSelectGasUserGas3.SelectedIndex.Equals(1) Then
				btnUserGas3.Enabled = True
			Else
				btnUserGas3.Enabled = False
			End If

			' Index 0 disables the radio button and all five up-downs. Every other index enables
			' them, whatever the button's state.
			If CboSelectGasUserGas3.SelectedIndex.Equals(0) Then
				rdoCustom3.Enabled = False
				nudInspiratoryCustom3.Enabled = False
				nudExpiratoryCustom3.Enabled = False
				nudMolecularWeightUserGas3.Enabled = False
				nudViscosityCoEfficientUserGas3.Enabled = False
				nudViscosityInterceptUserGas3.Enabled = False
			Else
				rdoCustom3.Enabled = True
				nudInspiratoryCustom3.Enabled = True
				nudExpiratoryCustom3.Enabled = True
				nudMolecularWeightUserGas3.Enabled = True
				nudViscosityCoEfficientUserGas3.Enabled = True
				nudViscosityInterceptUserGas3.Enabled = True
			End If

		Catch exceptionObject As GasFlowAnalyzerException
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas3 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & exceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch comException As System.Runtime.InteropServices.COMException
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas3 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		Catch paramExceptionObject As Exception
			Call LogClass.LogMessages(Me, "Exception while changing the index of SelectGas3 control." & Date.Now().ToString(CultureInfo.CurrentCulture) & "\n " & paramExceptionObject.StackTrace, EnumMessageType.ErrorMessage)
			Throw
		End Try
	End Sub

#End Region
End Class
