Imports Common
Imports PlugInPresenter

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form

    Private Sub btnUserGas1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas1.Click
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String
        EditOrSaveUserGasName(1, btnUserGas1, CboSelectGasUserGas1, Me.userGas1SelectedIndex, Me.userGas1SelectedItemKey, editSelectedIndex, editSelectedItemKey, Sub(item) Me.SelectUserGas1Combo = item, Function() gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType)
    End Sub

    Private Sub CboSelectGasUserGas1_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas1.TextUpdate
        UpdateUserGasName(1, btnUserGas1, CboSelectGasUserGas1, Function() gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType.UserGas1NameLength)
    End Sub

    Private Sub btnUserGas2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas2.Click
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String
        EditOrSaveUserGasName(2, btnUserGas2, CboSelectGasUserGas2, Me.userGas2SelectedIndex, Me.userGas2SelectedItemKey, editSelectedIndex, editSelectedItemKey, Sub(item) Me.SelectUserGas2Combo = item, Function() gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType)
    End Sub

    Private Sub CboSelectGasUserGas2_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas2.TextUpdate
        UpdateUserGasName(2, btnUserGas2, CboSelectGasUserGas2, Function() gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType.UserGas2NameLength)
    End Sub

    Private Sub btnUserGas3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas3.Click
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String
        EditOrSaveUserGasName(3, btnUserGas3, CboSelectGasUserGas3, Me.userGas3SelectedIndex, Me.userGas3SelectedItemKey, editSelectedIndex, editSelectedItemKey, Sub(item) Me.SelectUserGas3Combo = item, Function() gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType)
    End Sub

    Private Sub CboSelectGasUserGas3_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas3.TextUpdate
        UpdateUserGasName(3, btnUserGas3, CboSelectGasUserGas3, Function() gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType.UserGas3NameLength)
    End Sub

    Private Sub btnUserGas4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas4.Click
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String
        EditOrSaveUserGasName(4, btnUserGas4, CboSelectGasUserGas4, Me.userGas4SelectedIndex, Me.userGas4SelectedItemKey, editSelectedIndex, editSelectedItemKey, Sub(item) Me.SelectUserGas4Combo = item, Function() gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType)
    End Sub

    Private Sub CboSelectGasUserGas4_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas4.TextUpdate
        UpdateUserGasName(4, btnUserGas4, CboSelectGasUserGas4, Function() gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType.UserGas4NameLength)
    End Sub

    ''' <summary>
    ''' Edit, then Save, of a user gas's name (user gases 1 to 4): Edit lets the gas-type box be typed in;
    ''' Save puts the typed name in the box's list and, for the entry being edited, in the gas type's list.
    ''' </summary>
    Private Sub EditOrSaveUserGasName(ByVal gas As Integer, ByVal button As Button, ByVal combo As ComboBox, ByVal selectedIndex As Integer, ByVal selectedItemKey As String, ByRef editSelectedIndex As Integer, ByRef editSelectedItemKey As String, ByVal addItem As Action(Of KeyValuePair(Of String, String)), ByVal gasType As Func(Of Object))
        Try
            If commonClassObject.LanguageSet.Translate("VTPlus", button.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                combo.DropDownStyle = ComboBoxStyle.DropDown
                button.Enabled = False
                combo.Focus()
                editSelectedIndex = selectedIndex
                editSelectedItemKey = selectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", button.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                Dim i As Integer
                Dim itemKeys(combo.Items.Count - 1) As String
                Dim itemDisplayNames(combo.Items.Count - 1) As String
                For i = 0 To combo.Items.Count - 1
                    itemKeys(i) = combo.Items(i).key
                    If i = editSelectedIndex Then
                        itemDisplayNames(i) = combo.Text
                    Else
                        itemDisplayNames(i) = combo.Items(i).value
                    End If
                Next
                combo.Items.Clear()
                For i = 0 To itemDisplayNames.Length - 1
                    addItem(New KeyValuePair(Of String, String)(itemKeys(i), itemDisplayNames(i)))
                Next
                button.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                button.Enabled = True
                If editSelectedItemKey = gasType().ListValue(editSelectedIndex).ListValueID Then
                    gasType().ListValue(editSelectedIndex).DisplayName = combo.Text
                End If
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas" & gas & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas" & gas & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas" & gas & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A user gas's name being typed (user gases 1 to 4): its tooltip, its length limit, and Save offered.
    ''' </summary>
    Private Sub UpdateUserGasName(ByVal gas As Integer, ByVal button As Button, ByVal combo As ComboBox, ByVal nameLength As Func(Of Object))
        Try
            ToolTip1.SetToolTip(combo, combo.Text)
            combo.MaxLength = CInt(nameLength())
            If Not button.Enabled Then
                button.Enabled = True
                button.Text = "Save"
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas" & gas & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas" & gas & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas" & gas & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudViscosityInterceptUserGas10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudViscosityInterceptUserGas10.ValueChanged
        Try
            validateControlsClassObject.UpDownConfigure(nudViscosityInterceptUserGas10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityIntercept.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityIntercept.MaxValue)
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityIntercept.Value.SetPropertyValue(userGas10SelectedItemKey) = nudViscosityInterceptUserGas10.Value
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of  ViscosityIntercept10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom6.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryCustom6, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom6.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryCustom6.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateInspiratoryBalanceGas(Me.nudInspiratoryCustom6)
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

    ''' <summary>
    ''' The calculator's entry for custom gas 7, 8, 9 or 10 (index 0 to 3), whose controls the handlers below share.
    ''' </summary>
    Private Function CalculatorCustom7To10(ByVal index As Integer) As Object
        With gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator
            Return New Object() {.Custom7, .Custom8, .Custom9, .Custom10}(index)
        End With
    End Function

    Private Sub rdoCustom7To10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom7.CheckedChanged, rdoCustom8.CheckedChanged, rdoCustom9.CheckedChanged, rdoCustom10.CheckedChanged
        Dim index As Integer = Array.IndexOf(New RadioButton() {rdoCustom7, rdoCustom8, rdoCustom9, rdoCustom10}, sender)
        Dim radio As RadioButton = CType(sender, RadioButton)
        Try
            If initialized Then
                CalculatorCustom7To10(index).BalanceGas.SetPropertyValue(blendSelectedItemKey) = radio.Checked
            End If
            Dim inspiratory As NumericUpDown = New NumericUpDown() {nudInspiratoryCustom7, nudInspiratoryCustom8, nudInspiratoryCustom9, nudInspiratoryCustom10}(index)
            Dim expiratory As NumericUpDown = New NumericUpDown() {nudExpiratoryCustom7, nudExpiratoryCustom8, nudExpiratoryCustom9, nudExpiratoryCustom10}(index)
            inspiratory.Enabled = Not radio.Checked
            expiratory.Enabled = Not radio.Checked
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudCustom7To10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom7.Leave, nudInspiratoryCustom8.Leave, nudInspiratoryCustom9.Leave, nudInspiratoryCustom10.Leave, nudExpiratoryCustom7.Leave, nudExpiratoryCustom8.Leave, nudExpiratoryCustom9.Leave, nudExpiratoryCustom10.Leave
        Dim inspiratoryIndex As Integer = Array.IndexOf(New NumericUpDown() {nudInspiratoryCustom7, nudInspiratoryCustom8, nudInspiratoryCustom9, nudInspiratoryCustom10}, sender)
        Dim index As Integer = If(inspiratoryIndex >= 0, inspiratoryIndex, Array.IndexOf(New NumericUpDown() {nudExpiratoryCustom7, nudExpiratoryCustom8, nudExpiratoryCustom9, nudExpiratoryCustom10}, sender))
        Dim numeric As NumericUpDown = CType(sender, NumericUpDown)
        Try
            If initialized Then
                Dim custom As Object = CalculatorCustom7To10(index)
                validateControlsClassObject.UpDownControlLeave(numeric, If(inspiratoryIndex >= 0, custom.Inspiratory, custom.Expiratory).NoofDecimals, numeric.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of " & If(inspiratoryIndex >= 0, "Inspiratory", "Expiratory") & " Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of " & If(inspiratoryIndex >= 0, "Inspiratory", "Expiratory") & " Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of " & If(inspiratoryIndex >= 0, "Inspiratory", "Expiratory") & " Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudCustom7To10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom7.ValueChanged, nudInspiratoryCustom8.ValueChanged, nudInspiratoryCustom9.ValueChanged, nudInspiratoryCustom10.ValueChanged, nudExpiratoryCustom7.ValueChanged, nudExpiratoryCustom8.ValueChanged, nudExpiratoryCustom9.ValueChanged, nudExpiratoryCustom10.ValueChanged
        Dim inspiratoryIndex As Integer = Array.IndexOf(New NumericUpDown() {nudInspiratoryCustom7, nudInspiratoryCustom8, nudInspiratoryCustom9, nudInspiratoryCustom10}, sender)
        Dim index As Integer = If(inspiratoryIndex >= 0, inspiratoryIndex, Array.IndexOf(New NumericUpDown() {nudExpiratoryCustom7, nudExpiratoryCustom8, nudExpiratoryCustom9, nudExpiratoryCustom10}, sender))
        Dim numeric As NumericUpDown = CType(sender, NumericUpDown)
        Try
            If initialized Then
                Dim custom As Object = CalculatorCustom7To10(index)
                Dim entry As Object = If(inspiratoryIndex >= 0, custom.Inspiratory, custom.Expiratory)
                validateControlsClassObject.UpDownConfigure(numeric, entry.MinValue, entry.MaxValue)
                entry.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(numeric.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            If inspiratoryIndex >= 0 Then
                CalculateInspiratoryBalanceGas(numeric)
            Else
                CalculateExpiratoryBalanceGas(numeric)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of " & If(inspiratoryIndex >= 0, "Inspiratory", "Expiratory") & " Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of " & If(inspiratoryIndex >= 0, "Inspiratory", "Expiratory") & " Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of " & If(inspiratoryIndex >= 0, "Inspiratory", "Expiratory") & " Custom" & (index + 7) & " control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryTemperature_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryTemperature.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryTemperature, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.NoofDecimals, Me.nudInspiratoryTemperature.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryTemperature_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryTemperature.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryTemperature, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryTemperature.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryHumidity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryHumidity.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryHumidity, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Inspiratory.NoofDecimals, Me.nudInspiratoryHumidity.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryTemperature_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryTemperature.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryTemperature, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.NoofDecimals, Me.nudExpiratoryTemperature.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryTemperature_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryTemperature.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryTemperature, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudExpiratoryTemperature.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Temperature control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryHumidity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryHumidity.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryHumidity, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Expiratory.NoofDecimals, Me.nudExpiratoryHumidity.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryHumidity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryHumidity.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryHumidity, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryHumidity.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Humidity control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' OK (DialogResult OK) hands the calculator's values on: the gas calculator's section is written
    ''' to the master file, and the blend's viscosity and molecular weight go to the advanced gas
    ''' settings that opened the calculator.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            gasCalculatorPresenterObject.SendControlsToDataService()
            IAdvancedViewObject.InspiratoryViscosityTextBox = txtInspiratoryViscosity.Text
            IAdvancedViewObject.InspiratoryMolecularWeightTextBox = txtInspiratoryMolecularWeight.Text
            IAdvancedViewObject.ExpiratoryViscosityTextBox = txtExpiratoryViscosity.Text
            IAdvancedViewObject.ExpiratoryMolecularWeightTextBox = txtExpiratoryMolecularWeight.Text
            IAdvancedViewObject.SaveValue()
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while handing on the values of the Gas Calculator." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while handing on the values of the Gas Calculator." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while handing on the values of the Gas Calculator." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

End Class
