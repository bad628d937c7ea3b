' Lets the user rename entries in the three user gas combo boxes (8, 9 and 10) through an
' Edit/Save button beside each one. An Edit click makes the combo text editable, disables the
' button and remembers the selected row in static locals. The first keystroke's TextUpdate event
' re-enables the button and relabels it Save. A Save click rebuilds the combo items with the typed
' text in place of the remembered row, and copies the new name into the matching preference
' ListValue entry when the keys agree. Every handler logs any exception with a timestamp and stack
' trace, then rethrows it.
Imports Common.LogClass
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports PlugInPresenter
Imports AnsurLng


Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form


#Region "Private members for user defined gas"

#End Region

    ''' <summary>
    ''' Works as a two-state toggle chosen by the button caption. The Edit state records which row
    ''' is being renamed, and the Save state writes the typed text back to the combo list and the
    ''' preferences.
    ''' </summary>
    Private Sub btnUserGas8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas8.Click
        ' Static locals keep their values between clicks on this form instance, which is how the
        ' row captured on Edit is still known when the later Save click arrives.
        Static userGas8SelectedIndex As Integer
        Static userGas8SelectedItemKey As String
        Try
            ' Both sides go through Translate, so the caption is matched as a translated string
            ' rather than as a raw resource key.
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas8.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                ' DropDown style lets the user type into the combo's text area, and focusing it
                ' sends the keystrokes there at once. The button stays disabled until TextUpdate
                ' fires.
                CboSelectGasUserGas8.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas8.Enabled = False
                CboSelectGasUserGas8.Focus()

                ' Captured before any typing, because the Save branch uses this index to decide
                ' which row receives the typed text.
                userGas8SelectedIndex = Me.CboSelectGasUserGas8.SelectedIndex
                userGas8SelectedItemKey = Me.userGas8SelectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas8.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                Dim i As Integer
                ' Arrays sized Count - 1 hold one slot per item. With an empty combo they have
                ' zero length, so neither loop runs.
                Dim itemKeys(CboSelectGasUserGas8.Items.Count - 1) As String
                Dim itemDisplayNames(CboSelectGasUserGas8.Items.Count - 1) As String
                For i = 0 To CboSelectGasUserGas8.Items.Count - 1
                    ' Items are read late-bound through their key and value members, and the keys
                    ' are copied unchanged.
                    itemKeys(i) = CboSelectGasUserGas8.Items(i).key
                    ' Example: items A, B, C with index 1 captured on Edit and "Mix" typed give
                    ' keys A, B, C and names A's old value, "Mix", C's old value.
                    If i = userGas8SelectedIndex Then
                        itemDisplayNames(i) = CboSelectGasUserGas8.Text
                    Else
                        itemDisplayNames(i) = CboSelectGasUserGas8.Items(i).value
                    End If
                Next

                ' The keys and names were copied into the arrays first because clearing discards
                ' the items they came from.
                CboSelectGasUserGas8.Items.Clear()

                ' Each key/name pair goes, in the original order, to the SelectUserGas8Combo
                ' property, so row positions stay the same.
                For i = 0 To itemDisplayNames.Length - 1
                    Me.SelectUserGas8Combo = New KeyValuePair(Of String, String)(itemKeys(i), itemDisplayNames(i))
                Next
                ' Puts the button back in the Edit state so that the next click starts a new
                ' rename.
                btnUserGas8.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas8.Enabled = True

                ' The preference name is changed only when the key captured on Edit matches the
                ' ListValueID stored at the same index. Otherwise only the combo display changes.
                If userGas8SelectedItemKey = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.GasType.ListValue(userGas8SelectedIndex).ListValueID Then
                    gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.GasType.ListValue(userGas8SelectedIndex).DisplayName = CboSelectGasUserGas8.Text
                End If

            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' Each catch writes the same message with the current time and stack trace, and the
            ' bare Throw rethrows the original exception to the caller.
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each user edit of the combo text. It keeps the tooltip showing the full typed name
    ''' and caps its length from the preferences.
    ''' </summary>
    Private Sub CboSelectGasUserGas8_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas8.TextUpdate


        Try
            ' The tooltip is reset on every keystroke, so it always shows the current text, even
            ' when the name is too long to fit.
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas8, Me.CboSelectGasUserGas8.Text)

            'Set the max length of userGas8 name
            Me.CboSelectGasUserGas8.MaxLength = CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas8.GasType.UserGas8NameLength)

            ' Typing after Edit, while the button is still disabled, switches the button to Save.
            If Not btnUserGas8.Enabled Then
                btnUserGas8.Enabled = True
                ' The literal "Save" is what the click handler later recognises after translating
                ' both the caption and "Save".
                btnUserGas8.Text = "Save"
            End If
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas8 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Same Edit/Save toggle as for user gas 8, applied to the gas 9 combo, button and preference
    ''' list.
    ''' </summary>
    Private Sub btnUserGas9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas9.Click
        Static userGas9SelectedIndex As Integer
        Static userGas9SelectedItemKey As String
        Try
            ' The translated caption chooses the branch. Any caption that matches neither Edit nor
            ' Save makes the click do nothing.
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas9.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                CboSelectGasUserGas9.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas9.Enabled = False
                CboSelectGasUserGas9.Focus()

                ' The index and key are kept in this handler's own static locals, apart from the
                ' gas 8 and gas 10 ones.
                userGas9SelectedIndex = Me.CboSelectGasUserGas9.SelectedIndex
                userGas9SelectedItemKey = Me.userGas9SelectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas9.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                Dim i As Integer
                ' The combo contents are copied into arrays before they are cleared, with the
                ' typed text placed at the captured row.
                Dim itemKeys(CboSelectGasUserGas9.Items.Count - 1) As String
                Dim itemDisplayNames(CboSelectGasUserGas9.Items.Count - 1) As String
                For i = 0 To CboSelectGasUserGas9.Items.Count - 1
                    itemKeys(i) = CboSelectGasUserGas9.Items(i).key
                    If i = userGas9SelectedIndex Then
                        itemDisplayNames(i) = CboSelectGasUserGas9.Text
                    Else
                        itemDisplayNames(i) = CboSelectGasUserGas9.Items(i).value
                    End If
                Next

                CboSelectGasUserGas9.Items.Clear()

                ' The pairs are passed back in their old order through SelectUserGas9Combo, so
                ' each row keeps its position.
                For i = 0 To itemDisplayNames.Length - 1
                    Me.SelectUserGas9Combo = New KeyValuePair(Of String, String)(itemKeys(i), itemDisplayNames(i))
                Next
                btnUserGas9.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas9.Enabled = True

                ' The preference DisplayName is written only if the saved key still matches the
                ' ListValueID at the remembered index.
                If userGas9SelectedItemKey = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.GasType.ListValue(userGas9SelectedIndex).ListValueID Then
                    gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.GasType.ListValue(userGas9SelectedIndex).DisplayName = CboSelectGasUserGas9.Text
                End If

            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' Logged with timestamp and stack trace, then rethrown unchanged.
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same keystroke handling as for gas 8, using the gas 9 controls and the UserGas9NameLength
    ''' preference.
    ''' </summary>
    Private Sub CboSelectGasUserGas9_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas9.TextUpdate


        Try
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas9, Me.CboSelectGasUserGas9.Text)

            'Set the max length of userGas9 name
            Me.CboSelectGasUserGas9.MaxLength = CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas9.GasType.UserGas9NameLength)

            ' Typing after Edit, while the button is still disabled, turns the button into Save.
            If Not btnUserGas9.Enabled Then
                ' Re-enabling the button with the Save caption here is the only step that moves
                ' the gas 9 toggle from Edit to Save.
                btnUserGas9.Enabled = True
                btnUserGas9.Text = "Save"
            End If
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas9 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same Edit/Save toggle as for gas 8 and 9, applied to the gas 10 combo, button and preference
    ''' list.
    ''' </summary>
    Private Sub btnUserGas10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas10.Click
        Static userGas10SelectedIndex As Integer
        Static userGas10SelectedItemKey As String
        Try
            ' On Edit the combo becomes typeable and the button stays disabled until the first
            ' TextUpdate.
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas10.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                CboSelectGasUserGas10.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas10.Enabled = False
                CboSelectGasUserGas10.Focus()

                ' Remembers the row and key for the Save click that follows. Both live in this
                ' handler's static locals.
                userGas10SelectedIndex = Me.CboSelectGasUserGas10.SelectedIndex
                userGas10SelectedItemKey = Me.userGas10SelectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas10.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                Dim i As Integer
                Dim itemKeys(CboSelectGasUserGas10.Items.Count - 1) As String
                Dim itemDisplayNames(CboSelectGasUserGas10.Items.Count - 1) As String
                ' Example: three items with index 2 captured and "Blend" typed give names old0,
                ' old1, "Blend", while the keys stay unchanged.
                For i = 0 To CboSelectGasUserGas10.Items.Count - 1
                    itemKeys(i) = CboSelectGasUserGas10.Items(i).key
                    If i = userGas10SelectedIndex Then
                        itemDisplayNames(i) = CboSelectGasUserGas10.Text
                    Else
                        itemDisplayNames(i) = CboSelectGasUserGas10.Items(i).value
                    End If
                Next

                CboSelectGasUserGas10.Items.Clear()

                ' Clearing happened just before this loop, so the combo is refilled only from the
                ' copied arrays.
                For i = 0 To itemDisplayNames.Length - 1
                    Me.SelectUserGas10Combo = New KeyValuePair(Of String, String)(itemKeys(i), itemDisplayNames(i))
                Next
                btnUserGas10.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas10.Enabled = True

                ' The key check guards the write. When the key at the remembered index differs,
                ' the preference name is left as it was.
                If userGas10SelectedItemKey = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.GasType.ListValue(userGas10SelectedIndex).ListValueID Then
                    gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.GasType.ListValue(userGas10SelectedIndex).DisplayName = CboSelectGasUserGas10.Text
                End If

            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' Every catch logs the same message with timestamp and stack trace, and rethrowing
            ' keeps the original exception.
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas10 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas10 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas10 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same keystroke handling as for gas 8 and 9, using the gas 10 controls and the
    ''' UserGas10NameLength preference.
    ''' </summary>
    Private Sub CboSelectGasUserGas10_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas10.TextUpdate


        Try
            ' The tooltip mirrors the current text, and MaxLength is refreshed from the preference
            ' on each update.
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas10, Me.CboSelectGasUserGas10.Text)

            'Set the max length of userGas10 name
            Me.CboSelectGasUserGas10.MaxLength = CInt(gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas10.GasType.UserGas10NameLength)

            ' Typing after Edit, while the button is still disabled, turns the button into Save.
            If Not btnUserGas10.Enabled Then
                ' Runs only on the first keystroke after Edit, because the button is enabled from
                ' then on.
                btnUserGas10.Enabled = True
                btnUserGas10.Text = "Save"
            End If
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas10 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas10 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while updating the text of SelectGas10 control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

End Class
