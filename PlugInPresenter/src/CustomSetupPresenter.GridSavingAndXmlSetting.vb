' Keeps the custom setup view's grids and the in-memory test setting objects in step, in both
' directions. Saving copies every row bound to the Full Breath, standard, Leak Test or
' continuous-flow grid back into the matching interface's ParameterSetting, then hands the three
' interface objects and Preference to DataService to build an IXmlElement. Loading runs the other
' way: DataService fills the objects from an element, then LoadControlsFromXml takes them back and
' pushes their values into the view through the Load helpers. Unit reselection walks the parameter
' grid, matches each row's UnitID to a preference unit, and copies that unit's choice from the
' standard grid. Every method logs an error and rethrows any exception it catches.
Imports PlugInBO
Imports PlugInDTO
Imports Common
Imports System.Collections.ObjectModel
Imports System.Windows.Forms
Imports AnsurTypeLib
Imports DeviceAccess.Interop.Types
Imports DeviceAccess.AtmosphericPressureDeviceMeasureType
Imports System.Text
Imports DeviceAccess.PreciControlMeasureType

Partial Public Class CustomSetupPresenter

    ''' <summary>
    ''' Map the parameter IDs to Full Breath Parameter Setting Data Grid
    ''' </summary>
    Public Sub MapGridParameters(ByVal parameterViewIndex As KeyValuePair(Of Integer, String))
        ' For each entry of ParameterList, splits MapParamID on ";" and sets the grid's Checked
        ' cell when any piece equals the key. For example, MapParamID "3;7" with key 7 gives True,
        ' while "3;17" gives False, because whole pieces are compared and not substrings. Grid
        ' rows are matched to list entries by position, so the grid must list the parameters in
        ' the same order and have at least as many rows.
        Try
            'Map the grid parameters
            Dim parameterList As Object = FullBreathInterface.ParameterSetting.ParameterList
            Dim indexForMatchValue As Boolean
            Dim parameterListStringSplit() As String
            Dim textCharater As Integer

            For index As Integer = 0 To parameterList.Count - 1
                parameterListStringSplit = parameterList.Item(index).MapParamID.Split(";")

                ' Reset for each parameter so that a match found on an earlier entry does not
                ' carry over to this row.
                indexForMatchValue = False
                For textCharater = 0 To parameterListStringSplit.Length - 1
                    If parameterListStringSplit(textCharater) = parameterViewIndex.Key Then
                        indexForMatchValue = True
                        Exit For
                    End If

                Next

                ' Hidden rows are skipped and keep whatever Checked value they already had.
                If CustomSetupView.FBDataGrid.Rows(index).Visible Then
                    CustomSetupView.FBDataGrid.Rows(index).Cells("Checked").Value = indexForMatchValue
                End If


            Next

            ' The key is stored as the parameter view's default value, even when no row matched
            ' it.
            FullBreathInterface.ParameterSetting.ParameterView.DefaultValue = parameterViewIndex.Key

        Catch ex As GasFlowAnalyzerException
            ' All three handlers log the same message with the stack trace and rethrow with a bare
            ' Throw, which keeps the original exception and trace for the caller.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Enable/disable data grid when a check box is hit.
    ''' </summary>
    Public Sub EnableFBDataGrid(ByVal rowIndex As Integer, ByVal columnIndex As Integer, ByVal checkedValue As Boolean)
        ' Has two modes. If rowIndex or columnIndex is -1, every row's lock state is rebuilt from
        ' its own Checked value. Otherwise only the given row is set from checkedValue, and
        ' columnIndex serves only as the mode switch. In both modes the Checked cell is left
        ' editable so the user can unlock the row again.
        Try
            Dim checkboxColumn As DataGridViewCheckBoxCell
            Dim dataGridRowIndex As DataGridViewRow
            ' Or evaluates both sides, and either index being -1 is enough to choose the full
            ' refresh.
            If (rowIndex = -1 Or columnIndex = -1) Then
                For index As Integer = 0 To CustomSetupView.FBDataGrid.Rows.Count - 1
                    dataGridRowIndex = CustomSetupView.FBDataGrid.Rows(index)
                    ' Rows whose Checked cell is not a check box cell are left exactly as they
                    ' are.
                    If TypeOf dataGridRowIndex.Cells("Checked") Is DataGridViewCheckBoxCell Then
                        checkboxColumn = dataGridRowIndex.Cells("Checked")
                        ' The value is an Object, so an unset (Nothing) value compares as False
                        ' and the row is treated as unchecked.
                        If checkboxColumn.Value = True Then
                            dataGridRowIndex.ReadOnly = False
                        Else
                            ' The Checked cell is reset to editable only after the whole row has
                            ' been locked, so the row-wide setting is applied first and the box
                            ' itself stays clickable.
                            dataGridRowIndex.ReadOnly = True
                            dataGridRowIndex.Cells("Checked").ReadOnly = False
                        End If
                    End If

                Next
            Else
                ' The row is editable exactly when checkedValue is True.
                CustomSetupView.FBDataGrid.Rows(rowIndex).ReadOnly = Not checkedValue
                CustomSetupView.FBDataGrid.Rows(rowIndex).Cells("Checked").ReadOnly = False
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Save the Full Breath parameters setting datagrid
    ''' </summary>
    Public Sub SaveFBDataGrid()
        ' Copies each item of the grid's BindingSource, in order, into a new collection and
        ' replaces ParameterList with it, so edits made in the grid reach the settings object. An
        ' empty source gives an empty list. An item of another type makes DirectCast throw, and a
        ' missing data source raises GasFlowAnalyzerException; both are logged and rethrown.
        Try
            Dim dataSource As New BindingSource()
            ' The grid's DataSource is converted to BindingSource here, so the grid must be bound
            ' through a BindingSource or be unbound (Nothing).
            dataSource = CustomSetupView.FBDataGrid.DataSource
            If dataSource IsNot Nothing Then
                ' A fresh collection is built on each call, so the field ends up holding only the
                ' current grid rows.
                fullBreathList = New Collection(Of FullBreathParameterDetails)()
                For index As Integer = 0 To dataSource.Count - 1
                    fullBreathList.Add(DirectCast(dataSource.Item(index), FullBreathParameterDetails))
                Next
                FullBreathInterface.ParameterSetting.ParameterList = fullBreathList
            Else
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Save the standard grid with optional data information.
    ''' </summary>
    Public Sub SaveFBStandardGrid()
        ' Follows the same copy-and-replace pattern as SaveFBDataGrid, but for the standard grid,
        ' and writes the result to StandardList.
        Try
            Dim dataSource As New BindingSource()
            dataSource = CustomSetupView.FBStandardDataGrid.DataSource
            If dataSource IsNot Nothing Then
                ' Rebuilt on each call, so StandardList mirrors the grid's current rows exactly,
                ' in grid order.
                standardList = New Collection(Of FullBreathStandardDetails)()

                For index As Integer = 0 To dataSource.Count - 1
                    standardList.Add(DirectCast(dataSource.Item(index), FullBreathStandardDetails))
                Next

                FullBreathInterface.ParameterSetting.StandardList = standardList
            Else
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Save the Leak Test parameters setting datagrid
    ''' </summary>
    Public Sub SaveLTDataGrid()
        ' Follows the same copy pattern, but the list is assigned into
        ' ParameterList.ParameterDetails, so the ParameterList object must already exist on the
        ' Leak Test interface.
        Try
            Dim dataSource As New BindingSource()
            dataSource = CustomSetupView.LTDataGrid.DataSource
            If dataSource IsNot Nothing Then
                leakTestList = New Collection(Of ParameterDetails)()
                For index As Integer = 0 To dataSource.Count - 1
                    leakTestList.Add(DirectCast(dataSource.Item(index), ParameterDetails))
                Next
                LeakTestInterface.ParameterSetting.ParameterList.ParameterDetails = leakTestList

            Else
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Save the Continuous test parameters setting datagrid
    ''' </summary>
    Public Sub SaveCFDataGrid()
        ' Reads the binding source of LTDataGrid and casts each item to
        ' ContinuousFlowTestParameterSettingParameterDetails. That grid must therefore be bound to
        ' rows of that type whenever this runs.
        Try
            Dim dataSource As New BindingSource()
            dataSource = CustomSetupView.LTDataGrid.DataSource
            If dataSource IsNot Nothing Then
                continuousflowtestList = New Collection(Of ContinuousFlowTestParameterSettingParameterDetails)()
                For index As Integer = 0 To dataSource.Count - 1
                    continuousflowtestList.Add(DirectCast(dataSource.Item(index), ContinuousFlowTestParameterSettingParameterDetails))
                Next
                ContinuousFlowTestInterface.ParameterSetting.ParameterList = continuousflowtestList
            Else
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Used to reselect the units in the parameter setting based on the user setting unit. 
    ''' </summary>
    ''' <param name="standardData"></param>
    ''' <param name="parameterData"></param>
    Public Sub ReselectUnits(ByVal standardData As System.Windows.Forms.DataGridView, ByVal parameterData As System.Windows.Forms.DataGridView)
        ' For each parameter row whose last cell is a combo box, compares the row's UnitID with
        ' the preference units in a fixed order: flow, temperature, volume, airway pressure, low
        ' pressure, high pressure, barometric. On the first match it calls ChangeUnit and moves on
        ' to the next row. For example, a UnitID equal to TemperatureUnit.UnitID fails the flow
        ' check, matches temperature, and takes the standard grid's temperature choice. Rows that
        ' match no preference unit keep their value.
        Try
            Dim dataRow As DataGridViewRow
            Dim comboBoxCell As DataGridViewComboBoxCell
            Dim unitID As String
            Dim preferenceUnit As Boolean
            ' Check for the if the specified cell is ComboBoxCell in the parameter grid
            For index As Integer = 0 To parameterData.Rows.Count - 1
                dataRow = parameterData.Rows(index)
                ' The unit combo box is expected in the last column. Rows whose last cell is
                ' another type are skipped.
                If TypeOf dataRow.Cells(dataRow.Cells.Count - 1) Is DataGridViewComboBoxCell Then
                    'Get the combo box cell value
                    comboBoxCell = dataRow.Cells(dataRow.Cells.Count - 1)
                    ' An empty UnitID cell throws here, and that exception is logged and rethrown
                    ' by the general handler.
                    unitID = dataRow.Cells("UnitID").Value.ToString()
                    ' The first "=" assigns and the second compares, so preferenceUnit records
                    ' whether this row uses the preference flow unit. If two preference units
                    ' shared an ID, the earlier check would win.
                    preferenceUnit = unitID = Preference.UnitSettingsField.FlowUnit.UnitID
                    If preferenceUnit Then
                        ChangeUnit(Preference.UnitSettingsField.FlowUnit, standardData, comboBoxCell)
                        Continue For
                    End If
                    preferenceUnit = unitID = Preference.UnitSettingsField.TemperatureUnit.UnitID
                    If preferenceUnit Then
                        ChangeUnit(Preference.UnitSettingsField.TemperatureUnit, standardData, comboBoxCell)
                        Continue For
                    End If
                    preferenceUnit = unitID = Preference.UnitSettingsField.VolumeUnit.UnitID
                    If preferenceUnit Then
                        ChangeUnit(Preference.UnitSettingsField.VolumeUnit, standardData, comboBoxCell)
                        Continue For
                    End If
                    preferenceUnit = unitID = Preference.UnitSettingsField.AirwayPressureUnit.UnitID
                    If preferenceUnit Then
                        ChangeUnit(Preference.UnitSettingsField.AirwayPressureUnit, standardData, comboBoxCell)
                        Continue For
                    End If
                    preferenceUnit = unitID = Preference.UnitSettingsField.LowPressureUnit.UnitID
                    If preferenceUnit Then
                        ChangeUnit(Preference.UnitSettingsField.LowPressureUnit, standardData, comboBoxCell)
                        Continue For
                    End If
                    preferenceUnit = unitID = Preference.UnitSettingsField.HighPressureUnit.UnitID
                    If preferenceUnit Then
                        ChangeUnit(Preference.UnitSettingsField.HighPressureUnit, standardData, comboBoxCell)
                        Continue For
                    End If
                    preferenceUnit = unitID = Preference.UnitSettingsField.BarometricPressureUnit.UnitID
                    If preferenceUnit Then
                        ChangeUnit(Preference.UnitSettingsField.BarometricPressureUnit, standardData, comboBoxCell)
                        Continue For
                    End If
                End If

            Next
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Used to populate units in the Standard grid to the parameter settings combo box column.
    ''' </summary>
    ''' <param name="rowValue">Selected unit value </param>
    ''' <param name="standard">Standard data grid</param>
    ''' <param name="parameterCell">Combo box cell in parameter data grid</param>
    Public Sub ChangeUnit(ByVal rowValue As Object, ByVal standard As Object, ByVal parameterCell As Object)
        ' Its parameters are Object, so Rows, UnitID and Value are resolved at run time. The
        ' standard argument must expose Rows of DataGridViewRow, and rowValue must have a UnitID
        ' member. Copies the selected value from the first standard row with a matching UnitID and
        ' a combo box in its last cell, then stops. If no row matches, parameterCell keeps its
        ' current value.
        Try
            Dim dataGridRowIndex As DataGridViewRow
            Dim comboBoxCell As DataGridViewComboBoxCell

            ' Loop thru the standard rows to fetch the updated values.
            For index As Integer = 0 To standard.Rows.Count - 1
                dataGridRowIndex = DirectCast(standard.Rows(index), DataGridViewRow)
                ' Standard grid comboBoxCell is always at the last index. Hence hardcoded index.
                If TypeOf dataGridRowIndex.Cells(dataGridRowIndex.Cells.Count - 1) Is DataGridViewComboBoxCell Then
                    comboBoxCell = DirectCast(dataGridRowIndex.Cells(dataGridRowIndex.Cells.Count - 1), DataGridViewComboBoxCell)
                    ' Update the data for the row with the same unit ID
                    If rowValue.UnitID = dataGridRowIndex.Cells("UnitID").Value.ToString() Then
                        ' Only the value is copied; the parameter cell's item list is not touched.
                        parameterCell.Value = comboBoxCell.Value
                        Exit For
                    End If
                End If
            Next
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Save the settings.
    ''' </summary>
    ''' <param name="xmlDocument">Xml document name</param>
    ''' <returns>The settings</returns>
    Public Function SaveSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As IXmlElement
        ' Grids are flushed for only one test type, checked in the order Full Breath, Leak Test,
        ' continuous flow. All three interface references, including any that are Nothing, are
        ' then handed to DataService together with Preference, and its result is returned.
        Try
            If FullBreathInterface IsNot Nothing Then
                SaveFBDataGrid()
                SaveFBStandardGrid()
                ' GetFBLastSettingValue returns a pair: element 1 holds the settings and element 0
                ' the key into ParameterList. When element 1 is Nothing, the list is left as the
                ' grid saved it. This step runs after SaveFBDataGrid so that it writes into the
                ' list just installed from the grid.
                If CustomSetupView.GetFBLastSettingValue()(1) IsNot Nothing Then
                    FullBreathInterface.ParameterSetting.ParameterList(CustomSetupView.GetFBLastSettingValue()(0)).Settings = CustomSetupView.GetFBLastSettingValue()(1)
                End If
            ElseIf LeakTestInterface IsNot Nothing Then
                SaveLTDataGrid()
            ElseIf ContinuousFlowTestInterface IsNot Nothing Then
                SaveCFDataGrid()
            End If

            ' These are assigned even when they are Nothing, so DataService always holds the
            ' presenter's current references before saving.
            DataService.FullBreathObject = FullBreathInterface
            DataService.LeakTestObject = LeakTestInterface
            DataService.ContinuousFlowObject = ContinuousFlowTestInterface
            DataService.PreferenceObject = Preference
            Return DataService.SaveSettings(xmlDocument)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when saving the template.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Exception
            LogError("Exception when saving the template.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Load the xml data.
    ''' </summary>
    ''' <param name="xmlElement">Xml element to load</param>
    Public Sub LoadSetting(ByVal xmlElement As IXmlElement)
        ' The current objects must be handed to DataService before LoadSettings so it has objects
        ' to fill. LoadControlsFromXml must come afterwards because it reads those objects back
        ' from DataService.
        Try
            DataService.FullBreathObject = FullBreathInterface
            DataService.LeakTestObject = LeakTestInterface
            DataService.ContinuousFlowObject = ContinuousFlowTestInterface
            DataService.PreferenceObject = Preference
            DataService.LoadSettings(xmlElement)
            LoadControlsFromXml()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when saving the template.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Exception
            LogError("Exception when saving the template.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Load Controls from XML file 
    ''' </summary>
    Public Sub LoadControlsFromXml()
        Try
            ' Nothing is loaded when Preference is Nothing. When it is set, Preference is replaced
            ' by DataService's object first. Full Breath takes priority over Leak Test. When only
            ' the continuous-flow interface is set, only Preference is refreshed.
            If Preference IsNot Nothing Then
                Preference = DataService.PreferenceObject
                If FullBreathInterface IsNot Nothing Then
                    ' Replaced before the Load helpers run, because they read FullBreathInterface
                    ' and Preference rather than DataService.
                    FullBreathInterface = DataService.FullBreathObject

                    'Test Settings
                    LoadFBTestSettingFromXml()

                    LoadFBParameterSettingFromXml()
                    LoadFBDataGrid()
                    LoadFBStandardDataGrid()
                    LoadGasSettingFromXml()
                    LoadFBGraphSettingFromXml()
                    CustomSetupView.SkipButtonChecked = FullBreathInterface.TestGuideSetting.SkipButton.Checked
                    CustomSetupView.NAButtonChecked = FullBreathInterface.TestGuideSetting.NAButton.Checked
                    CustomSetupView.AutoAdvanceButtonChecked = FullBreathInterface.TestGuideSetting.AutoAdvaneButton.Checked
                    ' Cleared only at the end of the Full Breath branch; the Leak Test branch
                    ' leaves LoadingFromFile as it was.
                    CustomSetupView.LoadingFromFile = False
                ElseIf LeakTestInterface IsNot Nothing Then
                    ' The Leak Test helpers below read LeakTestInterface, so it must be swapped
                    ' for the loaded object first.
                    LeakTestInterface = DataService.LeakTestObject

                    LoadLTTestSettingFromXml()

                    LoadLTParameterSettings()
                    LoadLTGraphSettingsFromXml()
                    CustomSetupView.SkipButtonChecked = LeakTestInterface.TestGuideSetting.SkipButton.Checked
                    CustomSetupView.NAButtonChecked = LeakTestInterface.TestGuideSetting.NAButton.Checked
                    CustomSetupView.AutoAdvanceButtonChecked = LeakTestInterface.TestGuideSetting.AutoAdvaneButton.Checked
                End If

            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Exception
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Load the Full Breath Test Setting from the XML
    ''' </summary>
    Public Sub LoadFBTestSettingFromXml()
        ' Sets loadingXml to True only while the three duration fields are written. It is reset
        ' before the Indefinite box is set, so anything that reads the flag treats the Indefinite
        ' change as an ordinary one.
        Try
            loadingXml = True
            CustomSetupView.FBTestExecutionHours = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
            CustomSetupView.FBTestExecutionMinute = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
            CustomSetupView.FBTestExecutionSeconds = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
            loadingXml = False
            CustomSetupView.FBIndefiniteChecked = FullBreathInterface.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked
            ' IndefiniteClick runs only when the box is checked, so an unchecked Indefinite leaves
            ' the duration fields as loaded above.
            If CustomSetupView.FBIndefiniteChecked Then
                IndefiniteClick()
            End If
            ' Ports, thresholds, modes and tidal volume settings come from Preference's ventilator
            ' test settings, not from FullBreathInterface. The view therefore shows the shared
            ' VTPlus, VTMobile and VT305 preferences.
            CustomSetupView.SetFBFlowPortSelected(Preference.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue)
            CustomSetupView.SetFBPressurePortSelected(Preference.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue)
            CustomSetupView.SetFBVT305FlowPortSelected(Preference.VentilatorTestSettingsField.VT305.FlowPort.SetValue)
            ' If SetValue is a string, System.Convert parses it using the current culture and
            ' throws on text that is not a number.
            CustomSetupView.FBBreathDetectThresholdValue = System.Convert.ToDouble(Preference.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue)
            CustomSetupView.SetFBPlusBreathDetectionModeSelected(Preference.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue)
            CustomSetupView.SetFBPlusZeroModeSelected(Preference.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue)
            CustomSetupView.SetFBPlusTidalVolumeSelected(Preference.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue)
            CustomSetupView.SetFBMobileZeroModeSelected(Preference.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue)
            CustomSetupView.SetFBMobileZeroModeSelected(Preference.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue)
            CustomSetupView.SetFBMobileTidalVolumeSelected(Preference.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue)
            CustomSetupView.SetFBVT305ZeroModeSelected(Preference.VentilatorTestSettingsField.VT305.ZeroingMode.SetValue)
            CustomSetupView.SetFBVT305TidalVolumeSelected(Preference.VentilatorTestSettingsField.VT305.TidalVolume.SetValue)
            CustomSetupView.SetVT305FBPressurePortSelected(Preference.VentilatorTestSettingsField.VT305.PressurePort.SetValue)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As System.Exception
            LogError("Exception when loading the user control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub
End Class
