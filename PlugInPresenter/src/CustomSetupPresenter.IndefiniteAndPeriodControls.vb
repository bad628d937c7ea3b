' Presenter handlers for the custom setup tab that keep the view's checkboxes and time fields in
' step with the settings objects of the active test. Most handlers branch on the view's TestId
' (full breath, gas delivery, continuous flow). Each branch writes the flag into that test's
' interface settings and toggles the matching view fields. It then turns hours, minutes and
' seconds into a total in seconds, stored in a shared presenter field (TestDuration, SamplingTime
' or TrendTime), before calling the matching Validate method. LoadFBDataGridComboBox fills each
' grid row's Unit combo cell from the preference unit settings, handing known unit IDs to
' AddColumnItems. Every handler logs any exception with its stack trace and rethrows it.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Common
Imports PlugInBO
Imports PlugInDTO
Partial Public Class CustomSetupPresenter
#Region "Custom Setup Tab"
    ''' <summary>
    ''' Handling the Indefinite checkbox click
    ''' </summary>
    Public Sub IndefiniteClick()
        ' durationEnabled is True when Indefinite is unchecked, so a True value enables the duration
        ' fields and a False value disables them.
        Dim durationEnabled As Boolean
        Try
            ' A TestId matching none of the three branches falls through, so neither settings nor
            ' view change.
            If Me.CustomSetupView.TestId = EnumTest.FullBreath Then

                If Me.CustomSetupView.FBIndefiniteChecked Then
                    durationEnabled = False
                    ' Checking Indefinite resets the snapshot apply setting to the first entry's
                    ' id, and that id is pushed to the view directly as the selected index.
                    Me.FullBreathInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value = Me.FullBreathInterface.GraphSettings.SnapShotSetting.SnapshotApply.SnapshotApply(0).id
                    'Update to the UI
                    Me.CustomSetupView.FBSnapshotApplyToSelectedIndex = (Me.FullBreathInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value)
                Else
                    durationEnabled = True
                End If
                Me.CustomSetupView.FBTestExecutionEnable(durationEnabled)
                ' The total is computed even while the fields are disabled; for 1 h 2 min 3 s it
                ' is 3600 + 120 + 3 = 3723 seconds.
                Me.TestDuration = CLng(Me.CustomSetupView.FBTestExecutionHours * 60 * 60 +
                    Me.CustomSetupView.FBTestExecutionMinute * 60 + Me.CustomSetupView.FBTestExecutionSeconds)
                ' Validation runs only for a finite duration; with Indefinite checked the stored
                ' total is not checked.
                If durationEnabled Then
                    Me.ValidateDurationTimer()
                End If

                ' The view values are written to the settings in both states, so the last entered
                ' duration is kept alongside the Indefinite flag.
                Me.FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = Me.CustomSetupView.FBTestExecutionHours
                Me.FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = Me.CustomSetupView.FBTestExecutionMinute
                Me.FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = Me.CustomSetupView.FBTestExecutionSeconds
                Me.FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = Me.CustomSetupView.FBIndefiniteChecked

            ElseIf (Me.CustomSetupView.TestId = EnumTest.GasDelivery) Then
                If Me.CustomSetupView.LTIndefiniteChecked Then
                    durationEnabled = False
                    ' Gas delivery mirrors the full breath branch but reads the LT controls and
                    ' writes LeakTestInterface.
                    Me.LeakTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value = Me.LeakTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.SnapshotApply(0).id
                    'Update to the UI
                    Me.CustomSetupView.LTSnapshotApplyToSelectedIndex = (Me.LeakTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value)
                Else
                    durationEnabled = True
                End If

                Me.CustomSetupView.LTTestExecutionEnable(durationEnabled)
                Me.TestDuration = CLng(Me.CustomSetupView.LTTestExecutionHoursValue * 60 * 60 +
                                    Me.CustomSetupView.LTTestExecutionMinuteValue * 60 + Me.CustomSetupView.LTTestExecutionSecondsValue)
                If durationEnabled Then
                    Me.ValidateDurationTimer()
                End If
                Me.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = Me.CustomSetupView.LTTestExecutionHoursValue
                Me.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = Me.CustomSetupView.LTTestExecutionMinuteValue
                Me.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = Me.CustomSetupView.LTTestExecutionSecondsValue
                Me.LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = Me.CustomSetupView.LTIndefiniteChecked
            ElseIf (Me.CustomSetupView.TestId = EnumTest.ContinuousFlow) Then
                ' Continuous flow reads the FB Indefinite checkbox and FB time fields, while its
                ' snapshot selection goes through the LT view setter.
                If Me.CustomSetupView.FBIndefiniteChecked Then
                    durationEnabled = False
                    Me.ContinuousFlowTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value = Me.ContinuousFlowTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.SnapshotApply(0).id
                    'Update to the UI
                    Me.CustomSetupView.LTSnapshotApplyToSelectedIndex = (Me.ContinuousFlowTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value)
                Else
                    durationEnabled = True
                End If

                Me.CustomSetupView.FBTestExecutionEnable(durationEnabled)
                Me.TestDuration = CLng(Me.CustomSetupView.FBTestExecutionHours * 60 * 60 +
                                    Me.CustomSetupView.FBTestExecutionMinute * 60 + Me.CustomSetupView.FBTestExecutionSeconds)
                If durationEnabled Then
                    Me.ValidateDurationTimer()
                End If
                Me.ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = Me.CustomSetupView.FBTestExecutionHours
                Me.ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = Me.CustomSetupView.FBTestExecutionMinute
                Me.ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = Me.CustomSetupView.FBTestExecutionSeconds
                Me.ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = Me.CustomSetupView.FBIndefiniteChecked
            End If

        Catch ex As Common.GasFlowAnalyzerException
            ' Each catch logs the same message with the stack trace, then a bare Throw rethrows
            ' the original exception with its stack intact, so the caller still sees the failure.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Handling the stacked volume checkbox click
    ''' </summary>
    Public Sub StackTest(ByVal enabled As Boolean)
        Try
            ' The one flag drives the view's breath-to-stack field, the settings flag and the
            ' calculated stack field, so all three always agree.
            CustomSetupView.FBBreathToStackEnable = enabled
            Me.FullBreathInterface.GraphSettings.StackedSetting.BreathToStack.Enabled = enabled
            Me.CustomSetupView.SetFBStackCalculatedEnable(enabled)
            ' The flag goes to DeleteFBParameterView together with the presenter's
            ' stackedVolumeIndex.
            Me.CustomSetupView.DeleteFBParameterView(Me.stackedVolumeIndex, enabled)
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Handling the sampling period
    ''' </summary>
    Public Sub LoadSamplingPeriod(ByVal enabled As Boolean)
        Try
            If Me.CustomSetupView.TestId = EnumTest.FullBreath Then
                Me.FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked = enabled
                Me.CustomSetupView.FBSamplingPeriodEnabled(enabled)
                ' SamplingTime is recomputed only when enabled; for example, 2 min 5 s gives 125.
                ' When disabled it keeps its previous value, yet ValidateSamplingTimer still runs.
                If enabled Then Me.SamplingTime = CLng(Me.CustomSetupView.FBSamplingMinutesValue * 60 + Me.CustomSetupView.FBSamplingSecondsValue)
                Me.ValidateSamplingTimer()
            ElseIf Me.CustomSetupView.TestId = EnumTest.GasDelivery Then
                ' Gas delivery and continuous flow set the settings flag and read the LT sampling
                ' fields, but call no view enable method here.
                Me.LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked = enabled
                If enabled Then Me.SamplingTime = CLng(Me.CustomSetupView.LTSamplingMinutesValue * 60 + Me.CustomSetupView.LTSamplingSecondsValue)
                Me.ValidateSamplingTimer()
            ElseIf Me.CustomSetupView.TestId = EnumTest.ContinuousFlow Then
                Me.ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked = enabled
                If enabled Then Me.SamplingTime = CLng(Me.CustomSetupView.LTSamplingMinutesValue * 60 + Me.CustomSetupView.LTSamplingSecondsValue)
                Me.ValidateSamplingTimer()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Handling the trend period
    ''' </summary>
    Public Sub LoadTrendPeriod(ByVal enabled As Boolean)
        Try
            If Me.CustomSetupView.TestId = EnumTest.FullBreath Then
                Me.FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Checked = enabled
                Me.CustomSetupView.FBTrendPeriodEnabled(enabled)
                If enabled Then
                    ' Trend time is in seconds; for example, 0 h 10 min 0 s gives 600. Unlike
                    ' sampling, validation runs only when the trend period is enabled.
                    Me.TrendTime = CLng(Me.CustomSetupView.FBTrendHoursValue * 60 * 60 + Me.CustomSetupView.FBTrendMinutesValue * 60 + Me.CustomSetupView.FBTrendSecondsValue)
                    Me.ValidateTrendTimer()
                End If
            ElseIf Me.CustomSetupView.TestId = EnumTest.GasDelivery Then
                Me.LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Checked = enabled
                Me.CustomSetupView.LTTrendPeriodEnabled(enabled)
                If enabled Then
                    Me.TrendTime = CLng(Me.CustomSetupView.LTTrendHoursValue * 60 * 60 + Me.CustomSetupView.LTTrendMinutesValue * 60 + Me.CustomSetupView.LTTrendSecondsValue)
                    Me.ValidateTrendTimer()
                End If
            ElseIf Me.CustomSetupView.TestId = EnumTest.ContinuousFlow Then
                Me.ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.Checked = enabled
                ' Continuous flow uses the LT trend controls and the LT enable method, while
                ' writing ContinuousFlowTestInterface.
                Me.CustomSetupView.LTTrendPeriodEnabled(enabled)
                If enabled Then
                    Me.TrendTime = CLng(Me.CustomSetupView.LTTrendHoursValue * 60 * 60 + Me.CustomSetupView.LTTrendMinutesValue * 60 + Me.CustomSetupView.LTTrendSecondsValue)
                    Me.ValidateTrendTimer()
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Handling the No of breaths checkbox
    ''' </summary>
    Public Sub LoadFBNoOfBreaths(ByVal enabled As Boolean)
        Try
            ' The settings flag is written before the view is toggled, so a view failure still
            ' leaves the setting changed.
            Me.FullBreathInterface.GraphSettings.TrendGraphSetting.NoOfBreath.Checked = enabled
            Me.CustomSetupView.FBBreathEnabled(enabled)
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loading the parameter drop down to its corresponding cell items
    ''' </summary>
    Public Sub LoadFBDataGridComboBox(ByVal gridViewData As DataGridView)
        Try
            Dim index As Integer = 0
            ' Rows whose Unit cell is not a combo box cell are skipped untouched.
            For row As Integer = 0 To gridViewData.Rows.Count - 1 Step 1
                If TypeOf gridViewData.Rows(row).Cells("Unit") Is DataGridViewComboBoxCell Then
                    Dim comboxCell As DataGridViewComboBoxCell = CType(gridViewData.Rows(row).Cells("Unit"), DataGridViewComboBoxCell)

                    ' These names bind to KeyValuePair's Value and Key, so the cell shows the
                    ' translated name and stores the integer key.
                    comboxCell.DisplayMember = "Value"
                    comboxCell.ValueMember = "Key"
                    ' A row whose UnitID cell holds no value makes ToString throw, and the
                    ' exception is logged and rethrown.
                    Dim rowData As String = gridViewData.Rows(row).Cells("UnitID").Value.ToString
                    ' The row's UnitID is compared against each preference unit group in turn, and
                    ' the first match decides which list fills the cell.
                    If rowData = Preference.UnitSettingsField.FlowUnit.UnitID Then
                        AddColumnItems(gridViewData.Rows(row), Preference.UnitSettingsField.FlowUnit)
                    ElseIf rowData = Preference.UnitSettingsField.VolumeUnit.UnitID Then
                        AddColumnItems(gridViewData.Rows(row), Preference.UnitSettingsField.VolumeUnit)
                    ElseIf rowData = Preference.UnitSettingsField.AirwayPressureUnit.UnitID Then
                        AddColumnItems(gridViewData.Rows(row), Preference.UnitSettingsField.AirwayPressureUnit)
                    ElseIf rowData = Preference.UnitSettingsField.LowPressureUnit.UnitID Then
                        AddColumnItems(gridViewData.Rows(row), Preference.UnitSettingsField.LowPressureUnit)
                    ElseIf rowData = Preference.UnitSettingsField.HighPressureUnit.UnitID Then
                        AddColumnItems(gridViewData.Rows(row), Preference.UnitSettingsField.HighPressureUnit)
                    ElseIf rowData = Preference.UnitSettingsField.BarometricPressureUnit.UnitID Then
                        AddColumnItems(gridViewData.Rows(row), Preference.UnitSettingsField.BarometricPressureUnit)
                    ElseIf rowData = Preference.UnitSettingsField.IERatioUnit.UnitID Then
                        AddColumnItems(gridViewData.Rows(row), Preference.UnitSettingsField.IERatioUnit)
                    ElseIf rowData = Preference.UnitSettingsField.TemperatureUnit.UnitID Then
                        AddColumnItems(gridViewData.Rows(row), Preference.UnitSettingsField.TemperatureUnit)
                    Else
                        index = 0
                        ' An unrecognised unit ID gets a single item keyed 100, whose text is the
                        ' translated UnitID itself.
                        comboxCell.Items.Add(New KeyValuePair(Of Integer, String)(100, Translate(gridViewData.Rows(row).Cells("UnitID").Value.ToString)))
                        ' Index 0 selects the first item in the cell's list. Items are appended,
                        ' not cleared, so on a repeat call item 0 is whatever was added first.
                        comboxCell.Value = CType(comboxCell.Items(index), KeyValuePair(Of Integer, String)).Key
                    End If
                End If
            Next

        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Both parameters are Object, so member access is late bound at run time. The row must expose
    ''' Cells, and gridValue must expose SetValue and a UnitName array whose entries have UnitNameID
    ''' and DisplayName.
    ''' </summary>
    Public Sub AddColumnItems(ByVal row As Object, ByVal gridValue As Object)
        Try
            If TypeOf row.Cells("Unit") Is DataGridViewComboBoxCell Then

                Dim comboxCell As DataGridViewComboBoxCell = CType(row.Cells("Unit"), DataGridViewComboBoxCell)

                comboxCell.DisplayMember = "Value"
                comboxCell.ValueMember = "Key"

                ' A non-zero UnitSelectedID on the row becomes the unit group's SetValue,
                ' otherwise SetValue is reset to 0. Either way the preference object passed in is
                ' changed.
                If Not (CType(row, System.Windows.Forms.DataGridViewRow).Cells("UnitSelectedID").Value = 0) Then
                    gridValue.SetValue = row.Cells("UnitSelectedID").Value
                Else
                    gridValue.SetValue = 0
                End If

                ' selectIndex starts at 0, so if no UnitNameID matches SetValue, the first unit is
                ' selected. With duplicate IDs the last match wins. For example, IDs {1, 2, 3}
                ' with SetValue 2 give index 1, and the cell value becomes key 2.
                Dim selectIndex As Integer
                For index As Integer = 0 To gridValue.UnitName.Length - 1
                    comboxCell.Items.Add(New KeyValuePair(Of Integer, String)(CInt(gridValue.UnitName(index).UnitNameID), Translate(gridValue.UnitName(index).DisplayName)))

                    If gridValue.SetValue() = gridValue.UnitName(index).UnitNameID Then
                        selectIndex = index
                    End If
                Next

                ' When the cell has no items, for example an empty UnitName list on a fresh cell,
                ' this lookup throws, and the exception is logged and rethrown.
                comboxCell.Value = CType(comboxCell.Items(selectIndex), KeyValuePair(Of Integer, String)).Key
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

End Class
