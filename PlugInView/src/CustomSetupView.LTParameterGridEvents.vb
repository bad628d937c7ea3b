' Handles user input on two parameter grids of the custom setup control and passes the results to
' the presenter. On dgvFBParameterView, the editor of the Settings column accepts only numeric
' text, and the editor of the Unit column writes the chosen position back into the row.
' dgvLTParametergrid serves whichever of LeakTestInterface or ContinuousFlowTestInterface the
' presenter has set. Its path runs this way: DataSourceChanged sets up the columns; CellClick
' opens the unit list and mirrors the Checked box; EditingControlShowing attaches the combo
' handler, which writes the unit into the cell; CellValueChanged then updates hidden unit columns,
' lock state and the compliance unit, and saves. Every handler logs any exception and rethrows it.
Imports Common
Imports PlugInPresenter
Imports System.Runtime.InteropServices

Partial Public Class CustomSetupView
    Inherits UserControl

    'Holds the value true if the control is initialized. Otherwise false.

    'Holds the object reference of CustomSetupPresenter class
    Private customSetupPresenterObject As CustomSetupPresenter

    ''' <summary>
    ''' Runs each time a cell of dgvFBParameterView enters edit mode. Columns are recognised by
    ''' comparing header text with the translated caption, so the header must come from the same
    ''' translation key or no handler is attached. Settings cells get a 10-character text box with
    ''' key filtering, and Unit cells get a combo box whose selection
    ''' FBcombobox_SelectedIndexChanged writes back.
    ''' </summary>
    Private Sub dgvFBParameterView_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvFBParameterView.EditingControlShowing
        Try
            If PresenterObject IsNot Nothing Then
                If dgvFBParameterView.CurrentCell.OwningColumn.HeaderText = PresenterObject.Translate("20605::Settings") Then
                    Dim tb As TextBox = TryCast(e.Control, TextBox)
                    tb.MaxLength = 10
                    ' The grid reuses its editing control from one edit to the next, so each
                    ' handler is removed before it is added. Without the removal, every new edit
                    ' would add another copy and each key press would be handled several times.
                    RemoveHandler tb.KeyPress, AddressOf textBox_KeyPress
                    RemoveHandler tb.LostFocus, AddressOf textBox_LostFocus
                    RemoveHandler tb.KeyUp, AddressOf textBox_KeyUp
                    AddHandler tb.KeyPress, AddressOf textBox_KeyPress
                    AddHandler tb.LostFocus, AddressOf textBox_LostFocus
                    AddHandler tb.KeyUp, AddressOf textBox_KeyUp
                End If
                If dgvFBParameterView.CurrentCell.OwningColumn.HeaderText = PresenterObject.Translate("20920 :: Unit") Then
                    Dim cb As ComboBox = TryCast(e.Control, ComboBox)
                    ' The same remove-then-add pattern keeps a single selection handler on the
                    ' reused combo box.
                    RemoveHandler cb.SelectedIndexChanged, AddressOf FBcombobox_SelectedIndexChanged
                    AddHandler cb.SelectedIndexChanged, AddressOf FBcombobox_SelectedIndexChanged

                End If
            End If

        Catch ex As GasFlowAnalyzerException
            ' Each handler logs the stack trace as an error and rethrows with a bare Throw, which
            ' keeps the original stack. The three Catch clauses act alike and differ only in the
            ' exception type they match first.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the combo box selection into the current row's Unit cell as a zero-based position, so
    ''' picking the third entry stores 2. A cell that already holds 100 keeps 100, whatever is
    ''' chosen. The sender is read late-bound, so at run time it must expose SelectedIndex.
    ''' </summary>
    Private Sub FBcombobox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

        Try
            If dgvFBParameterView.CurrentRow.Cells("Unit").Value = 100 Then
                dgvFBParameterView.CurrentRow.Cells("Unit").Value = 100
            Else
                dgvFBParameterView.CurrentRow.Cells("Unit").Value = sender.selectedindex
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Turns a single click into the right action for two columns: it opens the unit drop-down on
    ''' an editable, included row, and it copies the Checked value into the model.
    ''' </summary>
    Private Sub dgvLTParametergrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLTParametergrid.CellClick
        Try
            ' RowIndex is -1 for a click on the column header, which has no data row to act on.
            If e.RowIndex = -1 Then
                Return
            End If

            If e.ColumnIndex = dgvLTParametergrid.Columns("Unit").Index Then

                ' Check whether the unit cell is editable
                If Not dgvLTParametergrid.Columns("Unit").ReadOnly Then

                    ' Check whether the row is selected
                    If CBool(dgvLTParametergrid.CurrentRow.Cells("Checked").Value) Then

                        Dim col As DataGridViewColumn = dgvLTParametergrid.Columns(e.ColumnIndex)
                        If TypeOf col Is DataGridViewComboBoxColumn Then

                            ' Making the clicked cell current before calling BeginEdit matters,
                            ' because BeginEdit always works on CurrentCell. Passing True selects
                            ' the cell's content. Only rows whose Checked box is set, in a
                            ' writable Unit column, reach this point.
                            Dim cell As DataGridViewComboBoxCell = CType(dgvLTParametergrid.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewComboBoxCell)

                            dgvLTParametergrid.CurrentCell = cell
                            dgvLTParametergrid.BeginEdit(True)
                            dgvLTParametergrid.Refresh()
                            ' Expanding the list automatically for Unit column
                            Dim comboBox As DataGridViewComboBoxEditingControl = CType(dgvLTParametergrid.EditingControl, DataGridViewComboBoxEditingControl)
                            ' EditingControl exists only once BeginEdit has succeeded. Dropping
                            ' the list here lets one click open the unit choices.
                            If comboBox IsNot Nothing Then
                                comboBox.DroppedDown = True
                            End If


                        End If
                    End If
                End If
            End If

            ' Copies the Checked value of the clicked row to the parameter at the same index, so
            ' grid rows and the parameter list must stay in the same order and count. The leak
            ' test list is used when that interface exists, and the continuous flow list only
            ' otherwise.
            If e.ColumnIndex = dgvLTParametergrid.Columns("Checked").Index Then
                If PresenterObject IsNot Nothing Then
                    ' Checks whether the Leak Test interface is initialised
                    If PresenterObject.LeakTestInterface IsNot Nothing Then
                        PresenterObject.LeakTestInterface.ParameterSetting.ParameterList.ParameterDetails(e.RowIndex).Checked = _
                            CType(dgvLTParametergrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, Boolean)
                        ' If the leak test interface is not initialised
                    Else
                        If PresenterObject.ContinuousFlowTestInterface IsNot Nothing Then
                            PresenterObject.ContinuousFlowTestInterface.ParameterSetting.ParameterList(e.RowIndex).Checked = _
                                CType(dgvLTParametergrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, Boolean)
                        End If
                    End If
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles the CellContentClick event of the dgvLTParametergrid control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="DataGridViewCellEventArgs"/> instance containing the event data.</param>
    Private Sub dgvLTParametergrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLTParametergrid.CellContentClick
        Try
            ' Keeps at least one row included. Ticks are counted from EditedFormattedValue, which
            ' already holds the toggled state before it is committed to Value. Example: with three
            ' rows and only row 2 ticked, unticking row 2 gives a count of 0, so the message is
            ' shown and row 2 is set back to True in both the grid and the model.
            If Not PresenterObject.LeakTestInterface Is Nothing Then
                If e.RowIndex <> -1 Then
                    If e.ColumnIndex = dgvLTParametergrid.Columns("Checked").Index Then
                        If PresenterObject IsNot Nothing Then
                            Dim iCount As Integer = 0
                            For iPointer As Integer = 0 To dgvLTParametergrid.RowCount - 1
                                If dgvLTParametergrid.Rows(iPointer).Cells("Checked").EditedFormattedValue = True Then
                                    iCount += 1
                                End If
                            Next
                            If iCount <= 0 Then
                                MsgBox(PresenterObject.Translate("20593::At least one parameter should be selected."), MsgBoxStyle.Information, PresenterObject.Translate("20000::VT Gas Flow Analyzer"))
                                ' CurrentCell is taken to be the clicked checkbox cell. The forced
                                ' True goes to both the grid and the model so that they agree.
                                dgvLTParametergrid.CurrentCell.Value = True
                                PresenterObject.LeakTestInterface.ParameterSetting.ParameterList.ParameterDetails(e.RowIndex).Checked = True
                            Else
                                ' Otherwise the pending toggle is written to the cell's Value at
                                ' once and copied to the matching parameter, without waiting for
                                ' the grid to end the edit.
                                dgvLTParametergrid.CurrentCell.Value = dgvLTParametergrid.CurrentCell.EditedFormattedValue
                                PresenterObject.LeakTestInterface.ParameterSetting.ParameterList.ParameterDetails(e.RowIndex).Checked = CBool(dgvLTParametergrid.CurrentCell.EditedFormattedValue)
                            End If
                        End If
                    End If
                End If
            ElseIf Not PresenterObject.ContinuousFlowTestInterface Is Nothing Then
                ' This branch keeps the same at-least-one rule for continuous flow, but reaches
                ' the parameter through the list's Item indexer instead of ParameterDetails.
                If e.RowIndex <> -1 Then
                    If e.ColumnIndex = dgvLTParametergrid.Columns("Checked").Index Then
                        If PresenterObject IsNot Nothing Then
                            Dim iCount As Integer = 0
                            For iPointer As Integer = 0 To dgvLTParametergrid.RowCount - 1
                                If dgvLTParametergrid.Rows(iPointer).Cells("Checked").EditedFormattedValue = True Then
                                    iCount += 1
                                End If
                            Next
                            If iCount <= 0 Then
                                MsgBox(PresenterObject.Translate("20593::At least one parameter should be selected."), MsgBoxStyle.Information, PresenterObject.Translate("20000::VT Gas Flow Analyzer"))
                                dgvLTParametergrid.CurrentCell.Value = True
                                PresenterObject.ContinuousFlowTestInterface.ParameterSetting.ParameterList.Item(e.RowIndex).Checked = True
                            Else
                                dgvLTParametergrid.CurrentCell.Value = dgvLTParametergrid.CurrentCell.EditedFormattedValue
                                PresenterObject.ContinuousFlowTestInterface.ParameterSetting.ParameterList.Item(e.RowIndex).Checked = CBool(dgvLTParametergrid.CurrentCell.EditedFormattedValue)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Keeps derived state in step after any change in a data row. A Unit change copies the stored
    ''' value to the hidden UnitSelectedID column and the displayed text to UnitSelected, so both
    ''' the key and the caption are saved. The row's Unit cell is then locked when Checked is false
    ''' and unlocked when it is true. The leak test and continuous flow branches differ only in
    ''' which Save method they call.
    ''' </summary>
    Private Sub dgvLTParametergrid_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLTParametergrid.CellValueChanged
        Try
            If Not PresenterObject.LeakTestInterface Is Nothing Then
                If e.RowIndex <> -1 Then
                    If Not dgvLTParametergrid.Columns("Unit") Is Nothing Then
                        If e.ColumnIndex = dgvLTParametergrid.Columns("Unit").Index Then
                            If Not dgvLTParametergrid.Columns("Unit").ReadOnly Then
                                dgvLTParametergrid.Rows(e.RowIndex).Cells("UnitSelectedID").Value = dgvLTParametergrid.Rows(e.RowIndex).Cells("Unit").Value
                                dgvLTParametergrid.Rows(e.RowIndex).Cells("UnitSelected").Value = dgvLTParametergrid.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue
                            End If
                        End If
                    End If
                    If Not dgvLTParametergrid.Rows(e.RowIndex).Cells("Checked").Value Then
                        dgvLTParametergrid.Rows(e.RowIndex).Cells("Unit").ReadOnly = True
                    Else
                        dgvLTParametergrid.Rows(e.RowIndex).Cells("Unit").ReadOnly = False
                    End If

                    ' CInt("1") - 1 is 0, so only the first row sets the compliance unit, and only
                    ' while that row is included. Its displayed unit text, not its stored value,
                    ' is passed on.
                    If e.RowIndex = CInt("1") - 1 Then
                        If CBool(dgvLTParametergrid.Rows(e.RowIndex).Cells("Checked").Value) Then
                            PresenterObject.SetComplianceUnit(CStr(dgvLTParametergrid.Rows(e.RowIndex).Cells("Unit").FormattedValue))
                        End If
                    End If

                    ' SendChangeEvent runs on every change. The grid is saved only once a
                    ' DataSource is bound, and Change is raised to listeners only while
                    ' initialized is False.
                    SendChangeEvent()

                    If dgvLTParametergrid.DataSource IsNot Nothing Then
                        PresenterObject.SaveLTDataGrid()
                    End If

                    If Not initialized Then
                        RaiseEvent Change(sender, e)
                    End If
                End If
            ElseIf Not PresenterObject.ContinuousFlowTestInterface Is Nothing Then
                If e.RowIndex <> -1 Then
                    If Not dgvLTParametergrid.Columns("Unit") Is Nothing Then
                        If e.ColumnIndex = dgvLTParametergrid.Columns("Unit").Index Then
                            If Not dgvLTParametergrid.Columns("Unit").ReadOnly Then
                                dgvLTParametergrid.Rows(e.RowIndex).Cells("UnitSelectedID").Value = dgvLTParametergrid.Rows(e.RowIndex).Cells("Unit").Value
                                dgvLTParametergrid.Rows(e.RowIndex).Cells("UnitSelected").Value = dgvLTParametergrid.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue
                            End If
                        End If
                    End If
                    If Not dgvLTParametergrid.Rows(e.RowIndex).Cells("Checked").Value Then
                        dgvLTParametergrid.Rows(e.RowIndex).Cells("Unit").ReadOnly = True
                    Else
                        dgvLTParametergrid.Rows(e.RowIndex).Cells("Unit").ReadOnly = False
                    End If

                    ' Applies the same first-row compliance rule as the leak test branch.
                    If e.RowIndex = CInt("1") - 1 Then
                        If CBool(dgvLTParametergrid.Rows(e.RowIndex).Cells("Checked").Value) Then
                            PresenterObject.SetComplianceUnit(CStr(dgvLTParametergrid.Rows(e.RowIndex).Cells("Unit").FormattedValue))
                        End If
                    End If

                    SendChangeEvent()

                    If dgvLTParametergrid.DataSource IsNot Nothing Then
                        ' Continuous flow rows are saved through SaveCFDataGrid instead of
                        ' SaveLTDataGrid.
                        PresenterObject.SaveCFDataGrid()
                    End If

                    If Not initialized Then
                        RaiseEvent Change(sender, e)
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub dgvLTParametergrid_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvLTParametergrid.ColumnAdded
    End Sub

    ''' <summary>
    ''' Reapplies the column layout whenever the grid is bound to a new source. Each named column
    ''' must exist in that source: for a missing name, Columns returns Nothing, so the following
    ''' property access throws, and the exception is logged and rethrown.
    ''' </summary>
    Private Sub dgvLTParametergrid_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvLTParametergrid.DataSourceChanged
        Try
            dgvLTParametergrid.Columns("ParamID").Visible = False
            dgvLTParametergrid.Columns("MapParamID").Visible = False
            dgvLTParametergrid.Columns("KeyName").Visible = False
            dgvLTParametergrid.Columns("UnitID").Visible = False
            ' UnitSelected and UnitSelectedID stay hidden, but CellValueChanged still writes them
            ' and they remain part of the bound data.
            dgvLTParametergrid.Columns("UnitSelected").Visible = False
            dgvLTParametergrid.Columns("UnitSelectedID").Visible = False
            dgvLTParametergrid.Columns("DisplayName").ReadOnly = True
            dgvLTParametergrid.Columns("Settings").ReadOnly = True
            dgvLTParametergrid.Columns("Checked").ReadOnly = False
            If PresenterObject IsNot Nothing Then
                ' The caption of the first column depends on the active test. Here the continuous
                ' flow interface is checked first, while the click and value handlers prefer leak
                ' test. The interface check reads customSetupPresenterObject, while the captions
                ' come from PresenterObject.
                If customSetupPresenterObject.ContinuousFlowTestInterface IsNot Nothing Then
                    dgvLTParametergrid.Columns("DisplayName").HeaderText = PresenterObject.Translate("20912::WaveForm")
                ElseIf customSetupPresenterObject.LeakTestInterface IsNot Nothing Then
                    dgvLTParametergrid.Columns("DisplayName").HeaderText = PresenterObject.Translate("20604::Parameter")
                End If

                dgvLTParametergrid.Columns("Settings").HeaderText = PresenterObject.Translate("20605::Settings")
                dgvLTParametergrid.Columns("Checked").HeaderText = PresenterObject.Translate("20603::Included")
            End If


        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Attaches combobox_SelectedIndexChanged to the Unit editing combo, once per combo through
    ''' remove-then-add. RefreshEdit then reloads the editing control from the cell's current value,
    ''' so the combo shows the stored unit.
    ''' </summary>
    Private Sub dgvLTParametergrid_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvLTParametergrid.EditingControlShowing

        Try
            If PresenterObject IsNot Nothing Then
                If dgvLTParametergrid.CurrentCell.OwningColumn.HeaderText = PresenterObject.Translate("20920 :: Unit") Then
                    Dim cb As ComboBox = TryCast(e.Control, ComboBox)
                    RemoveHandler cb.SelectedIndexChanged, AddressOf combobox_SelectedIndexChanged
                    AddHandler cb.SelectedIndexChanged, AddressOf combobox_SelectedIndexChanged
                    dgvLTParametergrid.RefreshEdit()
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles a unit selection in the LT grid. With no continuous flow interface, the grid is in
    ''' leak test mode: the first row stores the chosen position, copies the item's Key into the
    ''' second row and sends the item's value as the compliance unit. Other rows store the position
    ''' unless the cell already holds 100. The sender is late-bound, so the combo items must expose
    ''' Key and value members.
    ''' </summary>
    Private Sub combobox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If customSetupPresenterObject.ContinuousFlowTestInterface Is Nothing Then
                If dgvLTParametergrid.CurrentCell.RowIndex = CInt("1") - 1 Then
                    ' A unit chosen in the first row is copied into the second row too, so
                    ' Rows(1) must exist whenever the first row's unit changes. The second row
                    ' is not being edited: it takes the chosen item's key, not its position.
                    dgvLTParametergrid.Rows(CInt("1")).Cells("Unit").Value = sender.SelectedItem.Key
                    ' Example: picking the third unit in row 0 stores 2 here, while row 1 receives
                    ' that item's Key from the line above.
                    dgvLTParametergrid.CurrentCell.Value = sender.selectedindex
                    If PresenterObject IsNot Nothing Then
                        PresenterObject.SetComplianceUnit(CStr(sender.SelectedItem.value))
                    End If
                ElseIf dgvLTParametergrid.CurrentCell.RowIndex > 0 Then
                    If dgvLTParametergrid.CurrentRow.Cells("Unit").Value = 100 Then
                        dgvLTParametergrid.CurrentRow.Cells("Unit").Value = 100
                    Else
                        dgvLTParametergrid.CurrentRow.Cells("Unit").Value = sender.selectedindex
                    End If
                End If
            Else
                ' In continuous flow mode the position is stored only when no leak test interface
                ' is also set. If both interfaces exist, nothing is written.
                If customSetupPresenterObject.LeakTestInterface Is Nothing Then
                    If dgvLTParametergrid.CurrentRow.Cells("Unit").Value = 100 Then
                        dgvLTParametergrid.CurrentRow.Cells("Unit").Value = 100
                    Else
                        dgvLTParametergrid.CurrentRow.Cells("Unit").Value = sender.selectedindex
                    End If
                End If
            End If


        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Filters keys typed into a Settings cell. Digits, Backspace and the decimal point pass
    ''' through; any other key is dropped by setting Handled. Example: '7' and '.' reach the text
    ''' box, while 'a' and '-' do not. Char.IsNumber also accepts other Unicode number characters.
    ''' The text length is capped by the MaxLength of 10 set when the editor appears.
    ''' </summary>
    Private Sub textBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try

            ' For '.', this test is false because of its final And, so control falls to the
            ' ElseIf, which leaves the key unhandled.
            If Not (Char.IsNumber(e.KeyChar) OrElse e.KeyChar = ControlChars.Back) And e.KeyChar <> "." Then
                e.Handled = True
            ElseIf e.KeyChar = "." Then
                e.Handled = False
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

End Class
