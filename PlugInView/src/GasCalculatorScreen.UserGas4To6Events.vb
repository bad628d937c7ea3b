' Handles the WinForms events for custom gas slots 4 to 6 on the gas calculator screen. Each
' numeric edit is copied into the presenter's preference entity, and the presenter is then asked
' to recompute viscosity and molecular weight for the selected blend. The combo box selection
' handlers for slots 5 and 6 record the chosen key and index in form fields, reload that slot's
' controls through the presenter, reset the button caption to the translated Edit text and decide
' which inputs are enabled. The ValueChanged handlers store under the userGasNSelectedItemKey
' fields, so a slot's selection must have run before its values land under the right key. Every
' handler logs any exception with a timestamp and stack trace and then rethrows it.
Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form

    ' Data member to be used for calling the presenter methods

#Region "ComboBox SelecteditemChanged"

#Region "Available Gas/BTPS 1 to 4 GasSelection "

#Region "User Gas 4 Preferences on GasSelection Screen"

    ''' <summary>
    ''' Runs whenever the slot 4 intercept spinner's Value changes, whether from the user or from
    ''' code. The steps are ordered: the range is configured from the entity's limits, the value is
    ''' stored under userGas4SelectedItemKey, and only then is the blend recalculated, so the
    ''' recalculation reads the new value.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas4_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudViscosityInterceptUserGas4.ValueChanged
        Try
            ' Validate the control values against max and min values allowed.
            validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas4, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityIntercept.MinValue, _
                                                        gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityIntercept.MaxValue)

            'Assign updated values of From IU to the presenter entity.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityIntercept.Value.SetPropertyValue(userGas4SelectedItemKey) = Convert.ToDouble(nudViscosityInterceptUserGas4.Value)

            ' The recalculation is keyed by blendSelectedItemKey rather than
            ' userGas4SelectedItemKey. The blend being computed is therefore chosen by the blend
            ' selection, while the edited value was stored under the slot 4 selection.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Logs the message, the current time in the current culture and the stack trace as one
            ' string, with Me as the source and the Error message type.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept4 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            ' A bare Throw rethrows the same exception object and keeps its original stack trace,
            ' so the caller sees where it really failed.
            Throw

        Catch comExceptionObj As System.Runtime.InteropServices.COMException
            ' COM errors get the same log text and rethrow. Keeping this catch separate changes
            ' nothing in handling; it only keeps the type distinct.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept4 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            ' Any other exception lands here. Because this catch comes last, it does not capture
            ' the two more specific types above.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept4 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#End Region

#Region "User Gas 5 Preferences on GasSelection Screen"

    ''' <summary>
    ''' Handles the KeyPress event of the CboSelectGasUserGas5 control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.Windows.Forms.KeyPressEventArgs"/> instance containing the event data.</param>
    Private Sub CboSelectGasUserGas5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas5.KeyPress
        ' When neither branch matches, e.Handled keeps the value it arrived with, and the
        ' character reaches the combo box as usual.
        Try
            ' Typing is blocked only while the caption reads Edit and the button is enabled. The
            ' test compares the caption with the translated Edit caption, and with exactly "Save"
            ' for Save mode.
            If btnUserGas5.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") And btnUserGas5.Enabled = True Then
                ' Marking the key as handled stops the combo box from taking the typed character,
                ' so its text cannot be typed over while the slot is in Edit mode.
                e.Handled = True
            ElseIf btnUserGas5.Text = "Save" Then
                ' This comparison uses the literal text, not a translated string, so only a
                ' caption exactly equal to it reaches this branch and lets keys through
                ' explicitly.
                e.Handled = False
            End If

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Same logging pattern as the other handlers. The message names the selection control
            ' even though the event here is a key press.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As System.Runtime.InteropServices.COMException
            ' COM exceptions are logged with the same text and rethrown unchanged.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            ' The final catch covers every remaining exception type and rethrows it after logging.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles the SelectedIndexChanged event of the CboSelectGasUserGas5 control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    Private Sub CboSelectGasUserGas5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CboSelectGasUserGas5.SelectedIndexChanged
        ' The order matters. The entity is written and the key and index are cached before the
        ' presenter reloads the slot 5 controls. The button caption and enable states are set
        ' last, so they reflect the new index whatever the load did.
        Try
            'To set Tool-tip according to the Selected GasType in Combo-box.
            ToolTip1.SetToolTip(CboSelectGasUserGas5, CboSelectGasUserGas5.Text)

            'To avoid Ctrl + A key pressed on textbox of combobox
            CboSelectGasUserGas5.DropDownStyle = ComboBoxStyle.DropDownList

            'assign Selected Blend GasType type to the Entity
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.GasType.SetPropertyValue(blendSelectedItemKey) = CStr(CboSelectGasUserGas5.SelectedItem.key)

            ' SelectedItem is read late-bound through its key member. If nothing is selected,
            ' SelectedItem is Nothing and this access throws, which the catch blocks below log and
            ' rethrow. Caching the key here lets slot 5 ValueChanged handlers store their values
            ' under the new selection.
            userGas5SelectedItemKey = CboSelectGasUserGas5.SelectedItem.key()
            ' The cached index is kept alongside the key so other code on this form can see which
            ' entry slot 5 currently shows.
            userGas5SelectedIndex = CboSelectGasUserGas5.SelectedIndex()

            ' The presenter reloads the slot 5 inputs for the chosen gas key. The late-bound key
            ' is converted to String explicitly to match the call.
            gasCalculatorPresenterObject.LoadUserGas5Controls(CStr(CboSelectGasUserGas5.SelectedItem.key))

            ' Any selection change puts the button back to the translated Edit caption. Combined
            ' with the enable rule below, this decides whether KeyPress will block typing.
            btnUserGas5.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")

            ' Only index 1 enables the button. Example: index 0 or index 2 disables it, so
            ' KeyPress stops blocking, because its Edit test also requires Enabled to be True.
            If CboSelectGasUserGas5.SelectedIndex.Equals(1) Then
                btnUserGas5.Enabled = True
            Else
                btnUserGas5.Enabled = False
            End If

            ' Index 0 disables the custom radio button and all five spinners, and every other
            ' index enables them. Example: index 2 enables the inputs but leaves the button
            ' disabled by the rule above.
            If CboSelectGasUserGas5.SelectedIndex.Equals(0) Then
                rdoCustom5.Enabled = False

                nudInspiratoryCustom5.Enabled = False
                nudExpiratoryCustom5.Enabled = False
                nudMolecularWeightUserGas5.Enabled = False
                nudViscosityCoEfficientUserGas5.Enabled = False
                nudViscosityInterceptUserGas5.Enabled = False
            Else
                rdoCustom5.Enabled = True

                nudInspiratoryCustom5.Enabled = True
                nudExpiratoryCustom5.Enabled = True
                nudMolecularWeightUserGas5.Enabled = True
                nudViscosityCoEfficientUserGas5.Enabled = True
                nudViscosityInterceptUserGas5.Enabled = True
            End If

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Selection errors are logged with the slot 5 message and rethrown. By then the entity
            ' and cached fields may already hold the new key, since they were written before the
            ' failing step.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As System.Runtime.InteropServices.COMException
            ' COM failures, for example from the presenter or translation calls, are logged and
            ' rethrown the same way.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            ' Catch-all for the selection handler. It logs and rethrows so the failure still
            ' reaches the caller.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the spinner, the validation helper receives the control, the number of decimals
    ''' configured for this property and the current value. Unlike ValueChanged, this handler
    ''' neither stores to the entity nor recalculates.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas5_Leave(sender As System.Object, e As System.EventArgs) Handles nudMolecularWeightUserGas5.Leave
        Try
            ' NoofDecimals comes from the slot 5 molecular weight entry, so the helper works to
            ' the precision defined for that property.
            validateControlsClassObject.UpDownControlLeave(nudMolecularWeightUserGas5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.MolecularWeight.NoofDecimals, nudMolecularWeightUserGas5.Value)

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Leave failures use the same message text as the ValueChanged handler for this
            ' control, so the log does not tell the two events apart.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch comExceptionObj As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same three-step order as the slot 4 handler: configure the range from MinValue and MaxValue,
    ''' store the value under userGas5SelectedItemKey, then recalculate the blend.
    ''' </summary>
    Private Sub nudMolecularWeightUserGas5_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudMolecularWeightUserGas5.ValueChanged

        Try
            ' Validate the control values against max and min values allowed.
            validateControlsClassObject.UpDownConfigure(nudMolecularWeightUserGas5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.MolecularWeight.MinValue, _
                                                        gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.MolecularWeight.MaxValue)

            'Assign updated values of From IU to the presenter entity.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.MolecularWeight.Value.SetPropertyValue(userGas5SelectedItemKey) = Convert.ToDouble(nudMolecularWeightUserGas5.Value)

            ' Every change to any slot 5 property triggers a full recalculation for the blend key.
            ' Example: spinning the molecular weight up three steps runs three recalculations.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Logged with a timestamp and stack trace, then rethrown to the event caller.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch comExceptionObj As System.Runtime.InteropServices.COMException
            ' COM exceptions from the helper or presenter are logged and rethrown unchanged.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            ' Remaining exception types are logged and rethrown. This catch must stay last.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of MolecularWeight5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The precision passed to the helper is the viscosity coefficient's own NoofDecimals, which
    ''' may differ from the molecular weight's.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas5_Leave(sender As System.Object, e As System.EventArgs) Handles nudViscosityCoEfficientUserGas5.Leave
        Try
            ' The helper gets the control itself, so it can act on the control directly using the
            ' decimals and value passed with it.
            validateControlsClassObject.UpDownControlLeave(nudViscosityCoEfficientUserGas5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityCoefficient.NoofDecimals, nudViscosityCoEfficientUserGas5.Value)

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Logs and rethrows the coefficient Leave failure with the coefficient message.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch comExceptionObj As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores the slot 5 viscosity coefficient under the cached slot key and recalculates. If no
    ''' slot 5 selection has run yet, the write uses whatever userGas5SelectedItemKey currently
    ''' holds.
    ''' </summary>
    Private Sub nudViscosityCoEfficientUserGas5_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudViscosityCoEfficientUserGas5.ValueChanged
        Try
            ' Validate the control values against max and min values allowed.
            validateControlsClassObject.UpDownConfigure(nudViscosityCoEfficientUserGas5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityCoefficient.MinValue, _
                                                        gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityCoefficient.MaxValue)

            'Assign updated values of From IU to the presenter entity.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityCoefficient.Value.SetPropertyValue(userGas5SelectedItemKey) = Convert.ToDouble(nudViscosityCoEfficientUserGas5.Value)

            ' The recalculation runs after the store, so the presenter sees the coefficient just
            ' entered.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' The same message text as the Leave handler for this control is used here.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch comExceptionObj As System.Runtime.InteropServices.COMException
            ' COM errors are logged and rethrown so they still reach the caller.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            ' Catch-all that preserves the original exception by rethrowing it with a bare Throw.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityCoefficient5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' The decimals come from the slot 5 intercept entry; nothing is stored and no recalculation
    ''' runs on leave.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas5_Leave(sender As System.Object, e As System.EventArgs) Handles nudViscosityInterceptUserGas5.Leave
        Try
            ' The current Value is passed separately from the control, so the helper receives it
            ' as it was when focus left.
            validateControlsClassObject.UpDownControlLeave(nudViscosityInterceptUserGas5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityIntercept.NoofDecimals, nudViscosityInterceptUserGas5.Value)

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Logged under the intercept message, then rethrown.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch comExceptionObj As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the slot 4 intercept handler but uses the slot 5 limits, the slot 5 entity entry and
    ''' userGas5SelectedItemKey.
    ''' </summary>
    Private Sub nudViscosityInterceptUserGas5_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudViscosityInterceptUserGas5.ValueChanged
        Try
            ' Validate the control values against max and min values allowed.
            validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas5, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityIntercept.MinValue, _
                                                        gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityIntercept.MaxValue)

            'Assign updated values of From IU to the presenter entity.
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityIntercept.Value.SetPropertyValue(userGas5SelectedItemKey) = Convert.ToDouble(nudViscosityInterceptUserGas5.Value)

            ' The blend is recalculated with the new intercept once the value has been stored.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Logs and rethrows intercept failures for slot 5.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch comExceptionObj As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept5 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#Region "User Gas 6 Preferences on GasSelection Screen"

    ''' <summary>
    ''' Handles the KeyPress event of the CboSelectGasUserGas6 control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.Windows.Forms.KeyPressEventArgs"/> instance containing the event data.</param>
    Private Sub CboSelectGasUserGas6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CboSelectGasUserGas6.KeyPress
        ' KeyPress for slot 6 uses the translated Edit caption for blocking and the literal text
        ' for passing keys through. Any other caption leaves e.Handled unchanged.
        Try
            ' Same rule as slot 5. Typing is blocked only while the caption reads the translated
            ' Edit and the button is enabled.
            If btnUserGas6.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") And btnUserGas6.Enabled = True Then
                ' Suppresses the typed character while slot 6 shows Edit with the button enabled.
                e.Handled = True
            ElseIf btnUserGas6.Text = "Save" Then
                ' Lets the character through only when the caption is exactly the literal Save
                ' text.
                e.Handled = False
            End If

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Key press failures for slot 6 are logged under the selection message and rethrown.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas6 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas6 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas6 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles the SelectedIndexChanged event of the CboSelectGasUserGas6 control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    Private Sub CboSelectGasUserGas6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CboSelectGasUserGas6.SelectedIndexChanged

        ' Same sequence as the slot 5 handler, applied to slot 6: tooltip, list-only style, entity
        ' write, cached key and index, control reload, then caption and enable states.
        Try

            'To set Tool-tip according to the Selected GasType in Combo-box.
            ToolTip1.SetToolTip(CboSelectGasUserGas6, CboSelectGasUserGas6.Text)

            'To avoid Ctrl + A key pressed on textbox of combobox
            CboSelectGasUserGas6.DropDownStyle = ComboBoxStyle.DropDownList

            'assign Selected Blend GasType type to the Entity
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.GasType.SetPropertyValue(blendSelectedItemKey) = CStr(CboSelectGasUserGas6.SelectedItem.key)

            ' The late-bound key access throws if no item is selected, and the catch blocks log
            ' and rethrow that error. The cached key then governs where later slot 6 value edits
            ' are stored.
            userGas6SelectedItemKey = CboSelectGasUserGas6.SelectedItem.key()
            ' The index is cached together with the key for the current slot 6 selection.
            userGas6SelectedIndex = CboSelectGasUserGas6.SelectedIndex()

            ' The presenter reloads the slot 6 inputs for the chosen key, after the cached fields
            ' have been updated.
            gasCalculatorPresenterObject.LoadUserGas6Controls(CStr(CboSelectGasUserGas6.SelectedItem.key))

            ' Resets the caption to the translated Edit text on every selection change, whatever
            ' caption the button had before.
            btnUserGas6.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")

            ' As in slot 5, only index 1 enables the button. Example: choosing index 3 leaves it
            ' disabled, so KeyPress no longer blocks typing.
            If CboSelectGasUserGas6.SelectedIndex.Equals(1) Then
                btnUserGas6.Enabled = True
            Else
                btnUserGas6.Enabled = False
            End If

            ' Index 0 locks the slot 6 custom radio button and its five spinners. Any other index
            ' unlocks all of them.
            If CboSelectGasUserGas6.SelectedIndex.Equals(0) Then
                rdoCustom6.Enabled = False

                nudInspiratoryCustom6.Enabled = False
                nudExpiratoryCustom6.Enabled = False
                nudMolecularWeightUserGas6.Enabled = False
                nudViscosityCoEfficientUserGas6.Enabled = False
                nudViscosityInterceptUserGas6.Enabled = False
            Else
                rdoCustom6.Enabled = True

                nudInspiratoryCustom6.Enabled = True
                nudExpiratoryCustom6.Enabled = True
                nudMolecularWeightUserGas6.Enabled = True
                nudViscosityCoEfficientUserGas6.Enabled = True
                nudViscosityInterceptUserGas6.Enabled = True
            End If

        Catch gasFlowAnalyzerExceptionObj As Common.GasFlowAnalyzerException
            ' Selection errors for slot 6 are logged and rethrown. Fields written before the
            ' failure keep their new values.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas6 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerExceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As System.Runtime.InteropServices.COMException
            ' COM failures during slot 6 selection are logged and rethrown.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas6 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch exceptionObj As Exception
            ' Final catch for slot 6 selection. It rethrows after logging so the caller still sees
            ' the error.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of SelectGas6 control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exceptionObj.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#End Region

End Class
