' Lets the user rename entries in the user gas 5, 6 and 7 selection combos in place, each through
' a button that switches between Edit and Save. An Edit click makes the combo editable, disables
' the button and stores the selected index and key in static locals. Typing into the combo raises
' TextUpdate, which re-enables the button with the Save caption. A Save click rebuilds the combo
' items with the typed name at the stored index and copies that name into the matching preference
' list entry. Save depends on the index and key that the Edit click stored, so the clicks must
' come in that order.
Imports System.Globalization
Imports Common

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.IGasCalculatorView


    ''' <summary>
    ''' When the Edit Button is clicked for User Gas5 make it disable and enable the combo for editing
    '''  if the user has edited and click on save, disables the combo and enables edit button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnUserGas5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGas5.Click

        Dim UserGas5key() As String
        Dim UserGasValue() As String
        Dim Count As Integer
        ' Static, so the index stored by the Edit click is still there at the later Save click. It
        ' is kept per form instance, and it is 0 if Save runs before any Edit click on this form.
        Static editSelectedIndex As Integer
        ' Key of the entry being renamed, and Nothing until the first Edit click. At save time it
        ' is compared with the preference entry's ListValueID.
        Static editSelectedItemKey As String

        Try
            ' The caption and the expected key both pass through the same Translate call, so the
            ' branch is chosen on translated text rather than the raw caption. A caption that
            ' matches neither key makes the click do nothing.
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas5.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then

                ' DropDown style lets the user type into the combo. Typing raises TextUpdate,
                ' which is the only place the button becomes Save.
                CboSelectGasUserGas5.DropDownStyle = ComboBoxStyle.DropDown
                ' The button stays disabled until TextUpdate sees a non-empty name, so Save cannot
                ' be clicked before something is typed.
                btnUserGas5.Enabled = False
                CboSelectGasUserGas5.Focus()

                ' Stores the selection now. The Save branch uses these stored values, not the
                ' selection at save time, to decide which entry gets the typed name.
                editSelectedIndex = Me.userGas5SelectedIndex
                editSelectedItemKey = Me.userGas5SelectedItemKey

            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas5.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then

                ' One slot per item. With no items, ReDim to -1 gives empty arrays and both loops
                ' are skipped.
                ReDim UserGas5key(CboSelectGasUserGas5.Items.Count - 1)
                ReDim UserGasValue(CboSelectGasUserGas5.Items.Count - 1)

                For Count = 0 To CboSelectGasUserGas5.Items.Count - 1
                    ' Items are typed Object, so key() and value() are late-bound calls, and every
                    ' item must expose those members.
                    UserGas5key(Count) = CboSelectGasUserGas5.Items(Count).key()

                    ' Only the stored index takes the combo's typed text. For example, items Air,
                    ' Mix A, Mix B with index 1 and typed text Blend give values Air, Blend, Mix
                    ' B, and the keys stay unchanged.
                    If Count = editSelectedIndex Then
                        UserGasValue(Count) = CboSelectGasUserGas5.Text
                    Else
                        UserGasValue(Count) = CboSelectGasUserGas5.Items(Count).value()
                    End If

                Next Count

                ' Keys and values were copied into the arrays first because the items are cleared
                ' here and then rebuilt from those arrays.
                CboSelectGasUserGas5.Items.Clear()

                For Count = 0 To UserGasValue.Length - 1
                    ' Hands each key/value pair to the SelectUserGas5Combo property, in the same
                    ' index order in which the pairs were read.
                    Me.SelectUserGas5Combo = New System.Collections.Generic.KeyValuePair(Of String, String)(UserGas5key(Count), UserGasValue(Count))
                Next Count

                ' Restores the translated Edit caption, so the next click takes the Edit branch
                ' again.
                btnUserGas5.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas5.Enabled = True

                ' The name is written to the preferences only when the key stored at Edit time
                ' equals the ListValueID at that index; otherwise the preference entry is left
                ' unchanged. ListValue must have an entry at the stored index.
                If editSelectedItemKey = Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.GasType.ListValue(editSelectedIndex).ListValueID Then
                    Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.GasType.ListValue(editSelectedIndex).DisplayName = CboSelectGasUserGas5.Text
                End If

            End If

        Catch excep As Common.GasFlowAnalyzerException
            ' Each catch logs the same message with the local time and the stack trace, then Throw
            ' rethrows the original exception with its stack intact. The three catches differ only
            ' in which exception type they match.
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas5 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas5 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As Exception
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas5 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Enables the save button, if the user entered the name in select gas combo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e">Event argument</param>
    ''' <remarks></remarks>
    Private Sub CboSelectGasUserGas5_TextUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas5.TextUpdate
        Try
            ' The tooltip shows the whole typed name and is refreshed on every keystroke.
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas5, Me.CboSelectGasUserGas5.Text)
            ' MaxLength is set again on every text update from the preference's name-length limit,
            ' which caps further typing.
            CboSelectGasUserGas5.MaxLength = Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas5.GasType.UserGas5NameLength
            '' Enable the save button if the text is entered

            ' The button turns into Save whenever the typed name is not empty, whatever entry is
            ' selected.
            If CboSelectGasUserGas5.Text.Length > 0 Then
                btnUserGas5.Enabled = True
                ' The literal Save is assigned untranslated. The click handler translates the
                ' caption before comparing it with the translated key Save.
                btnUserGas5.Text = "Save"
            End If

        Catch excep As Common.GasFlowAnalyzerException
            ' Same log-and-rethrow pattern as the click handler, with a message naming the text
            ' update.
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas5 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas5 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Exception
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas5 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' When the Edit Button is clicked for User Gas6 make it disable and enable the combo for editing
    '''  if the user has edited and click on save, disables the combo and enables edit button
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnUserGas6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserGas6.Click

        Dim usergas6key() As String
        Dim usergas6value() As String
        Dim Count As Integer
        ' Static like the gas 5 handler's locals, but these are separate variables, so editing gas
        ' 6 leaves the index stored for gas 5 untouched.
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String

        Try
            ' Same translated caption test as the gas 5 handler. The literal Save set by
            ' TextUpdate and the translated Edit set after a save are both compared after
            ' translation.
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas6.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then

                CboSelectGasUserGas6.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas6.Enabled = False
                CboSelectGasUserGas6.Focus()

                ' Stored at Edit time, so changing the selection before Save does not change which
                ' entry is renamed.
                editSelectedIndex = Me.userGas6SelectedIndex
                editSelectedItemKey = Me.userGas6SelectedItemKey


            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas6.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then

                ' Arrays are sized from the current item count; an empty combo gives zero-length
                ' arrays.
                ReDim usergas6key(CboSelectGasUserGas6.Items.Count - 1)
                ReDim usergas6value(CboSelectGasUserGas6.Items.Count - 1)

                For Count = 0 To CboSelectGasUserGas6.Items.Count - 1
                    usergas6key(Count) = CboSelectGasUserGas6.Items(Count).key()

                    ' Only the entry at the stored index takes the typed text, and every other
                    ' entry keeps its existing value.
                    If Count = editSelectedIndex Then
                        usergas6value(Count) = CboSelectGasUserGas6.Text
                    Else
                        usergas6value(Count) = CboSelectGasUserGas6.Items(Count).value()
                    End If

                Next Count

                ' Clearing is safe here because every key and value is already held in the two
                ' arrays.
                CboSelectGasUserGas6.Items.Clear()

                For Count = 0 To usergas6value.Length - 1
                    ' Re-adds the pairs through SelectUserGas6Combo in their original order, so
                    ' each position keeps its key.
                    Me.SelectUserGas6Combo = New System.Collections.Generic.KeyValuePair(Of String, String)(usergas6key(Count), usergas6value(Count))
                Next Count

                btnUserGas6.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas6.Enabled = True

                ' ListValue is indexed with the combo index, so the combo items and the preference
                ' list must be in the same order for the key check to pass and the display name to
                ' be updated.
                If editSelectedItemKey = Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.GasType.ListValue(editSelectedIndex).ListValueID Then
                    Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.GasType.ListValue(editSelectedIndex).DisplayName = CboSelectGasUserGas6.Text
                End If
            End If

        Catch excep As Common.GasFlowAnalyzerException
            ' Logs the failure with the time and stack trace, then rethrows the exception
            ' unchanged to the caller.
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas6 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas6 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As Exception
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas6 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try

    End Sub

    ''' <summary>
    '''  Enables the save button, if the user entered the name in select gas combo
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">Event argument</param>
    ''' <remarks></remarks>
    Private Sub CboSelectGasUserGas6_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas6.TextUpdate

        Try
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas6, Me.CboSelectGasUserGas6.Text)
            ' The limit comes from UserGas6NameLength on the gas 6 preference type.
            CboSelectGasUserGas6.MaxLength = Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas6.GasType.UserGas6NameLength

            ''Enable the save button if the text is entered

            ' The Save caption depends on the typed name being not empty, not on the selected
            ' entry.
            If CboSelectGasUserGas6.Text.Length > 0 Then
                ' Nothing in this handler disables the button again, so it stays enabled even if
                ' the text is later cleared.
                btnUserGas6.Enabled = True
                btnUserGas6.Text = "Save"
            End If

        Catch excep As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas6 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas6 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Exception
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas6 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' When the Edit Button is clicked for User Gas7 make it disable and enable the combo for editing
    '''  if the user has edited and click on save, disables the combo and enables edit button
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnUserGas7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserGas7.Click

        Dim getKey() As String
        Dim value() As String
        Dim Count As Integer
        Static editSelectedIndex As Integer
        Static editSelectedItemKey As String

        Try
            ' Same translated caption test as the gas 5 and gas 6 handlers.
            If commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas7.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then

                Me.CboSelectGasUserGas7.DropDownStyle = ComboBoxStyle.DropDown
                btnUserGas7.Enabled = False
                Me.CboSelectGasUserGas7.Focus()

                'User selected value enabling to edit the custom gas
                editSelectedIndex = Me.userGas7SelectedIndex
                ' Together with the index, this key is what the Save branch checks against the
                ' preference entry's ListValueID.
                editSelectedItemKey = Me.userGas7SelectedItemKey

            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnUserGas7.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then

                ' One key slot and one value slot per current item.
                ReDim getKey(CboSelectGasUserGas7.Items.Count - 1)
                ReDim value(CboSelectGasUserGas7.Items.Count - 1)

                For Count = 0 To Me.CboSelectGasUserGas7.Items.Count - 1
                    ' Keys are copied unchanged; on save only the value at the stored index can
                    ' differ.
                    getKey(Count) = Me.CboSelectGasUserGas7.Items(Count).key()

                    If Count = editSelectedIndex Then
                        value(Count) = Me.CboSelectGasUserGas7.Text
                    Else
                        value(Count) = Me.CboSelectGasUserGas7.Items(Count).value()
                    End If

                Next Count

                ' The items can be cleared because getKey and value now hold the full list.
                Me.CboSelectGasUserGas7.Items.Clear()

                For Count = 0 To value.Length - 1
                    'Adding the customGasValue and their key to the custom gas combo for UserGas7 from the array for the specified indexes
                    Me.SelectUserGas7Combo = New System.Collections.Generic.KeyValuePair(Of String, String)(getKey(Count), value(Count))
                Next Count

                ' Returning to the Edit caption ends the edit cycle for gas 7.
                btnUserGas7.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnUserGas7.Enabled = True

                ' The stored key must still match the ListValueID at the stored index before the
                ' typed name becomes the preference DisplayName.
                If editSelectedItemKey = Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.GasType.ListValue(editSelectedIndex).ListValueID Then
                    Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.GasType.ListValue(editSelectedIndex).DisplayName = CboSelectGasUserGas7.Text
                End If
            End If

        Catch excep As Common.GasFlowAnalyzerException
            ' Logs the failure with the time and stack trace, then rethrows it so the caller still
            ' sees the exception.
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas7 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas7 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As Exception
            LogClass.LogMessages(Me, "Exception while editing/ saving the text in SelectGas7 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Enables the save button, if the user entered the name in select gas combo
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">Event Argument</param>
    ''' <remarks></remarks>
    Private Sub CboSelectGasUserGas7_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectGasUserGas7.TextUpdate

        Try
            ToolTip1.SetToolTip(Me.CboSelectGasUserGas7, Me.CboSelectGasUserGas7.Text)
            ' The limit comes from UserGas7NameLength and is reapplied on every keystroke.
            CboSelectGasUserGas7.MaxLength = Me.gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.CustomGases.UserGas7.GasType.UserGas7NameLength

            ''Enable the save button if the text is entered

            ' The Save caption depends on the typed name being not empty, not on the selected
            ' entry.
            If CboSelectGasUserGas7.Text.Length > 0 Then
                ' The button is enabled only when the text is not empty. Once enabled, nothing in
                ' this handler disables it again.
                btnUserGas7.Enabled = True
                btnUserGas7.Text = "Save"
            End If

        Catch excep As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas7 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas7 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch excep As System.Exception
            LogClass.LogMessages(Me, "Exception while updating the text of SelectGas7 control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & excep.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try

    End Sub

End Class
