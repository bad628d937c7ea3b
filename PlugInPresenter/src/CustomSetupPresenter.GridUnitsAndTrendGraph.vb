' Fills the unit drop-down cells of the test data grid and sets the state of the trend, sampling
' and breath controls for the custom test setup. LoadLTDataGridComboBox walks the grid rows for
' the leak test and hands the continuous flow test to LoadCFDataGridComboBox. Both build key/value
' items, with a unit name ID as the key and translated text as the value. Both read and overwrite
' SetValue on the unit objects held in Preference.UnitSettingsField, so a selection read from one
' row carries into later rows. The methods with a try block log the stack trace and rethrow.
Imports Common
Imports PlugInDTO
Imports PlugInBO
Imports System.Windows.Forms
Imports DeviceAccess

Partial Public Class CustomSetupPresenter

    ''' <summary>
    ''' Builds the unit choices for each leak test row and selects the row's saved unit. For the
    ''' continuous flow test it delegates to LoadCFDataGridComboBox; other test IDs do nothing.
    ''' </summary>
    Public Sub LoadLTDataGridComboBox()

        Try

            Dim CurrentTextId As Integer = 0

            Dim language As String = ""

            If CustomSetupView.TestId = PlugInConstants.LeakTestId Then

                For Each item As DataGridViewRow In CustomSetupView.LTDataGrid.Rows

                    ' Only rows whose last cell is a combo box are filled; other rows are skipped.
                    If TypeOf (item.Cells(item.Cells.Count - 1)) Is DataGridViewComboBoxCell Then
                        Dim unitCell As DataGridViewComboBoxCell = DirectCast(item.Cells(item.Cells.Count - 1), DataGridViewComboBoxCell)

                        ' UnitID holds a unit ID that may be followed by ';'-separated suffix
                        ' parts. A Nothing value throws here, which is then logged and rethrown.
                        Dim unitList As String() = item.Cells("UnitID").Value.ToString().Split(";"c)

                        ' For a multi-part ID, only the airway pressure unit is handled; other
                        ' multi-part IDs leave the cell empty.
                        If unitList.Length > 1 Then

                            CurrentTextId = 0
                            ' Declared as Object, so UnitID, UnitName and SetValue are resolved
                            ' late, at run time.
                            Dim unit As Object = Preference.UnitSettingsField.AirwayPressureUnit
                            ' Contains is a substring test on the whole UnitID text, not an
                            ' equality test on its first part.
                            If item.Cells("UnitID").Value.ToString().Contains(unit.UnitID) Then

                                unitCell.DisplayMember = "Value"
                                unitCell.ValueMember = "Key"


                                For j As Integer = 0 To unit.UnitName.Length - 1


                                    ' The first part is replaced by each unit name and the
                                    ' translated suffixes are appended. For example, parts
                                    ' ["P","B","C"] give Translate(name) + Translate("B") +
                                    ' Translate("C").
                                    language = Translate(unit.UnitName(j).DisplayName)

                                    For i As Integer = 1 To unitList.Length - 1
                                        language = language + Translate(unitList(i))
                                    Next

                                    unitCell.Items.Add(New KeyValuePair(Of Integer, String)(unit.UnitName(j).UnitNameID, language))


                                    ' A nonzero UnitSelectedID on the row overrides the shared
                                    ' SetValue. Zero leaves the preference value in place.
                                    If Not (item.Cells("UnitSelectedID").Value = unit.SetValue) Then


                                        If Not (item.Cells("UnitSelectedID").Value = 0) Then
                                            unit.SetValue = item.Cells("UnitSelectedID").Value
                                        End If

                                    End If


                                    ' Remembers the position of the item whose ID equals SetValue
                                    ' so it can be selected after the loop.
                                    If unit.SetValue = unit.UnitName(j).UnitNameID Then
                                        CurrentTextId = j
                                    End If

                                Next
                                Dim unitKeyValuePair As KeyValuePair(Of Integer, String)
                                ' If no unit name matched, CurrentTextId is still 0 and the first
                                ' item is selected. The cell Value is set to the Key because
                                ' ValueMember is "Key".
                                unitKeyValuePair = DirectCast(unitCell.Items(CurrentTextId), KeyValuePair(Of Integer, String))
                                unitCell.Value = unitKeyValuePair.Key


                            End If


                        Else

                            ' In the single-part case this loop runs once, comparing the whole
                            ' UnitID with the airway pressure unit ID for equality.
                            For unitIndex As Integer = 0 To unitList.Length - 1
                                Dim unit As Object = Preference.UnitSettingsField.AirwayPressureUnit
                                If unitList(unitIndex) = unit.UnitID Then

                                    unitCell.DisplayMember = "Value"
                                    unitCell.ValueMember = "Key"


                                    For j As Integer = 0 To unit.UnitName.Length - 1


                                        unitCell.Items.Add(New KeyValuePair(Of Integer, String)(unit.UnitName(j).UnitNameID, Translate(unit.UnitName(j).DisplayName)))


                                        If Not (item.Cells("UnitSelectedID").Value = unit.SetValue) Then


                                            If Not (item.Cells("UnitSelectedID").Value = 0) Then
                                                unit.SetValue = item.Cells("UnitSelectedID").Value
                                            End If


                                        End If


                                        If unit.SetValue = unit.UnitName(j).UnitNameID Then
                                            CurrentTextId = j

                                        End If

                                    Next
                                    Dim unitKeyValuePair As KeyValuePair(Of Integer, String)
                                    unitKeyValuePair = DirectCast(unitCell.Items(CurrentTextId), KeyValuePair(Of Integer, String))
                                    unitCell.Value = unitKeyValuePair.Key

                                Else
                                    ' An unrecognized unit gets one item with the fixed key 100
                                    ' and its translated ID as text, so the cell shows the text
                                    ' with no other choice.
                                    unitCell.DisplayMember = "Value"
                                    unitCell.ValueMember = "Key"
                                    CurrentTextId = 0

                                    unitCell.Items.Add(New KeyValuePair(Of Integer, String)(100, Translate(item.Cells("UnitID").Value.ToString())))

                                    Dim unitKeyValuePair As KeyValuePair(Of Integer, String)
                                    unitKeyValuePair = DirectCast(unitCell.Items(CurrentTextId), KeyValuePair(Of Integer, String))
                                    unitCell.Value = unitKeyValuePair.Key

                                End If
                            Next

                        End If

                    End If


                Next

            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then

                ' The leak test and continuous flow test use the same grid, LTDataGrid.
                LoadCFDataGridComboBox()

            End If


        Catch icoex As GasFlowAnalyzerException
            ' Throw with no argument keeps the original stack after logging.
            LogError("Exception when loading the control.", icoex.StackTrace, EnumMessageType.Error)
            Throw
        Catch comex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", comex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Like the leak test path, but it matches the flow unit by exact UnitID equality and has no
    ''' ';' suffix handling. It has no try block, so its exceptions reach the caller, which is
    ''' LoadLTDataGridComboBox's handler when called from there.
    ''' </summary>
    Public Sub LoadCFDataGridComboBox()

        Dim CurrentTextId As Integer = 0

        Dim language As String = ""
        For i As Integer = 0 To CustomSetupView.LTDataGrid.Rows.Count - 1

            With CustomSetupView.LTDataGrid.Rows(i)


                If TypeOf (.Cells(.Cells.Count - 1)) Is DataGridViewComboBoxCell Then
                    Dim unitCell As DataGridViewComboBoxCell = DirectCast(.Cells(.Cells.Count - 1), DataGridViewComboBoxCell)

                    If .Cells("UnitID").Value.ToString = Preference.UnitSettingsField.FlowUnit.UnitID Then

                        Dim unit As Object = Preference.UnitSettingsField.FlowUnit

                        unitCell.DisplayMember = "Value"
                        unitCell.ValueMember = "Key"


                        For j As Integer = 0 To unit.UnitName.Length - 1


                            unitCell.Items.Add(New KeyValuePair(Of Integer, String)(unit.UnitName(j).UnitNameID, Translate(unit.UnitName(j).DisplayName)))


                            ' A nonzero saved row selection overwrites the shared flow unit
                            ' SetValue before it is compared below.
                            If Not (.Cells("UnitSelectedID").Value = unit.SetValue) Then


                                If Not (.Cells("UnitSelectedID").Value = 0) Then
                                    unit.SetValue = .Cells("UnitSelectedID").Value
                                End If


                            End If


                            If unit.SetValue = unit.UnitName(j).UnitNameID Then
                                CurrentTextId = j

                            End If

                        Next
                        Dim unitKeyValuePair As KeyValuePair(Of Integer, String)
                        ' With no matching unit name ID, the first item is selected.
                        unitKeyValuePair = DirectCast(unitCell.Items(CurrentTextId), KeyValuePair(Of Integer, String))
                        unitCell.Value = unitKeyValuePair.Key


                    Else
                        unitCell.DisplayMember = "Value"
                        unitCell.ValueMember = "Key"
                        CurrentTextId = 0

                        ' An unmatched unit gets a single item with key 100 holding its translated
                        ' ID.
                        unitCell.Items.Add(New KeyValuePair(Of Integer, String)(100, Translate(.Cells("UnitID").Value.ToString)))

                        Dim unitKeyValuePair As KeyValuePair(Of Integer, String)
                        unitKeyValuePair = DirectCast(unitCell.Items(CurrentTextId), KeyValuePair(Of Integer, String))
                        unitCell.Value = unitKeyValuePair.Key


                    End If

                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' If at least one item is checked, every item in the list is set to Unchecked. With nothing
    ''' checked, the list is left as it is.
    ''' </summary>
    Public Sub SingleItemChecked(ByVal checklist As CheckedListBox)
        Try

            If checklist.CheckedItems.Count < 1 Then

            Else
                For i As Integer = 0 To checklist.Items.Count - 1

                    checklist.SetItemCheckState(i, CheckState.Unchecked)

                Next

            End If

        Catch icoex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", icoex.StackTrace, EnumMessageType.Error)
            Throw
        Catch comex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", comex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Sets the enabled state of the trend, sampling and breath controls from their checkboxes for
    ''' the full-breath, leak and continuous flow tests.
    ''' </summary>
    Public Sub TrendGraphEnable(ByVal enabled As Boolean)


        Try

            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then

                ' Both branches make the same calls, so each control's enabled state follows its
                ' own checkbox whatever the argument is.
                If enabled Then

                    CustomSetupView.FBSamplingPeriodEnabled(CustomSetupView.FBSamplingPeriodChecked)
                    CustomSetupView.FBBreathEnabled(CustomSetupView.FBBreathChecked)
                    CustomSetupView.FBTrendPeriodEnabled(CustomSetupView.FBTrendPeriodChecked)

                Else

                    CustomSetupView.FBSamplingPeriodEnabled(CustomSetupView.FBSamplingPeriodChecked)
                    CustomSetupView.FBBreathEnabled(CustomSetupView.FBBreathChecked)
                    CustomSetupView.FBTrendPeriodEnabled(CustomSetupView.FBTrendPeriodChecked)

                End If

                ' Only while XML is loading are the sampling and breath checkboxes and their
                ' enable flags forced to the argument. This runs after the Enabled calls above, so
                ' those calls used the previous checked states. The trend period checkbox is not
                ' changed here.
                If loadingXml = True Then

                    CustomSetupView.FBSamplingPeriodChecked = enabled

                    CustomSetupView.FBBreathChecked = enabled

                    CustomSetupView.FBSamplingPeriodEnable = enabled
                    CustomSetupView.FBBreathEnable = enabled

                End If

            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Or CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then

                ' For leak and flow tests the trend period control follows its checkbox, and the
                ' sampling period is always left checked.
                CustomSetupView.LTTrendPeriodEnabled(CustomSetupView.LTTrendPeriodChecked)

                CustomSetupView.LTSamplingPeriodChecked = True

            End If


        Catch icoex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", icoex.StackTrace, EnumMessageType.Error)
            Throw
        Catch comex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", comex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Compared after Translate, so the test matches the translated text shown in the predefined
    ''' list.
    ''' </summary>
    Const ReservePredefinedParameter As String = "20519::Stacked Volume Test"


    ''' <summary>
    ''' Maps a predefined parameter pair to a position in the parameter view list. It stores that
    ''' position as the view's selected index and stores the key as the predefined default.
    ''' </summary>
    Public Sub MapParameterView(ByVal predefinedIndex As KeyValuePair(Of Integer, String))


        Try

            Dim CurrentTextId As Integer = 0


            Dim parameterView As Object
            parameterView = FullBreathInterface.ParameterSetting.ParameterView
            For ParameterIndex As Integer = 0 To parameterView.ParameterType.Length - 1

                ' The first ParameterType whose MapParamID equals the key wins, and Exit For stops
                ' the search.
                If parameterView.ParameterType(ParameterIndex).MapParamID = predefinedIndex.Key Then

                    ' The stack check is only ever set to True here and is never cleared by this
                    ' method.
                    If predefinedIndex.Value.Contains(Translate(ReservePredefinedParameter)) Then
                        CustomSetupView.FBBreathToStackCheck = True
                    End If
                    CurrentTextId = ParameterIndex
                    Exit For

                End If

            Next

            ' With no matching MapParamID, index 0 is selected.
            CustomSetupView.FBParameterViewSelectedIndex = CurrentTextId

            ' The key is stored as text, so a key of 5 becomes "5".
            FullBreathInterface.ParameterSetting.PredefinedSetting.DefaultValue = CStr(predefinedIndex.Key)

        Catch icoex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", icoex.StackTrace, EnumMessageType.Error)
            Throw
        Catch comex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", comex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

End Class
