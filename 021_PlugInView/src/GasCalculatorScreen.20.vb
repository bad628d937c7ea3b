Imports Common
Imports PlugInPresenter

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form

    Private Sub btnUserGas1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas1.Click
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String
        Try
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas1.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                CboSelectGasUserGas1.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas1.Enabled = False
                CboSelectGasUserGas1.Focus()
                editSelectedIndex = Me.userGas1SelectedIndex
                editSelectedItemKey = Me.userGas1SelectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas1.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                Dim i As Integer
                Dim itemKeys(CboSelectGasUserGas1.Items.Count - 1) As String
                Dim itemDisplayNames(CboSelectGasUserGas1.Items.Count - 1) As String
                For i = 0 To CboSelectGasUserGas1.Items.Count - 1
                    itemKeys(i) = CboSelectGasUserGas1.Items(i).key
                    If i = editSelectedIndex Then
                        itemDisplayNames(i) = CboSelectGasUserGas1.Text
                    Else
                        itemDisplayNames(i) = CboSelectGasUserGas1.Items(i).value
                    End If
                Next
                CboSelectGasUserGas1.Items.Clear()
                For i = 0 To itemDisplayNames.Length - 1
                    Me.SelectUserGas1Combo = New KeyValuePair(Of String, String)(itemKeys(i), itemDisplayNames(i))
                Next
                btnUserGas1.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas1.Enabled = True
                If editSelectedItemKey = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType.ListValue(editSelectedIndex).ListValueID Then
                    gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType.ListValue(editSelectedIndex).DisplayName = CboSelectGasUserGas1.Text
                End If
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas1 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas1 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas1 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub CboSelectGasUserGas1_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas1.TextUpdate
        Try
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas1, Me.CboSelectGasUserGas1.Text)
            Me.CboSelectGasUserGas1.MaxLength = CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType.UserGas1NameLength)
            Static userGas1LastSelectedIndex As Integer = Me.CboSelectGasUserGas1.SelectedIndex
            If userGas1LastSelectedIndex.Equals(1) Then
                btnUserGas1.Enabled = True
                btnUserGas1.Text = "Save"
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas1 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas1 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas1 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub btnUserGas2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas2.Click
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String
        Try
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas2.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                CboSelectGasUserGas2.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas2.Enabled = False
                CboSelectGasUserGas2.Focus()
                editSelectedIndex = Me.userGas2SelectedIndex
                editSelectedItemKey = Me.userGas2SelectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas2.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                Dim i As Integer
                Dim itemKeys(CboSelectGasUserGas2.Items.Count - 1) As String
                Dim itemDisplayNames(CboSelectGasUserGas2.Items.Count - 1) As String
                For i = 0 To CboSelectGasUserGas2.Items.Count - 1
                    itemKeys(i) = CboSelectGasUserGas2.Items(i).key
                    If i = editSelectedIndex Then
                        itemDisplayNames(i) = CboSelectGasUserGas2.Text
                    Else
                        itemDisplayNames(i) = CboSelectGasUserGas2.Items(i).value
                    End If
                Next
                CboSelectGasUserGas2.Items.Clear()
                For i = 0 To itemDisplayNames.Length - 1
                    Me.SelectUserGas2Combo = New KeyValuePair(Of String, String)(itemKeys(i), itemDisplayNames(i))
                Next
                btnUserGas2.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas2.Enabled = True
                If editSelectedItemKey = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType.ListValue(editSelectedIndex).ListValueID Then
                    gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType.ListValue(editSelectedIndex).DisplayName = CboSelectGasUserGas2.Text
                End If
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas2 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas2 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas2 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub CboSelectGasUserGas2_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas2.TextUpdate
        Try
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas2, Me.CboSelectGasUserGas2.Text)
            Me.CboSelectGasUserGas2.MaxLength = CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType.UserGas2NameLength)
            Static userGas2LastSelectedIndex As Integer = Me.CboSelectGasUserGas2.SelectedIndex
            If userGas2LastSelectedIndex.Equals(1) Then
                btnUserGas2.Enabled = True
                btnUserGas2.Text = "Save"
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas2 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas2 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas2 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub btnUserGas3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas3.Click
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String
        Try
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas3.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                CboSelectGasUserGas3.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas3.Enabled = False
                CboSelectGasUserGas3.Focus()
                editSelectedIndex = Me.userGas3SelectedIndex
                editSelectedItemKey = Me.userGas3SelectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas3.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                Dim i As Integer
                Dim itemKeys(CboSelectGasUserGas3.Items.Count - 1) As String
                Dim itemDisplayNames(CboSelectGasUserGas3.Items.Count - 1) As String
                For i = 0 To CboSelectGasUserGas3.Items.Count - 1
                    itemKeys(i) = CboSelectGasUserGas3.Items(i).key
                    If i = editSelectedIndex Then
                        itemDisplayNames(i) = CboSelectGasUserGas3.Text
                    Else
                        itemDisplayNames(i) = CboSelectGasUserGas3.Items(i).value
                    End If
                Next
                CboSelectGasUserGas3.Items.Clear()
                For i = 0 To itemDisplayNames.Length - 1
                    Me.SelectUserGas3Combo = New KeyValuePair(Of String, String)(itemKeys(i), itemDisplayNames(i))
                Next
                btnUserGas3.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas3.Enabled = True
                If editSelectedItemKey = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType.ListValue(editSelectedIndex).ListValueID Then
                    gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType.ListValue(editSelectedIndex).DisplayName = CboSelectGasUserGas3.Text
                End If
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas3 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas3 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas3 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub CboSelectGasUserGas3_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas3.TextUpdate
        Try
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas3, Me.CboSelectGasUserGas3.Text)
            Me.CboSelectGasUserGas3.MaxLength = CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType.UserGas3NameLength)
            Static userGas3LastSelectedIndex As Integer = Me.CboSelectGasUserGas3.SelectedIndex
            If userGas3LastSelectedIndex.Equals(1) Then
                btnUserGas3.Enabled = True
                btnUserGas3.Text = "Save"
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas3 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas3 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas3 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub btnUserGas4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas4.Click
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String
        Try
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas4.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                CboSelectGasUserGas4.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas4.Enabled = False
                CboSelectGasUserGas4.Focus()
                editSelectedIndex = Me.userGas4SelectedIndex
                editSelectedItemKey = Me.userGas4SelectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas4.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                Dim i As Integer
                Dim itemKeys(CboSelectGasUserGas4.Items.Count - 1) As String
                Dim itemDisplayNames(CboSelectGasUserGas4.Items.Count - 1) As String
                For i = 0 To CboSelectGasUserGas4.Items.Count - 1
                    itemKeys(i) = CboSelectGasUserGas4.Items(i).key
                    If i = editSelectedIndex Then
                        itemDisplayNames(i) = CboSelectGasUserGas4.Text
                    Else
                        itemDisplayNames(i) = CboSelectGasUserGas4.Items(i).value
                    End If
                Next
                CboSelectGasUserGas4.Items.Clear()
                For i = 0 To itemDisplayNames.Length - 1
                    Me.SelectUserGas4Combo = New KeyValuePair(Of String, String)(itemKeys(i), itemDisplayNames(i))
                Next
                btnUserGas4.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas4.Enabled = True
                If editSelectedItemKey = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType.ListValue(editSelectedIndex).ListValueID Then
                    gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType.ListValue(editSelectedIndex).DisplayName = CboSelectGasUserGas4.Text
                End If
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub CboSelectGasUserGas4_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas4.TextUpdate
        Try
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas4, Me.CboSelectGasUserGas4.Text)
            Me.CboSelectGasUserGas4.MaxLength = CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType.UserGas4NameLength)
            Static userGas4LastSelectedIndex As Integer = Me.CboSelectGasUserGas4.SelectedIndex
            If userGas4LastSelectedIndex.Equals(1) Then
                btnUserGas4.Enabled = True
                btnUserGas4.Text = "Save"
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas4 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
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

    Private Sub rdoCustom7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom7.CheckedChanged
        Try
            If initialized Then
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom7.Checked
            End If
            nudInspiratoryCustom7.Enabled = Not rdoCustom7.Checked
            nudExpiratoryCustom7.Enabled = Not rdoCustom7.Checked
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryCustom7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom7.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom7, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.Expiratory.NoofDecimals, Me.nudExpiratoryCustom7.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryCustom7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom7.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryCustom7, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.Expiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudExpiratoryCustom7.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateExpiratoryBalanceGas(Me.nudExpiratoryCustom7)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom7.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom7, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.Inspiratory.NoofDecimals, Me.nudInspiratoryCustom7.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom7.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryCustom7, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom7.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryCustom7.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateInspiratoryBalanceGas(Me.nudInspiratoryCustom7)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom7 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub rdoCustom8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom8.CheckedChanged
        Try
            If initialized Then
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom8.Checked
            End If
            nudInspiratoryCustom8.Enabled = Not rdoCustom8.Checked
            nudExpiratoryCustom8.Enabled = Not rdoCustom8.Checked
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryCustom8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom8.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.Expiratory.NoofDecimals, Me.nudExpiratoryCustom8.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryCustom8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom8.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryCustom8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.Expiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudExpiratoryCustom8.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateExpiratoryBalanceGas(Me.nudExpiratoryCustom8)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom8.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.Inspiratory.NoofDecimals, Me.nudInspiratoryCustom8.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom8.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryCustom8, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom8.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryCustom8.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateInspiratoryBalanceGas(Me.nudInspiratoryCustom8)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom8 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub rdoCustom9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom9.CheckedChanged
        Try
            If initialized Then
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom9.Checked
            End If
            nudInspiratoryCustom9.Enabled = Not rdoCustom9.Checked
            nudExpiratoryCustom9.Enabled = Not rdoCustom9.Checked
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryCustom9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom9.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.Expiratory.NoofDecimals, Me.nudExpiratoryCustom9.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryCustom9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom9.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryCustom9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.Expiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudExpiratoryCustom9.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateExpiratoryBalanceGas(Me.nudExpiratoryCustom9)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom9.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.Inspiratory.NoofDecimals, Me.nudInspiratoryCustom9.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom9.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryCustom9, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom9.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryCustom9.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateInspiratoryBalanceGas(Me.nudInspiratoryCustom9)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom9 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub rdoCustom10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCustom10.CheckedChanged
        Try
            If initialized Then
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCustom10.Checked
            End If
            nudInspiratoryCustom10.Enabled = Not rdoCustom10.Checked
            nudExpiratoryCustom10.Enabled = Not rdoCustom10.Checked
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryCustom10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom10.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryCustom10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.Expiratory.NoofDecimals, Me.nudExpiratoryCustom10.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudExpiratoryCustom10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryCustom10.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryCustom10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.Expiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudExpiratoryCustom10.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateExpiratoryBalanceGas(Me.nudExpiratoryCustom10)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Expiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom10.Leave
        Try
            If initialized Then
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryCustom10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.Inspiratory.NoofDecimals, Me.nudInspiratoryCustom10.Value)
            End If
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudInspiratoryCustom10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryCustom10.ValueChanged
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryCustom10, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.Inspiratory.MaxValue)
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.Custom10.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(Me.nudInspiratoryCustom10.Value)
            End If
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            CalculateInspiratoryBalanceGas(Me.nudInspiratoryCustom10)
        Catch cfaExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & cfaExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As System.Exception
            LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory Custom10 control." & System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exp.StackTrace, EnumMessageType.Error)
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
