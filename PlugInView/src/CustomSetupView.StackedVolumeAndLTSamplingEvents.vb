' Carries user edits from the full-breath parameter grid, the stacked-volume checked list, the
' limits combo box and the leak-test/continuous-flow trend and sampling-period controls into the
' presenter's interface objects, then usually raises SendChangeEvent. Most handlers do nothing
' while the shared initialized flag is True, so values loaded into the controls are not echoed
' back as edits. The two parameter grids save through the presenter when they lose focus.
' Sampling-period edits run in a fixed order: KeyPress filters keys and clears
' SamplingPeriodMessage, TextChanged normalises the text, updates the duration and validates it,
' and LostFocus validates again. Most handlers log the stack trace and rethrow any exception.
Option Explicit On

Imports System.Runtime.InteropServices
Imports PlugInPresenter
Imports AnsurTypeLib
Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomControl, ICustomSetupView, IDialog

    ''' <summary>
    ''' Supplies LanguageSet, used below to produce the translated "None" text that stands in for an
    ''' empty cell value.
    ''' </summary>
    Private commonObject As Common.PlugInConstants

    ''' <summary>
    '''  will show the textbox value in a cell
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub textBox_KeyUp(sender As Object, e As EventArgs)
        ' Has no Handles clause, so it runs only for controls wired to it at runtime. The sender
        ' is late-bound, so any control with Text and Select members works. Each key release
        ' copies the editor text into the current grid cell, so the cell follows the text while
        ' the user types.
        Try
            If Not (sender.Text = "") Then
                ' Only non-empty text goes to AssignSetValue; clearing the box updates just the
                ' cell, shown as the translated "None".
                AssignSetValue(sender.Text)
            End If
            If sender.Text = "" Then
                dgvFBParameterView.CurrentCell.Value = commonObject.LanguageSet.Translate("VTPlus", "20211::None")
            Else
                dgvFBParameterView.CurrentCell.Value = sender.Text
            End If
            ' Moves the caret to the end of the text and selects nothing, so further typing
            ' appends instead of replacing.
            sender.Select(sender.Text.Length, 0)
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Validate the value and check wheather the value is entered in the allowed range
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub textBox_LostFocus(sender As Object, e As EventArgs)
        ' Normalises the editor text once editing ends, then writes the result to the current
        ' cell. Example: "abc" becomes 0, which is numeric, so the cell shows "0.00". Empty text
        ' leaves the cell as "None".
        Try
            If (sender.Text = "") Then
                dgvFBParameterView.CurrentCell.Value = commonObject.LanguageSet.Translate("VTPlus", "20211::None")
            ElseIf (IsNumeric(sender.text.ToString)) Then
                ' Within numeric text containing a '.', a lone "." becomes "0", and text with a
                ' second '.' after the first becomes 0.
                If sender.text.ToString.Contains(".") Then
                    If sender.text.ToString.Length = 1 Then
                        sender.text = "0"
                    ElseIf sender.text.ToString.Substring(sender.text.ToString.IndexOf(".") + 1).Contains(".") Then
                        sender.text = 0
                    End If
                End If
            Else
                ' Non-numeric text is forced to 0 unless it is the translated "None", which stays
                ' as the cell's empty marker and is not reformatted below.
                If Not sender.text.ToString.Equals(commonObject.LanguageSet.Translate("VTPlus", "20211::None")) Then
                    sender.text = 0
                End If
            End If
            If IsNumeric(sender.text.ToString) Then
                ' Writes two decimals and always a digit before the point, so "5" gives "5.00" and
                ' ".5" gives "0.50".
                dgvFBParameterView.CurrentCell.Value = FormatNumber(sender.text.ToString, 2, TriState.True)
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    '''Save the dataset to the engine settings while loosing focus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub dgvFBParameterView_LostFocus(sender As Object, e As EventArgs) Handles dgvFBParameterView.LostFocus
        Try
            ' Saves only when both the presenter and its full-breath interface exist. Otherwise,
            ' leaving the grid changes nothing.
            If Not PresenterObject Is Nothing Then
                If Not PresenterObject.FullBreathInterface Is Nothing Then
                    PresenterObject.SaveFBDataGrid()
                End If

            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Save the dataset to the engine settings while loosing focus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub dgvLTParametergrid_LostFocus(sender As Object, e As EventArgs) Handles dgvLTParametergrid.LostFocus
        Try
            ' Repaints the grid first. The saves then depend on testId, and any other test id only
            ' refreshes.
            dgvLTParametergrid.Refresh()
            ' The same grid serves both tests. testId picks SaveLTDataGrid or SaveCFDataGrid, and
            ' each needs its own interface to be present.
            If testId = Common.PlugInConstants.LeakTestId Then
                If Not PresenterObject Is Nothing Then

                    If Not PresenterObject.LeakTestInterface Is Nothing Then

                        PresenterObject.SaveLTDataGrid()

                    End If
                End If
            ElseIf testId = Common.PlugInConstants.ContinuosFlowTestId Then
                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.ContinuousFlowTestInterface Is Nothing Then
                        PresenterObject.SaveCFDataGrid()

                    End If
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' suppresses the space key so that the list items are not toggled by keyboard
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub chkFBStackedVolumeList_KeyDown(sender As Object, e As KeyEventArgs) Handles chkFBStackedVolumeList.KeyDown
        ' Marking the key handled and suppressing the key press keeps space from toggling an
        ' item's check box. Check changes therefore come only from the mouse.
        If e.KeyValue.Equals(Keys.Space) Then

            e.[Handled] = True
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' makes sure that one item stays checked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub chkFBStackedVolumeList_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles chkFBStackedVolumeList.MouseDoubleClick
        Try
            ' A double-click can uncheck the last checked item. When none remain checked, the
            ' selected item is checked again, so the list keeps at least one checked entry. During
            ' initialisation the list is left alone.
            If Not (initialized) Then
                If chkFBStackedVolumeList.CheckedItems.Count = 0 Then
                    ' SelectedIndex is the item just clicked, so that item is the one re-checked.
                    chkFBStackedVolumeList.SetItemChecked(chkFBStackedVolumeList.SelectedIndex, True)
                End If
            End If
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get the Correct stacked mode
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub chkFBStackedVolumeList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles chkFBStackedVolumeList.SelectedIndexChanged
        Try
            If Not initialized Then
                If chkFBStackedVolumeList.CheckedItems.Count = 0 Then
                    ' Keeps at least one item checked, as the double-click handler does, before
                    ' the selection is read.
                    chkFBStackedVolumeList.SetItemChecked(chkFBStackedVolumeList.SelectedIndex, True)
                End If

                ' Stores the selected item in the shared keyValuePairObject field. Its Key, not
                ' its display text, is the value written to StackVolumeApply.
                keyValuePairObject = chkFBStackedVolumeList.SelectedItem

                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.FullBreathInterface Is Nothing Then
                        ' Written only when a full-breath interface exists. Without one, the
                        ' selection is kept in keyValuePairObject only.
                        PresenterObject.FullBreathInterface.GraphSettings.StackedSetting.StackVolumeApply.Value = keyValuePairObject.Key
                    End If
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try


    End Sub
    ''' <summary>
    ''' Checiking which checkbox is checked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub chkFBStackedVolumeList_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles chkFBStackedVolumeList.ItemCheck
        Try
            ' ItemCheck is raised before the new state is applied, so e.NewValue holds the state
            ' about to be set. Only checks are acted on here. Unchecks pass through, and the
            ' double-click and selection handlers restore a checked item.
            If (e.NewValue = CheckState.Checked And Not initialized) Then
                If Not PresenterObject Is Nothing Then
                    ' Passes the list to the presenter's SingleItemChecked when the presenter
                    ' exists. SendChangeEvent runs even without a presenter.
                    PresenterObject.SingleItemChecked(chkFBStackedVolumeList)
                End If


                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Change the values from the combobox 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub cboFBLimitsApply_SelectedIndexChanged1(sender As Object, e As EventArgs) Handles cboFBLimitsApply.SelectedIndexChanged
        Try
            If Not initialized Then
                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.FullBreathInterface Is Nothing Then
                        ' The selected item is read late-bound through its key member. Its key,
                        ' not its text, is stored in LimitsApply.
                        PresenterObject.FullBreathInterface.ParameterSetting.LimitsApply.Value = cboFBLimitsApply.SelectedItem.key
                    End If
                End If
                ' Signals the change even when no presenter or full-breath interface took the
                ' value.
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This event is used to enable /disable the trend graph in leak test/continuous flow test
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub chkLTTrendGraph_CheckedChanged(sender As Object, e As EventArgs) Handles chkLTTrendGraph.CheckedChanged
        Try
            ' Not gated by initialized, so setting Checked from code also writes the value and
            ' raises SendChangeEvent.
            If Not PresenterObject Is Nothing Then
                ' The leak-test interface takes precedence. The continuous-flow interface is used
                ' only when no leak-test interface exists, and with neither the checkbox state is
                ' not stored.
                If Not PresenterObject.LeakTestInterface Is Nothing Then
                    PresenterObject.LeakTestInterface.GraphSettings.TrendGraphSetting.TrendGraph.Enable = chkLTTrendGraph.Checked
                ElseIf Not PresenterObject.ContinuousFlowTestInterface Is Nothing Then
                    PresenterObject.ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendGraph.Enable = chkLTTrendGraph.Checked
                End If

            End If

            SendChangeEvent()
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This event is used to initiate setting the sampling period in leak test/continuous flowtest
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub rdbLTSamplingPeriod_CheckedChanged(sender As Object, e As EventArgs) Handles rdbLTSamplingPeriod.CheckedChanged
        Try

            If Not PresenterObject Is Nothing Then
                ' CheckedChanged fires on both check and uncheck, so the presenter gets the new
                ' state each time.
                PresenterObject.LoadSamplingPeriod(rdbLTSamplingPeriod.Checked)
            End If
            SendChangeEvent()
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This event is used to allow only numbers to enter in the texbox to set sampling time in leak test/continuous flow test
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub txtLTSamplingMinute_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLTSamplingMinute.KeyPress
        Try


            ' Accepts digit characters and Backspace. Setting Handled drops any other key.
            ' Char.IsNumber also accepts other Unicode numeric characters; TextChanged resets text
            ' that then fails IsNumeric.
            If Char.IsNumber(e.KeyChar) OrElse e.KeyChar = ChrW(Keys.Back) Then
            Else
                e.Handled = True
            End If

            If Not PresenterObject Is Nothing Then
                ' Cleared on every key press, accepted or not, before TextChanged can set it
                ' again.
                PresenterObject.SamplingPeriodMessage = False
            End If



        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This event is used to initiate setting the sampling period validation in leak test/continuous flowtest
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub txtLTSamplingMinute_LostFocus(sender As Object, e As EventArgs) Handles txtLTSamplingMinute.LostFocus
        Try
            If Not PresenterObject Is Nothing Then
                PresenterObject.ValidateSamplingTimer()

            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' This event is used to recalculate time if there is  value change happens in the minutes textbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub txtLTSamplingMinute_TextChanged(sender As Object, e As EventArgs) Handles txtLTSamplingMinute.TextChanged
        Try
            ' Skipped while initialized is True, so loading values into the box does not
            ' recalculate or raise a change.
            If Not initialized Then

                If Not IsNumeric(txtLTSamplingMinute.Text) Then
                    ' Assigning Text here raises TextChanged again inside this call. Example:
                    ' clearing the box gives "", which becomes "0". The nested call runs the whole
                    ' update with "0", then this call carries on and repeats it.
                    txtLTSamplingMinute.Text = 0
                End If
                ' KeyPress blocks the minus sign, but pasted text bypasses KeyPress, so negative
                ' values are reset to 0 here.
                If CDbl(txtLTSamplingMinute.Text) < 0 Then
                    txtLTSamplingMinute.Text = 0
                End If
                If Not PresenterObject Is Nothing Then


                    ' The presenter recalculates the duration from the minutes box before the flag
                    ' below is read. SamplingPeriodMessage then reflects the state after this
                    ' update.
                    PresenterObject.UpdateSamplingDurationMinutes()

                    If PresenterObject.SamplingPeriodUpdating Then
                        PresenterObject.SamplingPeriodMessage = True
                    Else
                        PresenterObject.SamplingPeriodMessage = False
                    End If

                    ' Validates on every text change, not only when focus leaves the box.
                    PresenterObject.ValidateSamplingTimer()
                End If

                ' Raised even when no presenter exists, so the change is still reported.
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This event is used to allow only numbers to enter in the texbox to set sampling time in leak test/continuous flow test
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub txtLTSamplingSeconds_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLTSamplingSeconds.KeyPress
        Try


            ' Same key filter as the minutes box: digits and Backspace pass, and other keys are
            ' dropped.
            If Char.IsNumber(e.KeyChar) OrElse e.KeyChar = ChrW(Keys.Back) Then
            Else
                e.Handled = True
            End If

            If Not PresenterObject Is Nothing Then
                ' Cleared on every key press, accepted or not.
                PresenterObject.SamplingPeriodMessage = False
            End If


        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This event is used to initiate setting the sampling period validation in leak test/continuous flowtest
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub txtLTSamplingSeconds_LostFocus(sender As Object, e As EventArgs) Handles txtLTSamplingSeconds.LostFocus
        Try
            If Not PresenterObject Is Nothing Then
                ' Validates again when focus leaves, after the per-change checks made in
                ' TextChanged.
                PresenterObject.ValidateSamplingTimer()
            End If


        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This event is used to recalculate time if there is  value change happens in the seconds textbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> 
    ''' <remarks></remarks>
    Private Sub txtLTSamplingSeconds_TextChanged(sender As Object, e As EventArgs) Handles txtLTSamplingSeconds.TextChanged
        Try
            ' Mirrors the minutes handler but updates the seconds part of the sampling duration.
            If Not initialized Then

                If Not IsNumeric(txtLTSamplingSeconds.Text) Then
                    ' Empty or non-numeric text becomes "0". This assignment raises TextChanged
                    ' again, so the presenter update runs once inside it and once more here.
                    txtLTSamplingSeconds.Text = 0
                End If

                ' Catches negative values that arrive by paste, since KeyPress does not see pasted
                ' text.
                If CDbl(txtLTSamplingSeconds.Text) < 0 Then
                    txtLTSamplingSeconds.Text = 0
                End If
                If Not PresenterObject Is Nothing Then
                    ' SamplingPeriodUpdating is read only after this update, so the message flag
                    ' follows the presenter's state after the recalculation.
                    PresenterObject.UpdateSamplingDurationSeconds()
                    If PresenterObject.SamplingPeriodUpdating Then
                        PresenterObject.SamplingPeriodMessage = True
                    Else
                        PresenterObject.SamplingPeriodMessage = False
                    End If
                    PresenterObject.ValidateSamplingTimer()
                End If

                ' Reports the edit whether or not a presenter handled it.
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub
End Class
