' Copies settings held by the full breath, leak test and continuous flow interface objects, plus
' the ventilator preferences, into the CustomSetupView. Several loaders search a list for the
' entry whose ID matches a stored default and give the view that entry's index, while the Store
' methods copy single values across. LoadDefaultControlSetting overwrites view fields with the
' values of one predefined type. LoadCFControls fills the list view once and then calls the other
' continuous flow loaders in a fixed order. Every method logs any exception's stack trace through
' LogError and rethrows it, so callers still see the failure.
Imports System.Windows.Forms
Imports Common
Imports PlugInDTO
Imports PlugInBO
Imports AnsurTypeLib
Imports MyResources = Common.Resources

Partial Public Class CustomSetupPresenter

#Region "Members"

#End Region

#Region "Function"

#Region "Shared Function "

#End Region

#Region "Public Function"

    'Private FB Function

    ''' <summary>
    ''' Load the full breath parameter xml settings from teh xml file.
    ''' </summary>
    Public Sub LoadFBParameterSettingFromXml()
        ' Three blocks each look up the position of a stored default ID in its list and pass that
        ' position to the view. For example, with PrefTypeID IDs {1, 2, 3} and DefaultValue 2, the
        ' loop stops at i = 1 and the view gets index 1. When nothing matches, ucIndex stays 0 and
        ' the first entry is selected. When a list is empty, its view property is not set at all.
        Try

            ' maxUcBound is reused to hold the length of each of the three lists in turn.
            Dim maxUcBound As Integer
            Dim ucIndex As Integer = 0

            '==========Start load the predefined type
            maxUcBound = FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID.Length

            If maxUcBound > 0 Then
                For i = 0 To maxUcBound - 1
                    If FullBreathInterface.ParameterSetting.PredefinedSetting.DefaultValue = FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).ParamID Then
                        ucIndex = i
                        Exit For
                    End If
                Next i
                CustomSetupView.FBPredefinedSettingSelectedIndex = ucIndex
            End If
            '==========End load the predefined type

            ucIndex = 0

            '==========Start load the parameter view
            maxUcBound = FullBreathInterface.ParameterSetting.ParameterView.ParameterType.Length

            ' ucIndex was reset to 0 just above, so a missing parameter view default selects the
            ' first entry instead of reusing the predefined type's index.
            If maxUcBound > 0 Then
                For i = 0 To maxUcBound - 1
                    If FullBreathInterface.ParameterSetting.ParameterView.DefaultValue = FullBreathInterface.ParameterSetting.ParameterView.ParameterType(i).ParamID Then
                        ucIndex = i
                        Exit For
                    End If
                Next
                CustomSetupView.FBParameterViewSelectedIndex = ucIndex
            End If
            '==========End load the parameter view

            ucIndex = 0

            '==========Start load the limits apply to
            maxUcBound = FullBreathInterface.ParameterSetting.LimitsApply.ApplyTo.Length

            If maxUcBound > 0 Then
                For i = 0 To maxUcBound - 1
                    ' The limits list matches its Value against each entry's id, not a
                    ' DefaultValue against a ParamID as the two lists above do.
                    If FullBreathInterface.ParameterSetting.LimitsApply.Value = FullBreathInterface.ParameterSetting.LimitsApply.ApplyTo(i).id Then
                        ucIndex = i
                        Exit For
                    End If
                Next
                CustomSetupView.FBLimitsApplyToSelectedIndex = ucIndex
            End If
            '==========End load the limits apply to
        Catch gae As GasFlowAnalyzerException
            ' Each handler logs the stack trace as an error and uses a bare Throw, which keeps the
            ' original exception and its stack for the caller. All three handlers log the same
            ' message.
            LogError("Exception when loading the user control.", gae.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Load the FB test standard data grid xml settings from teh xml file.
    ''' </summary>
    Public Sub LoadFBStandardDataGridFromXml()
        Dim standardParaUnit As BindingSource
        Dim paraUnitColumn As DataGridViewComboBoxColumn

        Try
            ' The unit list is bound through a BindingSource, and the view gets the source before
            ' the column. No DataSource is set on the combo box column in this method, only its
            ' header and name.
            standardParaUnit = New BindingSource()
            paraUnitColumn = New DataGridViewComboBoxColumn()

            'Combobox column- Unit
            standardParaUnit.DataSource = FullBreathInterface.ParameterSetting.StandardList
            ' StandardList becomes the data behind the binding. Any change to that list therefore
            ' reaches the view through this BindingSource.
            CustomSetupView.LoadFBStandardParameterUnit(standardParaUnit)
            paraUnitColumn.HeaderText = "Unit"
            paraUnitColumn.Name = "Unit"
            CustomSetupView.LoadFBStandardDataGridColumn(paraUnitColumn)

        Catch gae As GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gae.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    'Private LT Function

    ''' <summary>
    ''' Load the Leak test xml settings from teh xml file.
    ''' </summary>
    Public Sub LoadLTTestSettingFromXml()
        Try
            ' loadingXml is True only around the three duration text assignments. It is set back
            ' to False before the Indefinite checkbox is set, so code reading the flag sees True
            ' for these writes alone.
            loadingXml = True

            '==========Start load the indefinite
            CustomSetupView.LTTestExecutionHoursValue = CStr(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue)
            CustomSetupView.LTTestExecutionMinuteValue = CStr(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue)
            CustomSetupView.LTTestExecutionSecondsValue = CStr(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue)
            loadingXml = False

            ' The checkbox mirrors the stored Indefinite state. IndefiniteClick runs only when it
            ' is checked, so an unchecked state triggers no extra handling.
            CustomSetupView.LTIndefiniteChecked = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked
            If CustomSetupView.LTIndefiniteChecked Then IndefiniteClick()
            '==========End load the indefinite

            '==========Start load the port selection
            'LT- Pressure Port
            CustomSetupView.SetLTPressurePortSelected(Preference.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue)
            ' The pressure port selections come from the Preference ventilator settings for VTPlus
            ' and VT305, not from LeakTestInterface.
            CustomSetupView.SetVT305LTPressurePortSelected(Preference.VentilatorTestSettingsField.VT305.PressurePort.SetValue)
            '==========End load the port selection
        Catch gae As GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gae.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    'Private Full Breath utilities

    ''' <summary>
    ''' FlowPortChanged
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FlowPortChanged()
        Dim FlowPortItemSelected As KeyValuePair(Of Integer, String)
        Try
            Dim itemSelected As Object = CustomSetupView.FBFlowPortSelected
            ' A missing selection becomes the default KeyValuePair, whose Key is 0 and whose Value
            ' is Nothing. Comparisons against list IDs can then go ahead without a null check.
            FlowPortItemSelected = If(itemSelected Is Nothing, Nothing, CType(itemSelected, KeyValuePair(Of Integer, String)))
            For j As Integer = 0 To Preference.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                If FlowPortItemSelected.Key = Preference.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(j).ListValueID And CustomSetupView.TestId <> PlugInConstants.ContinuosFlowTestId Then
                End If
            Next

        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Breath Detection Changed
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub BreathDetectionChanged()
        Dim BDModeItemSelected As KeyValuePair(Of Integer, String)
        Try
            Dim itemSelected As Object = CustomSetupView.FBPlusBreathDetectionModeSelected
            ' Same conversion as in FlowPortChanged. A missing selection gives Key 0.
            BDModeItemSelected = If(itemSelected Is Nothing, Nothing, CType(itemSelected, KeyValuePair(Of Integer, String)))
            ' Finds the first breath detection mode whose ListValueID equals the selected key and
            ' copies its TidalEnabled flag to the view. When no mode matches, the view's tidal
            ' setting is left as it was.
            For i As Integer = 0 To Preference.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue.Length - 1
                If BDModeItemSelected.Key = Preference.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue(i).ListValueID Then
                    CustomSetupView.FBPlusTidalEnable = Preference.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue(i).TidalEnabled
                    Exit For
                End If
            Next i

        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Change the LT compliance label unit base on the current pressure unit.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetComplianceUnit(ByVal pressureUnit As String)
        Try
            Dim compliantValue As String

            ' Keeps the label up to and including the first "/" and appends the new unit. For
            ' example, "mL/cmH2O" with "mbar" gives "mL/mbar". Without a "/", IndexOf returns -1,
            ' Substring(0, 0) is empty, and the label becomes just the unit. Ordinal comparison
            ' avoids culture-specific matching.
            Dim index As Integer = CustomSetupView.LTSystemCompliantUnitLabel.IndexOf("/", StringComparison.Ordinal)
            compliantValue = CustomSetupView.LTSystemCompliantUnitLabel.Substring(0, index + 1)
            compliantValue = compliantValue + pressureUnit
            CustomSetupView.LTSystemCompliantUnitLabel = compliantValue

        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stroes the default BD-Threshold from the xml file.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StoreDefaultBreathDetectThreshold()
        Try
            ' There is no Exit For, so every flow port with the selected ID writes its
            ' DefaultThresholdValue in turn. If IDs repeat, the last match wins. When none match,
            ' the threshold is not changed.
            For j As Integer = 0 To Preference.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                If CustomSetupView.FBFlowPortSelected.Key = Preference.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(j).ListValueID Then
                    CustomSetupView.FBBreathDetectThresholdValue = Preference.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(j).DefaultThresholdValue
                End If
            Next

        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stroes the default Breath-To-Stack from the xml file.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StoreBreathToStack()
        Try
            ' Copies the stacked graph BreathToStack value into the view as it is stored.
            CustomSetupView.FBBreathToStackValue = FullBreathInterface.GraphSettings.StackedSetting.BreathToStack.Value

        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stroes the default No of Breath from the xml file.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StoreNoOfBreath()
        Try
            ' When FullBreathInterface is Nothing, the view keeps its current breath count.
            ' Otherwise the stored count is converted to text with CStr.
            If Not FullBreathInterface Is Nothing Then
                CustomSetupView.FBBreathValue = CStr(FullBreathInterface.GraphSettings.TrendGraphSetting.NoOfBreath.Value)
            End If

        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    'Private Leak Test Utilities
    ''' <summary>
    ''' Stores the Compliance from the xml file.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StoreCompliance()
        Try
            ' When LeakTestInterface is Nothing, the view keeps its current compliance value.
            If Not LeakTestInterface Is Nothing Then
                CustomSetupView.LTSystemCompliantValue = LeakTestInterface.TestSettings.DeviceSetting.Compliance.Value
            End If
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Load the control setting according to the predefined type
    ''' </summary>
    ''' <param name="predefinedIndex">The current selected predefined type</param>
    ''' <remarks></remarks>
    Public Sub LoadDefaultControlSetting(predefinedIndex As KeyValuePair(Of Integer, String))
        Try

            ' Every predefined type is checked, with no early exit, so each entry whose ParamID
            ' matches the key is applied in list order. ParamID goes through CDbl and the Integer
            ' key is widened to Double for the comparison. A ParamID that cannot be converted
            ' throws and ends up in the generic handler.
            For i As Integer = 0 To FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID.Length - 1
                If predefinedIndex.Key = CDbl(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).ParamID) Then

                    'Breath Detection
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).BreathDetection <> Nothing) Then
                        ' Each field is applied only when it is not equal to Nothing. In Visual
                        ' Basic, comparing a numeric value with Nothing compares it with 0, and
                        ' comparing a string compares it with "". So a zero or empty field counts
                        ' as unset, and the view keeps its current value for it.
                        Me.CustomSetupView.SetFBPlusBreathDetectionModeSelected(CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).BreathDetection))
                    End If

                    'FlowPort
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).FlowPort <> Nothing) Then
                        Me.CustomSetupView.SetFBFlowPortSelected(CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).FlowPort))
                    End If

                    'PressurePort
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).PressurePort <> Nothing) Then
                        Me.CustomSetupView.SetFBPressurePortSelected(CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).PressurePort))
                    End If

                    'TrendTimeHours
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).TrendTimeHours <> Nothing) Then
                        Me.CustomSetupView.FBTrendPeriodChecked = True
                        ' Any of hours, minutes or seconds being set turns on the trend period
                        ' checkbox, and parts that are not set keep their old text. For example,
                        ' hours 1 and minutes 0 give hours "1" with the minutes text unchanged.
                        ' CInt rounds to even when the value has a fraction, so 2.5 becomes 2.
                        Me.CustomSetupView.FBTrendHoursValue = CStr(CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).TrendTimeHours))
                    End If

                    'TrendTimeMinutes
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).TrendTimeMinutes <> Nothing) Then
                        Me.CustomSetupView.FBTrendPeriodChecked = True
                        Me.CustomSetupView.FBTrendMinutesValue = CStr(CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).TrendTimeMinutes))
                    End If

                    'TrendTimeSeconds
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).TrendTimeSeconds <> Nothing) Then
                        Me.CustomSetupView.FBTrendPeriodChecked = True
                        Me.CustomSetupView.FBTrendSecondsValue = CStr(CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).TrendTimeSeconds))
                    End If

                    'SamplingPeriodMinutes
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).SamplingPeriodMinute <> Nothing) Then
                        Me.CustomSetupView.FBSamplingPeriodChecked = True
                        ' The sampling period follows the same rule as the trend period. Either
                        ' the minute or the seconds value turns the checkbox on, and each part is
                        ' written only when it is non-zero.
                        Me.CustomSetupView.FBSamplingMinutesValue = CStr(CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).SamplingPeriodMinute))
                    End If

                    'SamplingPeriodSeconds
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).SamplingPeriodSeconds <> Nothing) Then
                        Me.CustomSetupView.FBSamplingPeriodChecked = True
                        Me.CustomSetupView.FBSamplingSecondsValue = CStr(CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).SamplingPeriodSeconds))
                    End If

                    'BreathToStack
                    If (FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).BreathToStack <> Nothing) Then
                        Me.CustomSetupView.FBBreathToStackCheck = True
                        ' Setting BreathToStack ticks its checkbox and stores the value rounded by
                        ' CInt.
                        Me.CustomSetupView.FBBreathToStackValue = CInt(FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID(i).BreathToStack)
                    End If

                End If
            Next i

        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the user control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Load the CF List View
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadCFControls()
        Try
            Dim loadToIndex As Integer
            ' A missing interface is turned into a GasFlowAnalyzerException. The first handler
            ' below logs and rethrows it like any other failure.
            If ContinuousFlowTestInterface Is Nothing Then
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If

            ' The item count is read once and used as the loop bound for filling the list.
            loadToIndex = ContinuousFlowTestInterface.GetListItem.Length
            ' The list is filled only while the view holds no items. A repeat call therefore
            ' neither duplicates entries nor reruns the setting loaders below.
            If Me.CustomSetupView.ListItemCount = 0 Then

                ' List View Drop Down
                For i As Integer = 0 To loadToIndex - 1
                    ' Each entry's key is the item ID, and its text is the display name passed
                    ' through Translate.
                    Me.CustomSetupView.LoadListItem(New KeyValuePair(Of Integer, String)(ContinuousFlowTestInterface.GetListItem(i).ID, Translate(ContinuousFlowTestInterface.GetListItem(i).DisplayName)))
                Next i

                ' Show First Item
                If Me.CustomSetupView.ListItemCount > 0 Then Me.CustomSetupView.ListSelectedIndex = 0
                ' These loaders run after the first list item has been selected, in this order:
                ' snapshot options, test settings, parameter settings, graph settings, test guide
                ' settings, then gas settings.
                LoadingAutomaticSnapshotOptions()
                LoadCFTestSettings()
                LoadCFParameterSettings()
                LoadCFGraphSettings()
                LoadCFTestGuideSettings()
                LoadGasSettings()
            End If

        Catch gae As GasFlowAnalyzerException
            LogError("Exception when loading the control.", gae.StackTrace, EnumMessageType.Error)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", comExp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the control.", exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


#End Region

#End Region

End Class
