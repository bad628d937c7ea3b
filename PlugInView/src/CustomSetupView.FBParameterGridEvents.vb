' Handles the WinForms events of the full-breath setup controls: the auto-advance checkbox, the
' flow-port checklist, the predefined-settings and parameter-view combos, and two grids,
' dgvFBParameterView and dgvFBStandardParameters. Each handler pushes the user's edit into
' PresenterObject or the model it exposes, then usually calls SendChangeEvent so listeners learn
' the setup changed. The shared flags initialized and loadingFromFile stop this forwarding while
' controls are filled in code. dataFBgridLoaded holds back the parameter-view combo until the
' grid's DataSourceChanged has set up its columns. Every handler logs any exception with its stack
' trace through LogError and rethrows it.
Imports System.Runtime.InteropServices
Imports AnsurTypeLib
Imports Common
Imports PlugInPresenter
Imports DeviceAccess

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomSetupView
    Implements ICustomControl
    Implements IDialog

#Region "Fields"

    ''' <summary>
    ''' False until dgvFBParameterView_DataSourceChanged finishes setting up the columns. Until then
    ''' cboFBParameterView ignores selections, so MapGridParameters is not called for a grid without
    ''' its columns. Only this file sets it to True here, and nothing here sets it back to False.
    ''' </summary>
    Private dataFBgridLoaded As Boolean

#End Region


#Region "Events"

#End Region

#Region "IFullBreathSetting"

    ''' <summary>
    ''' Copies the checkbox state into the TestGuideSetting of the first test interface that is not
    ''' Nothing, checked in the order full breath, leak test, continuous flow. Only that one
    ''' interface gets the value. While initialized is True the whole handler does nothing.
    ''' </summary>
    Private Sub chkAutoAdvance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoAdvance.CheckedChanged
        Try
            If Not initialized Then
                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.FullBreathInterface Is Nothing Then
                        PresenterObject.FullBreathInterface.TestGuideSetting.AutoAdvaneButton.Checked = chkAutoAdvance.Checked
                    ElseIf Not PresenterObject.LeakTestInterface Is Nothing Then
                        PresenterObject.LeakTestInterface.TestGuideSetting.AutoAdvaneButton.Checked = chkAutoAdvance.Checked
                    ElseIf Not PresenterObject.ContinuousFlowTestInterface Is Nothing Then
                        PresenterObject.ContinuousFlowTestInterface.TestGuideSetting.AutoAdvaneButton.Checked = chkAutoAdvance.Checked
                    End If
                End If
                ' Runs even when PresenterObject is Nothing or no test interface exists, so
                ' listeners are told of the change even if no model was updated.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            ' The three catch blocks log the same way and rethrow with a bare Throw, which keeps
            ' the original exception and stack trace for the caller. The split by type only sets
            ' which block matches first.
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


#End Region


#Region "Standard Parameter View 2.0"


    ''' <summary>
    ''' ItemCheck is raised before the item's state changes, so e.NewValue is the only way to see
    ''' the new state here. Only a change to Checked is acted on; unchecking an item is ignored.
    ''' </summary>
    Private Sub chkFBListBoxFlowPort_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkFBListBoxFlowPort.ItemCheck
        Try
            If e.NewValue = CheckState.Checked And Not initialized Then
                If Not PresenterObject Is Nothing Then
                    ' Passes the whole checklist rather than the index, so the presenter reads the
                    ' list state itself.
                    PresenterObject.SingleItemChecked(chkFBListBoxFlowPort)
                End If
                SendChangeEvent()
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
    ''' Skipped while initializing or loading a file, so only user selections apply a predefined
    ''' setting.
    ''' </summary>
    Private Sub cboFBPredefiendSettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFBPredefiendSettings.SelectedIndexChanged
        Try
            If Not initialized Then
                If Not loadingFromFile Then

                    If Not PresenterObject Is Nothing Then
                        ' The order matters: the parameter view is mapped first, then
                        ' PredefinedChanged is raised, then defaults are loaded for the same
                        ' KeyValuePair(Of Integer, String). The combo must therefore be filled
                        ' with pairs of that type, or the CType throws and the error is logged and
                        ' rethrown.
                        PresenterObject.MapParameterView(CType(cboFBPredefiendSettings.SelectedItem, KeyValuePair(Of Integer, String)))
                        PresenterObject.PredefinedChanged = True
                        PresenterObject.LoadDefaultControlSetting(CType(cboFBPredefiendSettings.SelectedItem, KeyValuePair(Of Integer, String)))
                    End If
                    SendChangeEvent()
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

    Private Sub cboFBParameterView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFBParameterView.SelectedIndexChanged
        Try
            ' Needs all three conditions: not initializing, the grid columns already set up
            ' (dataFBgridLoaded), and not loading from a file.
            If Not initialized And dataFBgridLoaded Then
                If Not loadingFromFile Then

                    If Not PresenterObject Is Nothing Then
                        PresenterObject.MapGridParameters(CType(cboFBParameterView.SelectedItem, KeyValuePair(Of Integer, String)))
                    End If
                    SendChangeEvent()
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
    ''' Clicks on the header row (RowIndex -1) are ignored. The Unit column is opened with a single
    ''' click, but only when the current row's Checked cell is true. A click on the Checked column
    ''' copies that cell's Value into the model.
    ''' </summary>
    Private Sub dgvFBParameterView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFBParameterView.CellClick
        Try
            If Not PresenterObject.FullBreathInterface Is Nothing Then
                If e.RowIndex <> -1 Then
                    If e.ColumnIndex = dgvFBParameterView.Columns("Unit").Index Then
                        If Not dgvFBParameterView.Columns("Unit").ReadOnly Then
                            'attach a handle so when the users only clicks once in the cell, the dropdown starts showing, otherwise needs to click the cell content.
                            If CBool(dgvFBParameterView.CurrentRow.Cells("Checked").Value) Then
                                ' The type check guards the cast on the next line, so a Unit
                                ' column of another column type is skipped.
                                If TypeOf dgvFBParameterView.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then
                                    Dim cell As DataGridViewComboBoxCell = CType(dgvFBParameterView.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewComboBoxCell)
                                    dgvFBParameterView.CurrentCell = cell
                                    ' BeginEdit must come first, because EditingControl exists
                                    ' only while a cell is in edit mode. Without it the cast below
                                    ' would get no control to drop down.
                                    dgvFBParameterView.BeginEdit(True)
                                    Dim cb As DataGridViewComboBoxEditingControl = CType(dgvFBParameterView.EditingControl, DataGridViewComboBoxEditingControl)
                                    cb.DroppedDown = True
                                End If
                            End If
                        End If
                    End If

                    ' Uses e.RowIndex as an index into ParameterList, so grid rows must stay in
                    ' the same order as the list items.
                    If e.ColumnIndex = dgvFBParameterView.Columns("Checked").Index Then
                        If Not PresenterObject Is Nothing Then
                            'set a single value.
                            PresenterObject.FullBreathInterface.ParameterSetting.ParameterList.Item(e.RowIndex).Checked = CBool(dgvFBParameterView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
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
    ''' A checkbox click has not yet committed its new state to Value, so the count reads
    ''' EditedFormattedValue for every row. For example, with three rows of which two are ticked,
    ''' unticking one leaves a count of 1 and is accepted. Unticking the only remaining one gives 0,
    ''' and the cell and model are forced back to True.
    ''' </summary>
    Private Sub dgvFBParameterView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFBParameterView.CellContentClick
        Try
            If Not PresenterObject.FullBreathInterface Is Nothing Then
                If e.RowIndex <> -1 Then
                    If e.ColumnIndex = dgvFBParameterView.Columns("Checked").Index Then

                        If Not PresenterObject Is Nothing Then
                            '797: If we click on the last selected value in settings - don't allow to uncheck parameter because it will be unpredictable behavior
                            Dim selectedCount As Integer = 0
                            For i As Integer = 0 To dgvFBParameterView.RowCount - 1
                                If dgvFBParameterView.Rows(i).Cells("Checked").EditedFormattedValue = True Then
                                    selectedCount += 1
                                End If
                            Next
                            If selectedCount <= 0 Then
                                MsgBox(PresenterObject.Translate("20593::At least one parameter should be selected."), MsgBoxStyle.Information, PresenterObject.Translate("20000::VT Gas Flow Analyzer"))
                                ' Both the cell and the model item are set back to True, so the
                                ' grid and ParameterList stay in step after the refused uncheck.
                                dgvFBParameterView.CurrentCell.Value = True 'revert the current value so the user cannot uncheck anything
                                PresenterObject.FullBreathInterface.ParameterSetting.ParameterList.Item(e.RowIndex).Checked = True 'also revert the model.
                            Else
                                ' Writing EditedFormattedValue into Value commits the click at
                                ' once instead of waiting for the cell to lose focus. The grid
                                ' reports this through CellValueChanged.
                                dgvFBParameterView.CurrentCell.Value = dgvFBParameterView.CurrentCell.EditedFormattedValue
                                PresenterObject.FullBreathInterface.ParameterSetting.ParameterList.Item(e.RowIndex).Checked = CBool(dgvFBParameterView.CurrentCell.EditedFormattedValue)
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
    ''' A Checked change is passed to EnableFBDataGrid with its row, column and new state. A Unit
    ''' change copies the chosen value into UnitSelectedID and the shown text into UnitSelected.
    ''' After either change the handler calls SendChangeEvent, saves the grid when it is bound, and
    ''' raises Change when not initializing.
    ''' </summary>
    Private Sub dgvFBParameterView_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFBParameterView.CellValueChanged
        Try
            If Not PresenterObject.FullBreathInterface Is Nothing Then
                If e.RowIndex <> -1 Then
                    If e.ColumnIndex = dgvFBParameterView.Columns("Checked").Index Then
                        If Not PresenterObject Is Nothing Then
                            PresenterObject.EnableFBDataGrid(e.RowIndex, e.ColumnIndex, CBool(dgvFBParameterView.Rows(e.RowIndex).Cells("Checked").Value))
                        End If
                    End If

                    ' Columns by name gives Nothing when the bound source has no Unit column, so
                    ' the unit copy is skipped for such grids.
                    If Not dgvFBParameterView.Columns("Unit") Is Nothing Then
                        If e.ColumnIndex = dgvFBParameterView.Columns("Unit").Index Then
                            If Not dgvFBParameterView.Columns("Unit").ReadOnly Then
                                ' UnitSelectedID gets the combo's underlying value and
                                ' UnitSelected gets its display text (FormattedValue). Both hidden
                                ' columns then describe the same choice.
                                dgvFBParameterView.Rows(e.RowIndex).Cells("UnitSelectedID").Value = dgvFBParameterView.Rows(e.RowIndex).Cells("Unit").Value
                                dgvFBParameterView.Rows(e.RowIndex).Cells("UnitSelected").Value = dgvFBParameterView.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue
                            End If
                        End If
                    End If

                    ' Runs regardless of initialized, unlike the Change event raised below.
                    SendChangeEvent()


                    If Not PresenterObject Is Nothing Then
                        If Not dgvFBParameterView.DataSource Is Nothing Then
                            ' Called only when a DataSource is bound, so a grid that has not been
                            ' loaded yet is not saved.
                            PresenterObject.SaveFBDataGrid()
                        End If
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

    ''' <summary>
    ''' For the Settings column, a value the grid cannot handle is replaced by 0 and the failed
    ''' operation is cancelled, so editing can go on. Errors in other columns get no action here.
    ''' </summary>
    Private Sub dgvFBParameterView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvFBParameterView.DataError
        Try
            If e.RowIndex <> -1 Then
                If e.ColumnIndex = dgvFBParameterView.Columns("Settings").Index Then
                    dgvFBParameterView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
                    e.Cancel = True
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
    ''' Hides the bookkeeping columns, makes DisplayName read-only, translates the headers and sizes
    ''' the columns. Each named column must exist in the bound source; if one is missing, the
    ''' property access fails and the exception is logged and rethrown.
    ''' </summary>
    Private Sub dgvFBParameterView_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFBParameterView.DataSourceChanged
        Try
            'Remove from view
            dgvFBParameterView.Columns("ParamID").Visible = False
            dgvFBParameterView.Columns("MapParamID").Visible = False
            dgvFBParameterView.Columns("KeyName").Visible = False
            dgvFBParameterView.Columns("UnitID").Visible = False
            dgvFBParameterView.Columns("UnitSelected").Visible = False
            dgvFBParameterView.Columns("UnitSelectedID").Visible = False
            dgvFBParameterView.Columns("ByteValue").Visible = False
            dgvFBParameterView.Columns("ModifedSettings").Visible = False
            dgvFBParameterView.Columns("DisplayName").ReadOnly = True


            If Not PresenterObject Is Nothing Then
                dgvFBParameterView.Columns("DisplayName").HeaderText = PresenterObject.Translate("20604::Parameter")
                dgvFBParameterView.Columns("Checked").HeaderText = PresenterObject.Translate("20603::Included")
                dgvFBParameterView.Columns("Settings").HeaderText = PresenterObject.Translate("20605::Settings")
            End If

            dgvFBParameterView.Columns("Checked").Width = 60
            dgvFBParameterView.Columns("Settings").Width = 60
            ' Widened relative to its current width, so DisplayName gains the 60 pixels the other
            ' two columns were narrowed to.
            dgvFBParameterView.Columns("DisplayName").Width = dgvFBParameterView.Columns("DisplayName").Width + 60


            ' Set last, so dataFBgridLoaded becomes True only when all column setup above has
            ' succeeded.
            dataFBgridLoaded = True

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
    ''' Gives the same one-click dropdown for the standard grid's Unit column. Unlike the parameter
    ''' grid, it has no Checked condition and no FullBreathInterface check.
    ''' </summary>
    Private Sub dgvFBStandardParameters_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFBStandardParameters.CellClick
        Try
            If e.RowIndex <> -1 Then
                If e.ColumnIndex = dgvFBStandardParameters.Columns("Unit").Index Then
                    If Not dgvFBStandardParameters.Columns("Unit").ReadOnly Then
                        If TypeOf dgvFBStandardParameters.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then
                            Dim cell As DataGridViewComboBoxCell = CType(dgvFBStandardParameters.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewComboBoxCell)
                            dgvFBStandardParameters.CurrentCell = cell
                            dgvFBStandardParameters.BeginEdit(True)
                            Dim cb As DataGridViewComboBoxEditingControl = CType(dgvFBStandardParameters.EditingControl, DataGridViewComboBoxEditingControl)
                            cb.DroppedDown = True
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
    ''' A Unit change is handled in two steps. The first block stores the raw value as a string and
    ''' calls ReselectUnits. The second block stores the value in UnitSelectedID and replaces
    ''' UnitSelected with the display text. ReselectUnits therefore runs while UnitSelected still
    ''' holds the raw value as a string.
    ''' </summary>
    Private Sub dgvFBStandardParameters_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFBStandardParameters.CellValueChanged
        Try
            If e.RowIndex <> -1 Then

                If e.ColumnIndex = dgvFBStandardParameters.Columns("Unit").Index Then
                    If Not dgvFBStandardParameters.Columns("Unit").ReadOnly Then
                        ' Mono's grid pushes a value into its bound String property unconverted.
                        dgvFBStandardParameters.Rows(e.RowIndex).Cells("UnitSelected").Value = CStr(dgvFBStandardParameters.Rows(e.RowIndex).Cells("Unit").Value)

                        If Not PresenterObject Is Nothing Then
                            If Not initialized And Not loadingFromFile Then
                                ' Receives both grids. It is skipped while initializing or loading
                                ' a file, so only user edits trigger it.
                                PresenterObject.ReselectUnits(dgvFBStandardParameters, dgvFBParameterView)
                            End If

                        End If
                    End If
                End If

                If e.ColumnIndex = dgvFBStandardParameters.Columns("Unit").Index Then
                    If Not dgvFBStandardParameters.Columns("Unit").ReadOnly Then
                        dgvFBStandardParameters.Rows(e.RowIndex).Cells("UnitSelectedID").Value = dgvFBStandardParameters.Rows(e.RowIndex).Cells("Unit").Value
                        dgvFBStandardParameters.Rows(e.RowIndex).Cells("UnitSelected").Value = dgvFBStandardParameters.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue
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
    ''' Hides fewer columns than the parameter grid, with no MapParamID, ByteValue or
    ''' ModifedSettings. It titles DisplayName with the translated "Waveform" text and does not
    ''' touch dataFBgridLoaded.
    ''' </summary>
    Private Sub dgvFBStandardParameters_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFBStandardParameters.DataSourceChanged
        Try
            'Remove from view
            dgvFBStandardParameters.Columns("ParamID").Visible = False
            dgvFBStandardParameters.Columns("KeyName").Visible = False
            dgvFBStandardParameters.Columns("UnitID").Visible = False
            dgvFBStandardParameters.Columns("UnitSelected").Visible = False
            dgvFBStandardParameters.Columns("UnitSelectedID").Visible = False
            dgvFBStandardParameters.Columns("DisplayName").ReadOnly = True
            If Not PresenterObject Is Nothing Then
                dgvFBStandardParameters.Columns("DisplayName").HeaderText = PresenterObject.Translate("20606::Waveform")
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
    ''' The Unit column is found by comparing its header text with the translated "20920 :: Unit"
    ''' string, so the header must carry exactly that text.
    ''' </summary>
    Private Sub dgvFBStandardParameters_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvFBStandardParameters.EditingControlShowing
        Try
            If Not PresenterObject Is Nothing Then

                If dgvFBStandardParameters.CurrentCell.OwningColumn.HeaderText = PresenterObject.Translate("20920 :: Unit") Then
                    Dim cb As ComboBox = TryCast(e.Control, ComboBox)
                    ' The grid can reuse one editing ComboBox across edit sessions. Removing the
                    ' handler before adding it keeps a single subscription; otherwise every edit
                    ' would add another and the handler would run several times per selection.
                    RemoveHandler cb.SelectedIndexChanged, AddressOf Me.standardcombobox_SelectedIndexChanged
                    AddHandler cb.SelectedIndexChanged, AddressOf Me.standardcombobox_SelectedIndexChanged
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
    ''' Writes the combo's selected index into the current cell, except when the cell already holds
    ''' 100, which is then kept. For example, a cell holding 0 becomes 1 when the second entry is
    ''' picked, while a cell holding 100 stays 100 whatever is picked.
    ''' </summary>
    Private Sub standardcombobox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If dgvFBStandardParameters.CurrentCell.Value = 100 Then
                dgvFBStandardParameters.CurrentCell.Value = 100
            Else
                ' sender is typed Object, so selectedindex is resolved at run time on the
                ' ComboBox. The grid reports the new value through
                ' dgvFBStandardParameters_CellValueChanged.
                dgvFBStandardParameters.CurrentCell.Value = sender.selectedindex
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


#End Region

End Class
