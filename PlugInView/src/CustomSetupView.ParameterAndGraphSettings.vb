Option Strict Off
Option Explicit On
Imports Common
Imports AnsurTypeLib
Imports System.Runtime.InteropServices
Imports PlugInPresenter

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements AnsurTypeLib.ICustomControl, AnsurTypeLib.IDialog, PlugInPresenter.ICustomSetupView

    ''' <summary>
    ''' Checks the first port whose key equals selectedValue and stops there. Other ports keep their
    ''' checked state, and when nothing matches the list is left as it is. Each item must expose a
    ''' key member, which is resolved late-bound because Option Strict is off.
    ''' </summary>
    Public Sub SetLTPressurePortSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetLTPressurePortSelected
        Try
            For i As Integer = 0 To chkLTListBoxPressurePort.Items.Count - 1
                If chkLTListBoxPressurePort.Items.Item(i).key = selectedValue Then
                    chkLTListBoxPressurePort.SetItemChecked(i, True)
                    Exit For
                End If
            Next
        Catch ex As GasFlowAnalyzerException
            ' Every handler in this class logs the stack trace and rethrows with a bare Throw,
            ' which keeps the original stack, so callers still see the failure.
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as SetLTPressurePortSelected, applied to the VT305 port list.
    ''' </summary>
    Public Sub SetVT305LTPressurePortSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetVT305LTPressurePortSelected
        Try
            For i As Integer = 0 To chkVT305LTListBoxPressurePort.Items.Count - 1
                If chkVT305LTListBoxPressurePort.Items.Item(i).key = selectedValue Then
                    chkVT305LTListBoxPressurePort.SetItemChecked(i, True)
                    Exit For
                End If
            Next
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the system compliant value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTSystemCompliantValue As Double Implements ICustomSetupView.LTSystemCompliantValue
        Get
            ' The control holds a Decimal, which is converted to Double here without a cast
            ' because Option Strict is off.
            Return nudLTComplianceValue.Value
        End Get
        Set(ByVal value As Double)
            ' The value must lie between Minimum and Maximum or NumericUpDown throws
            ' ArgumentOutOfRangeException, so set the range before the value.
            nudLTComplianceValue.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the system compliant increment value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTSystemCompliantIncrement As Double Implements ICustomSetupView.LTSystemCompliantIncrement
        Get
            Return nudLTComplianceValue.Increment
        End Get
        Set(ByVal value As Double)
            ' A negative increment makes NumericUpDown throw ArgumentOutOfRangeException.
            nudLTComplianceValue.Increment = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the system compliant maximum value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTSystemCompliantMaximum As Double Implements ICustomSetupView.LTSystemCompliantMaximum
        Get
            Return nudLTComplianceValue.Maximum
        End Get
        Set(ByVal value As Double)
            ' Lowering Maximum below the current value pulls the value down, e.g. a value of 5
            ' becomes 3 when Maximum is set to 3. A Maximum below Minimum also moves Minimum down
            ' to match.
            nudLTComplianceValue.Maximum = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the system compliant minimum value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTSystemCompliantMinimum As Double Implements ICustomSetupView.LTSystemCompliantMinimum
        Get
            Return nudLTComplianceValue.Minimum
        End Get
        Set(ByVal value As Double)
            ' Raising Minimum above the current value pushes the value up, and a Minimum above
            ' Maximum also moves Maximum up to match.
            nudLTComplianceValue.Minimum = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the system compliant Unit Label.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTSystemCompliantUnitLabel As String Implements ICustomSetupView.LTSystemCompliantUnitLabel
        Get
            Return lblLTComplianceUnit.Text
        End Get
        Set(ByVal value As String)
            lblLTComplianceUnit.Text = value
        End Set
    End Property

    Public Property LTSystemCompliantLabel As String Implements ICustomSetupView.LTSystemCompliantLabel
        Get
            Return lblLTComplianceText.Text
        End Get
        Set(ByVal value As String)
            lblLTComplianceText.Text = value
        End Set
    End Property

    Public Property LTSystemCompliantDecimalPlaces As Integer Implements ICustomSetupView.LTSystemCompliantDecimalPlaces
        Get
            Return nudLTComplianceValue.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            ' NumericUpDown accepts 0 to 99 here and throws ArgumentOutOfRangeException outside
            ' that range. The value is displayed rounded to this many places.
            nudLTComplianceValue.DecimalPlaces = value
        End Set
    End Property

#Region "FLow By Parameter Setting"
    ''' <summary>
    ''' Get the visibility of the Flow By parameter group setting.
    ''' </summary>
    ''' <remarks>If set to true, brings the Flow By parameter group setting to the top.</remarks>
    Public Property FBParameterSettingVisible As Boolean Implements PlugInPresenter.ICustomSetupView.FBParameterSettingVisible
        Get
            Return gbFBParameterSettings.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Only true has an effect, and it only raises the group in z-order. Visible is never
            ' written here, so false leaves the group as it is, and the getter reports whatever
            ' Visible already was.
            If (value) Then
                gbFBParameterSettings.BringToFront()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get or set the label of the Flow By parameter group setting.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBParameterSettingLabel As String Implements PlugInPresenter.ICustomSetupView.FBParameterSettingLabel
        Set(ByVal value As String)
            gbFBParameterSettings.Text = value
        End Set
        Get
            Return gbFBParameterSettings.Text
        End Get
    End Property

    ''' <summary>
    ''' Get or set the label of the Flow By parameter Predefined setting
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBPredefinedSettingLabel As String Implements PlugInPresenter.ICustomSetupView.FBPredefinedSettingLabel
        Set(ByVal value As String)
            lblFBPredefinedSettings.Text = value
        End Set
        Get
            Return lblFBPredefinedSettings.Text
        End Get
    End Property

    ''' <summary>
    ''' Load the predefined list into combobox.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadFBPredefinedSetting(ByVal listItem As Object) Implements PlugInPresenter.ICustomSetupView.LoadFBPredefinedSetting
        Try
            ' DisplayMember and ValueMember are set again on each call. They name the Value and
            ' Key members of each added item.
            cboFBPredefiendSettings.DisplayMember = "Value"
            cboFBPredefiendSettings.ValueMember = "Key"

            ' Appends one item per call. Earlier items stay and duplicates are not checked, so
            ' repeated loads add repeated entries.
            cboFBPredefiendSettings.Items.Add(listItem)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the selected index of the combo box.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBPredefinedSettingSelectedIndex As Integer Implements PlugInPresenter.ICustomSetupView.FBPredefinedSettingSelectedIndex
        Get
            Return cboFBPredefiendSettings.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Unlike FBParameterViewSelectedIndex there is no empty-list guard. An index outside
            ' -1 to Items.Count - 1 throws ArgumentOutOfRangeException, and -1 clears the
            ' selection.
            cboFBPredefiendSettings.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the label of the Flow By parameter view
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBParameterViewLabel As String Implements PlugInPresenter.ICustomSetupView.FBParameterViewLabel
        Set(ByVal value As String)
            lblFBParameterView.Text = value
        End Set
        Get
            Return lblFBParameterView.Text
        End Get
    End Property

    ''' <summary>
    ''' Load the visible list into combobox.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadFBParameterView(ByVal listItem As Object) Implements PlugInPresenter.ICustomSetupView.LoadFBParameterView
        Try
            cboFBParameterView.DisplayMember = "Value"
            cboFBParameterView.ValueMember = "Key"

            cboFBParameterView.Items.Add(listItem)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the selected the combo box.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBParameterViewSelectedIndex As Integer Implements PlugInPresenter.ICustomSetupView.FBParameterViewSelectedIndex
        Get
            Return cboFBParameterView.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Setting an index on an empty combo box would throw, so the request is dropped while
            ' no items are loaded.
            If cboFBParameterView.Items.Count > 0 Then
                cboFBParameterView.SelectedIndex = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Load Flow By Data Grid Column.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadFBDataGridColum(ByVal listItem As Object) Implements PlugInPresenter.ICustomSetupView.LoadFBDataGridColum
        Try
            ' Without a presenter nothing is added and the grid gets no column.
            If PresenterObject IsNot Nothing Then
                ' The grid must contain a column named "Unit" after this add. Otherwise
                ' Columns.Item returns Nothing and the width step below fails with
                ' NullReferenceException.
                listItem.CellTemplate = New UnitComboBoxCell
                dgvFBParameterView.Columns.Add(listItem)

                If PresenterObject IsNot Nothing Then
                    ' The column has to be in the grid before the presenter fills its combo box
                    ' cells. Afterwards every cell is disabled until the presenter enables them.
                    PresenterObject.LoadFBDataGridComboBox(dgvFBParameterView)

                    'Set the every item to disable
                    PresenterObject.EnableFBDataGrid(-1, -1, False)
                End If

                'set column width
                dgvFBParameterView.Columns.Item("Unit").Width = 80
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Load Flow By data grid item.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadFBDataGridItem(ByVal listItem As BindingSource) Implements PlugInPresenter.ICustomSetupView.LoadFBDataGridItem
        Try
            ' Old columns and rows are cleared before rebinding, so the grid shows only what the
            ' new binding source supplies.
            dgvFBParameterView.Columns.Clear()
            dgvFBParameterView.Rows.Clear()
            dgvFBParameterView.DataSource = listItem
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get the data grid.
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property FBDataGrid As DataGridView Implements PlugInPresenter.ICustomSetupView.FBDataGrid
        Get
            Return dgvFBParameterView
        End Get
    End Property

    ''' <summary>
    ''' Get or set the label of the Flow By limit apply to.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBLimitsApplyLabel As String Implements PlugInPresenter.ICustomSetupView.FBLimitsApplyLabel
        Set(ByVal value As String)
            lblFBLimitsApply.Text = value
        End Set
        Get
            Return lblFBLimitsApply.Text
        End Get
    End Property

    Public Sub LoadFBLimitsApplyTo(ByVal listItem As Object) Implements PlugInPresenter.ICustomSetupView.LoadFBLimitsApplyTo
        Try
            cboFBLimitsApply.DisplayMember = "Value"
            cboFBLimitsApply.ValueMember = "Key"
            ' The members are named before DataSource is set, so the first binding already
            ' displays Value and keys by Key. Binding replaces any earlier list, and a non-empty
            ' list selects its first entry.
            cboFBLimitsApply.DataSource = listItem

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Load Flow By Snap Shot apply To.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadFBSnapshotApplyTo(ByVal listItem As Object) Implements PlugInPresenter.ICustomSetupView.LoadFBSnapshotApplyTo
        Try
            cboFBAutomaticSnapshot.DisplayMember = "Value"
            cboFBAutomaticSnapshot.ValueMember = "Key"
            ' Same binding order as LoadFBLimitsApplyTo, and a new list replaces the old one.
            cboFBAutomaticSnapshot.DataSource = listItem
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the selected index of the combobox.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBLimitsApplyToSelectedIndex As Integer Implements PlugInPresenter.ICustomSetupView.FBLimitsApplyToSelectedIndex
        Get
            Return cboFBLimitsApply.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' There is no empty-list guard, so an out-of-range index throws
            ' ArgumentOutOfRangeException.
            cboFBLimitsApply.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Show or hide rows in the data grid view.
    ''' </summary>
    ''' <param name="index">index of the row in the grid</param>
    ''' <param name="enabled">true to show, else hide.</param>
    ''' <remarks></remarks>
    Public Sub DeleteFBParameterView(ByVal index As Integer, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.DeleteFBParameterView
        Try
            ' Only an empty grid is skipped. The index must still be a valid row number or
            ' Rows.Item throws.
            If dgvFBParameterView.Rows.Count > 0 Then
                ' The current cell is cleared first because DataGridView will not hide the row
                ' that holds the current cell.
                dgvFBParameterView.CurrentCell = Nothing
                dgvFBParameterView.Rows.Item(index).Visible = enabled

                ' The Checked cell follows the row's visibility: a hidden row is unchecked and a
                ' shown row is checked. The grid therefore needs a column named "Checked".
                If dgvFBParameterView.Rows.Item(index).Visible = False Then
                    dgvFBParameterView.Rows.Item(index).Cells("Checked").Value = False
                    dgvFBParameterView.CurrentCell = Nothing
                    dgvFBParameterView.Rows.Item(index).Visible = False
                Else
                    dgvFBParameterView.Rows.Item(index).Cells("Checked").Value = True
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub
#End Region

    Public Sub LoadFBStandardParameterUnit(ByVal listItem As BindingSource) Implements PlugInPresenter.ICustomSetupView.LoadFBStandardParameterUnit
        Try
            ' Same clear-then-bind order as LoadFBDataGridItem, here for the standard parameter
            ' grid.
            dgvFBStandardParameters.Columns.Clear()
            dgvFBStandardParameters.Rows.Clear()
            dgvFBStandardParameters.DataSource = listItem
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    Public Sub LoadFBStandardDataGridColumn(ByVal listItem As Object) Implements PlugInPresenter.ICustomSetupView.LoadFBStandardDataGridColumn
        Try
            If PresenterObject IsNot Nothing Then
                ' Without a presenter there is no column and no combo fill. The grid also needs a
                ' "Unit" column for the width step below.
                listItem.CellTemplate = New UnitComboBoxCell
                dgvFBStandardParameters.Columns.Add(listItem)
                'add unit to datagrid combo box
                PresenterObject.LoadFBDataGridComboBox(dgvFBStandardParameters)
                'set column width
                dgvFBStandardParameters.Columns.Item("Unit").Width = 80
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Get the data grid.
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property FBStandardDataGrid As DataGridView Implements PlugInPresenter.ICustomSetupView.FBStandardDataGrid
        Get
            Return dgvFBStandardParameters
        End Get
    End Property

    Public Sub SetFBLastSettingValue(ByVal value() As String) Implements PlugInPresenter.ICustomSetupView.SetFBLastSettingValue

    End Sub
    ''' <summary>
    ''' Get the current setting of the control.
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetFBLastSettingValue() As String() Implements PlugInPresenter.ICustomSetupView.GetFBLastSettingValue
        Return GetValue()
    End Function
    ''' <summary>
    ''' Get the visibility of the Loop Test parameter group setting.
    ''' </summary>
    ''' <remarks>If set to true, brings the Loop Test parameter group setting to the top.</remarks>
    Public Property LTParameterSettingVisible As Boolean Implements PlugInPresenter.ICustomSetupView.LTParameterSettingVisible
        Get
            Return gbLTParameterSetting.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Same as FBParameterSettingVisible: true only raises the group in z-order, and
            ' Visible is never written.
            If (value) Then
                gbLTParameterSetting.BringToFront()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get or set the label of the loop test parameter group setting
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTParameterSettingLabel As String Implements PlugInPresenter.ICustomSetupView.LTParameterSettingLabel
        Set(ByVal value As String)
            gbLTParameterSetting.Text = value
        End Set
        Get
            Return gbLTParameterSetting.Text
        End Get
    End Property
    ''' <summary>
    ''' Load Loop Test Data Grid Column.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadLTDataGridColum(ByVal listItem As Object) Implements PlugInPresenter.ICustomSetupView.LoadLTDataGridColum
        Try
            If PresenterObject IsNot Nothing Then
                ' The column is added before the presenter loads the unit combo box. This
                ' presenter call takes no grid, unlike the Flow By one.
                listItem.CellTemplate = New UnitComboBoxCell
                dgvLTParametergrid.Columns.Add(listItem)

                ' add units to datagrid combo box
                PresenterObject.LoadLTDataGridComboBox()

                ' Columns.Item returns Nothing for an unknown name, so Settings is hidden only
                ' when that column exists.
                If dgvLTParametergrid.Columns.Item("Settings") IsNot Nothing Then
                    dgvLTParametergrid.Columns.Item("Settings").Visible = False
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Load Loop Test data grid item.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadLTDataGridItem(ByVal listItem As BindingSource) Implements PlugInPresenter.ICustomSetupView.LoadLTDataGridItem
        Try
            ' Cleared before rebinding, as in LoadFBDataGridItem.
            dgvLTParametergrid.Columns.Clear()
            dgvLTParametergrid.Rows.Clear()

            If dgvLTParametergrid IsNot Nothing Then
                dgvLTParametergrid.DataSource = listItem
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get the data grid.
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property LTDataGrid As DataGridView Implements PlugInPresenter.ICustomSetupView.LTDataGrid
        Get
            Return dgvLTParametergrid
        End Get
    End Property
    ''' <summary>
    ''' Load Loop Test Limits Apply combobox
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadLTLimitsApplyTo(ByVal listItem As Object) Implements ICustomSetupView.LoadLTLimitsApplyTo
        Try
            cboLTLimitsApply.DisplayMember = "Value"
            cboLTLimitsApply.ValueMember = "Key"
            ' Same binding order as LoadFBLimitsApplyTo.
            cboLTLimitsApply.DataSource = listItem
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the loop test limits apply label.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTLimitsApplyLabel As String Implements ICustomSetupView.LTLimitsApplyLabel
        Get
            Return lblLTLimitsApply.Text
        End Get
        Set(ByVal value As String)
            lblLTLimitsApply.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Get or set the selected index in the combobox limit applied.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTLimitsApplyToSelectedIndex As Integer Implements PlugInPresenter.ICustomSetupView.LTLimitsApplyToSelectedIndex
        Get
            Return cboLTLimitsApply.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cboLTLimitsApply.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the selected index of the combobox applied to.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LTSnapshotApplyToSelectedIndex As Integer Implements ICustomSetupView.LTSnapshotApplyToSelectedIndex
        Get
            Return cboLTAutomaticSnapshot.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Guarded like FBParameterViewSelectedIndex: on an empty list the request is dropped
            ' instead of throwing.
            If cboLTAutomaticSnapshot.Items.Count > 0 Then
                cboLTAutomaticSnapshot.SelectedIndex = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' Get or set the selected index of the Flow By combobox applied to.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBSnapshotApplyToSelectedIndex As Integer Implements ICustomSetupView.FBSnapshotApplyToSelectedIndex
        Get
            Return cboFBAutomaticSnapshot.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' There is no guard here, so an index outside the loaded list throws
            ' ArgumentOutOfRangeException.
            cboFBAutomaticSnapshot.SelectedIndex = value
        End Set
    End Property
#Region "Flow By Graph Settings"

    ''' <summary>
    ''' Get or set the visibility of the Flow By Graph Setting.
    ''' </summary>
    ''' <remarks>If true, Brings the Flow By Graph setting to the top after updating the property.</remarks>
    Public Property FBGraphSettingVisible As Boolean Implements ICustomSetupView.FBGraphSettingVisible
        Get
            Return gbFBGraphSettings.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Unlike the parameter setting groups, this setter writes Visible, and it also raises
            ' the group when true.
            gbFBGraphSettings.Visible = value
            If (value) Then
                gbFBGraphSettings.BringToFront()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get or set the label of the FloW By Graph Setting.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBGraphSettingLabel As String Implements ICustomSetupView.FBGraphSettingLabel
        Set(ByVal value As String)
            gbFBGraphSettings.Text = value
        End Set
        Get
            Return gbFBGraphSettings.Text
        End Get
    End Property

    ''' <summary>
    ''' Get or set the Flow By Stacked Volume Setting Label
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBStackedVolumeLabel As String Implements ICustomSetupView.FBStackedVolumeLabel
        Set(ByVal value As String)
            gbFBStackedVolumeSetting.Text = value
        End Set
        Get
            Return gbFBStackedVolumeSetting.Text
        End Get
    End Property

    ''' <summary>
    ''' Get or set the Flow By Breath To Stack Label.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBBreathToStackLabel As String Implements ICustomSetupView.FBBreathToStackLabel
        Get
            Return chkFBBreathToStack.Text
        End Get
        Set(ByVal value As String)
            chkFBBreathToStack.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the breath to stack checkbox.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBBreathToStackCheck As Boolean Implements ICustomSetupView.FBBreathToStackCheck
        Get
            Return chkFBBreathToStack.Checked
        End Get
        Set(ByVal value As Boolean)
            chkFBBreathToStack.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the breath to stack enable.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBBreathToStackEnable As Boolean Implements ICustomSetupView.FBBreathToStackEnable
        Get
            Return nudFBBreathStack.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Enables only the count box. The checkbox state is set separately through
            ' FBBreathToStackCheck.
            nudFBBreathStack.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the breath to stack value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBBreathToStackValue As Integer Implements ICustomSetupView.FBBreathToStackValue
        Get
            ' CInt rounds the Decimal half to even, e.g. 2.5 gives 2 and 3.5 gives 4.
            Return CInt(nudFBBreathStack.Value)
        End Get
        Set(ByVal value As Integer)
            ' The Integer is converted to Decimal, and a value outside the box's Minimum and
            ' Maximum throws ArgumentOutOfRangeException.
            nudFBBreathStack.Value = value
        End Set
    End Property
    ''' <summary>
    ''' Get or set the Flow By Automatic Snapshot Label
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBAutomaticSnapshotLabel As String Implements ICustomSetupView.FBAutomaticSnapshotLabel
        Set(ByVal value As String)
            chkFBAutomaticSnapShot.Text = value
        End Set
        Get
            Return chkFBAutomaticSnapShot.Text
        End Get
    End Property

    ''' <summary>
    ''' Get or set the Flow By Trend Graph Setting Label.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBTrendGraphSettingLabel As String Implements ICustomSetupView.FBTrendGraphSettingLabel
        Set(ByVal value As String)
            gbFBTrendSetting.Text = value
        End Set
        Get
            Return gbFBTrendSetting.Text
        End Get
    End Property


    ''' <summary>
    ''' Get or set the Flow By Trend Graph Label.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBTrendGraphLabel As String Implements ICustomSetupView.FBTrendGraphLabel
        Set(ByVal value As String)
            chkFBTrendGraph.Text = value
        End Set
        Get
            Return chkFBTrendGraph.Text
        End Get
    End Property

    ''' <summary>
    ''' Get or set the Flow By Trend Graph Sampling Period is checked.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBSamplingPeriodChecked As Boolean Implements ICustomSetupView.FBSamplingPeriodChecked
        Get
            Return rdbFBSamplingPeriod.Checked
        End Get
        Set(ByVal value As Boolean)
            rdbFBSamplingPeriod.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the Flow By Trend Graph Sampling Period Label.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBSamplingPeriodLabel As String Implements ICustomSetupView.FBSamplingPeriodLabel
        Set(ByVal value As String)
            rdbFBSamplingPeriod.Text = value
        End Set
        Get
            Return rdbFBSamplingPeriod.Text
        End Get
    End Property


    ''' <summary>
    ''' Get or set the Flow By Trend Graph Sampling Minutes Value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBSamplingMinutesValue As String Implements ICustomSetupView.FBSamplingMinutesValue
        Get
            ' Raw text that is neither parsed nor checked here, so the caller must handle empty or
            ' non-numeric input.
            Return txtFBSamplingMinute.Text
        End Get
        Set(ByVal Value As String)
            txtFBSamplingMinute.Text = Value
        End Set
    End Property


    ''' <summary>
    ''' Get or set the Flow By Trend Graph Sampling Minutes Label.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBSamplingMinutesLabel As String Implements ICustomSetupView.FBSamplingMinutesLabel
        Set(ByVal value As String)
            lblFBSamplingMinute.Text = value
        End Set
        Get
            Return lblFBSamplingMinute.Text
        End Get
    End Property

    ''' <summary>
    ''' Get the Flow By Trend Graph Sampling Seconds Value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FBSamplingSecondsValue As String Implements ICustomSetupView.FBSamplingSecondsValue
        Set(ByVal value As String)
            txtFBSamplingSeconds.Text = value
        End Set
        Get
            ' Raw text with no setter in this interface, so it changes only through the text box
            ' itself.
            Return txtFBSamplingSeconds.Text
        End Get
    End Property

#End Region

End Class
