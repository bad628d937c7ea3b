Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Common
Imports PlugInDTO

Partial Public Class CustomSetupPresenter

    ''' <summary>
    ''' Seconds in one step of the view's duration sliders: they run in seconds, as UpdateDuration
    ''' sets them (TestDuration / 1) and the full-breath slider reads them (Value * 1).
    ''' </summary>
    Public ReadOnly Property OneMinute() As Integer
        Get
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Method called to load Full Breath Test's user control
    ''' </summary>
    Public Sub LoadFBControls()
        Try
            If FullBreathInterface Is Nothing Then
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If
            ' Loaded only while the list is empty, as for the other tests. The view's value
            ' events do not validate while the settings are being loaded.
            If CustomSetupView.ListItemCount = 0 Then
                loadingXml = True
                For iLoop As Integer = 0 To FullBreathInterface.GetListItem.Length - 1
                    CustomSetupView.LoadListItem(New KeyValuePair(Of Integer, String)(FullBreathInterface.GetListItem(iLoop).ID, Translate(FullBreathInterface.GetListItem(iLoop).DisplayName)))
                Next
                If CustomSetupView.ListItemCount > 0 Then CustomSetupView.ListSelectedIndex = 0
                LoadingAutomaticSnapshotOptions()
                LoadFBTestSettings()
                LoadFBParameterSettings()
                LoadFBGraphSettings()
                LoadFBTestGuideSettings()
                LoadGasSettings()
            End If
        Catch ex As GasFlowAnalyzerException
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
    ''' Loads the Full Breath test settings tab.
    ''' </summary>
    Public Sub LoadFBTestSettings()
        LoadFBTestSettingControls(FullBreathInterface.TestSettings)
    End Sub

    ''' <summary>
    ''' Loads the Continuous Flow test settings, which the view shows on the Full Breath test settings tab.
    ''' </summary>
    Public Sub LoadCFTestSettings()
        LoadFBTestSettingControls(ContinuousFlowTestInterface.TestSettings)
    End Sub

    ''' <summary>
    ''' Fills the Full Breath test settings tab (execution time and device settings) from the given
    ''' test settings and the preference.
    ''' </summary>
    Private Sub LoadFBTestSettingControls(ByVal testSettings As Object)
        Try
            Dim ventilator As Object = Preference.VentilatorTestSettingsField
            CustomSetupView.FBTestSettingLabel = Translate(testSettings.DisplayName)
            CustomSetupView.FBExecutionTimeLabel = Translate(testSettings.ExecutionTime.DisplayName)
            CustomSetupView.FBTestDurationLabel = Translate(testSettings.ExecutionTime.TestDuration.DisplayName)
            CustomSetupView.FBTestExecutionHoursLabel = Translate(testSettings.ExecutionTime.TestDuration.Hours.DisplayName)
            CustomSetupView.FBTestExecutionMinuteLabel = Translate(testSettings.ExecutionTime.TestDuration.Minutes.DisplayName)
            CustomSetupView.FBTestExecutionSecondsLabel = Translate(testSettings.ExecutionTime.TestDuration.Seconds.DisplayName)
            CustomSetupView.FBIndefiniteLabel = Translate(testSettings.ExecutionTime.TestDuration.Indefinite.DisplayName)
            CustomSetupView.FBDeviceSettingLabel = Translate(testSettings.DeviceSetting.DisplayName)

            CustomSetupView.FBTestExecutionHours = CStr(testSettings.ExecutionTime.TestDuration.Hours.SetValue)
            CustomSetupView.FBTestExecutionMinute = CStr(testSettings.ExecutionTime.TestDuration.Minutes.SetValue)
            CustomSetupView.FBTestExecutionSeconds = CStr(testSettings.ExecutionTime.TestDuration.Seconds.SetValue)
            CustomSetupView.FBIndefiniteChecked = testSettings.ExecutionTime.TestDuration.Indefinite.Checked
            If CustomSetupView.FBIndefiniteChecked Then
                IndefiniteClick()
            Else
                TestDuration = (CustomSetupView.FBTestExecutionHours * 60 * 60) + (CustomSetupView.FBTestExecutionMinute * 60) + CustomSetupView.FBTestExecutionSeconds
            End If

            CustomSetupView.FBPlusGroupLabel = Translate("21016::VT Plus")
            CustomSetupView.FBMobileGroupLabel = Translate("21017::VT Mobile")
            CustomSetupView.FB305GroupLabel = Translate("21018::VT 305")
            CustomSetupView.FBPressurePortLabel = Translate(ventilator.VTPlus.PressurePort.DisplayName)
            CustomSetupView.FBVT305FBPressurePortLabel = Translate(ventilator.VT305.PressurePort.DisplayName)
            LoadPressurePort()

            CustomSetupView.FBFlowPortLabel = Translate(ventilator.VTPlus.FlowPort.DisplayName)
            For i As Integer = 0 To ventilator.VTPlus.FlowPort.ListValue.Length - 1
                CustomSetupView.LoadFBFlowPortItem(New KeyValuePair(Of Integer, String)(ventilator.VTPlus.FlowPort.ListValue(i).ListValueID, Translate(ventilator.VTPlus.FlowPort.ListValue(i).DisplayName)), ventilator.VTPlus.FlowPort.ListValue(i).ListValueID = ventilator.VTPlus.FlowPort.SetValue)
            Next
            ' VT305 shows only its first flow port, as for its zero mode and tidal volume.
            CustomSetupView.FBVT305FlowPortLabel = Translate(ventilator.VT305.FlowPort.DisplayName)
            CustomSetupView.LoadFBVT305FlowPortItem(Translate(ventilator.VT305.FlowPort.ListValue(0).DisplayName), True)

            CustomSetupView.FBPlusZeroModeLabel = Translate(ventilator.VTPlus.ZeroingMode.DisplayName)
            CustomSetupView.FBMobileZeroModeLabel = Translate(ventilator.VTMobile.ZeroingMode.DisplayName)
            CustomSetupView.FBVT305ZeroModeLabel = Translate(ventilator.VT305.ZeroingMode.DisplayName)
            LoadFBZeroMode()
            CustomSetupView.FBPlusTidalVolumeLabel = Translate(ventilator.VTPlus.TidalVolume.DisplayName)
            CustomSetupView.FBMobileTidalVolumeLabel = Translate(ventilator.VTMobile.TidalVolume.DisplayName)
            CustomSetupView.FBVT305TidalVolumeLabel = Translate(ventilator.VT305.TidalVolume.DisplayName)
            LoadTidalVolume()
            CustomSetupView.FBPlusBreathDetectionModeLabel = Translate(ventilator.VTPlus.BreathDetectMode.DisplayName)
            LoadBreathDetectionMode()

            With ventilator.VTPlus.BreathDetectThreshold
                CustomSetupView.FBBreathDetectThresholdLabel = Translate(.DisplayName)
                CustomSetupView.FBBreathDetectThresholdUnitName = Translate(.UnitName)
                CustomSetupView.FBBreathDetectThresholdMinimumValue = CDbl(.MinValue)
                CustomSetupView.FBBreathDetectThresholdMaximumValue = CDbl(.MaxValue)
                CustomSetupView.FBBreathDetectThresholdDecimalValue = CDbl(.NoofDecimals)
                CustomSetupView.FBBreathDetectThresholdIncrement = CDbl(.Resolution)
                CustomSetupView.FBBreathDetectThresholdValue = CDbl(.SetValue)
            End With
        Catch ex As GasFlowAnalyzerException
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
    ''' Loads the Leak Test parameter settings tab: the system compliance, the parameter grid and
    ''' the limits options.
    ''' </summary>
    Public Sub LoadLTParameterSettings()
        Try
            If LeakTestInterface Is Nothing Then
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If
            Dim parameterDetails As New List(Of ParameterDetails)
            Dim gridBindingSource As New BindingSource
            Dim unit As New DataGridViewComboBoxColumn

            CustomSetupView.LTParameterSettingLabel = Translate(LeakTestInterface.ParameterSetting.DisplayName)
            CustomSetupView.LTLimitsApplyLabel = Translate(LeakTestInterface.ParameterSetting.LimitsApply.DisplayName)
            With LeakTestInterface.TestSettings.DeviceSetting.Compliance
                CustomSetupView.LTSystemCompliantLabel = Translate(.DisplayName)
                CustomSetupView.LTSystemCompliantUnitLabel = Translate(.UnitName)
                CustomSetupView.LTSystemCompliantMinimum = .MinimumValue
                CustomSetupView.LTSystemCompliantMaximum = .MaximumValue
                CustomSetupView.LTSystemCompliantIncrement = .Resolution
                CustomSetupView.LTSystemCompliantDecimalPlaces = .NoOfDecimal
            End With
            StoreCompliance()

            ' The grid gets copies with translated names, as for the other tests' grids.
            For Each stored As ParameterDetails In LeakTestInterface.ParameterSetting.ParameterList.ParameterDetails
                parameterDetails.Add(New ParameterDetails With {.ParamID = stored.ParamID, .MapParamID = stored.MapParamID, .Checked = stored.Checked, .DisplayName = Translate(stored.DisplayName), .Settings = stored.Settings, .KeyName = stored.KeyName, .UnitID = stored.UnitID, .UnitSelectedID = stored.UnitSelectedID})
            Next
            unit.HeaderText = Translate("20920 :: Unit")
            unit.Name = "Unit"
            gridBindingSource.DataSource = parameterDetails
            CustomSetupView.LoadLTDataGridItem(gridBindingSource)
            CustomSetupView.LoadLTDataGridColum(unit)
            LoadingLimitsApplyOptions()
        Catch ex As GasFlowAnalyzerException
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
    ''' Loads the Full Breath graph settings tab.
    ''' </summary>
    Public Sub LoadFBGraphSettings()
        Try
            Dim graphSettings As Object = FullBreathInterface.GraphSettings
            CustomSetupView.FBGraphSettingLabel = Translate(graphSettings.DisplayName)
            CustomSetupView.FBStackedVolumeLabel = Translate(graphSettings.StackedSetting.DisplayName)
            CustomSetupView.FBBreathToStackLabel = Translate(graphSettings.StackedSetting.BreathToStack.DisplayName)
            CustomSetupView.FBBreathToStackMinimumValue = graphSettings.StackedSetting.BreathToStack.MinimumValue
            CustomSetupView.FBBreathToStackMaximumValue = graphSettings.StackedSetting.BreathToStack.MaximumValue
            CustomSetupView.FBStackCalculatedLabel = Translate(graphSettings.StackedSetting.StackVolumeApply.DisplayName)
            LoadingStackVolumeOptions()
            CustomSetupView.FBAutomaticSnapshotLabel = Translate(graphSettings.SnapShotSetting.AutomaticSnapShot.DisplayName)
            With graphSettings.TrendGraphSetting
                CustomSetupView.FBTrendGraphSettingLabel = Translate(.DisplayName)
                CustomSetupView.FBTrendGraphLabel = Translate(.TrendGraph.DisplayName)
                CustomSetupView.FBSamplingPeriodLabel = Translate(.SamplingPeriod.DisplayName)
                CustomSetupView.FBSamplingMinutesLabel = Translate(.SamplingPeriod.Minute.DisplayName)
                CustomSetupView.FBSamplingSecondsLabel = Translate(.SamplingPeriod.Seconds.DisplayName)
                CustomSetupView.FBTrendPeriodLabel = Translate(.TrendPeriod.DisplayName)
                CustomSetupView.FBTrendHoursLabel = Translate(.TrendPeriod.Hours.DisplayName)
                CustomSetupView.FBTrendMinutesLabel = Translate(.TrendPeriod.Minutes.DisplayName)
                CustomSetupView.FBTrendSecondsLabel = Translate(.TrendPeriod.Seconds.DisplayName)
                CustomSetupView.FBBreathLabel = Translate(.NoOfBreath.DisplayName)
                CustomSetupView.FBBreathMinimumValue = .NoOfBreath.MinimumValue
                CustomSetupView.FBBreathMaximumValue = .NoOfBreath.MaximumValue
            End With
            ' The values, as when a template is loaded.
            LoadFBGraphSettingFromXml()
            TrendGraphEnable(CustomSetupView.FBTrendGraphChecked)
        Catch ex As GasFlowAnalyzerException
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
    ''' Loads the Leak Test graph settings tab.
    ''' </summary>
    Public Sub LoadLTGraphSettings()
        LoadLTGraphSettingControls(LeakTestInterface.GraphSettings)
        LoadingAutomaticSnapshotOptions()
    End Sub

    ''' <summary>
    ''' Loads the Continuous Flow graph settings, which the view shows on the Leak Test graph settings tab.
    ''' </summary>
    Public Sub LoadCFGraphSettings()
        LoadLTGraphSettingControls(ContinuousFlowTestInterface.GraphSettings)
    End Sub

    ''' <summary>
    ''' Fills the Leak Test graph settings tab from the given graph settings.
    ''' </summary>
    Private Sub LoadLTGraphSettingControls(ByVal graphSettings As Object)
        Try
            ' Validation is skipped while the values below are written.
            loadingXml = True
            CustomSetupView.LTGraphSettingLabel = Translate(graphSettings.DisplayName)
            CustomSetupView.LTAutomaticSnapshotLabel = Translate(graphSettings.SnapShotSetting.AutomaticSnapShot.DisplayName)
            CustomSetupView.LTAutomaticSnapshotChecked = graphSettings.SnapShotSetting.AutomaticSnapShot.Enable
            With graphSettings.TrendGraphSetting
                CustomSetupView.LTTrendGraphSettingLabel = Translate(.DisplayName)
                CustomSetupView.LTTrendGraphLabel = Translate(.TrendGraph.DisplayName)
                CustomSetupView.LTTrendGraphChecked = .TrendGraph.Enable
                CustomSetupView.LTTrendPeriodLabel = Translate(.TrendPeriod.DisplayName)
                CustomSetupView.LTTrendHoursLabel = Translate(.TrendPeriod.Hours.DisplayName)
                CustomSetupView.LTTrendMinutesLabel = Translate(.TrendPeriod.Minutes.DisplayName)
                CustomSetupView.LTTrendSecondsLabel = Translate(.TrendPeriod.Seconds.DisplayName)
                CustomSetupView.LTTrendPeriodChecked = .TrendPeriod.Checked
                CustomSetupView.LTTrendSecondsValue = .TrendPeriod.Seconds.Value
                CustomSetupView.LTTrendMinutesValue = .TrendPeriod.Minutes.Value
                CustomSetupView.LTTrendHoursValue = .TrendPeriod.Hours.Value
                TrendTime = CLng((CDbl(CustomSetupView.LTTrendHoursValue) * 60 * 60) + (CDbl(CustomSetupView.LTTrendMinutesValue) * 60) + CDbl(CustomSetupView.LTTrendSecondsValue))
                CustomSetupView.LTSamplingPeriodLabel = Translate(.SamplingPeriod.DisplayName)
                CustomSetupView.LTSamplingMinutesLabel = Translate(.SamplingPeriod.Minute.DisplayName)
                CustomSetupView.LTSamplingSecondsLabel = Translate(.SamplingPeriod.Seconds.DisplayName)
                CustomSetupView.LTSamplingPeriodChecked = .SamplingPeriod.Checked
                CustomSetupView.LTSamplingSecondsValue = .SamplingPeriod.Seconds.Value
                CustomSetupView.LTSamplingMinutesValue = .SamplingPeriod.Minute.Value
                SamplingTime = CLng((CDbl(CustomSetupView.LTSamplingMinutesValue) * 60) + CDbl(CustomSetupView.LTSamplingSecondsValue))
            End With
            TrendGraphEnable(CustomSetupView.LTTrendGraphChecked)
        Catch ex As GasFlowAnalyzerException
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
    ''' Loads the settings of the Leak Test's test guide.
    ''' </summary>
    Public Sub LoadLTTestGuideSettings()
        Try
            If LeakTestInterface Is Nothing Then
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If
            Dim guideSetting As Object = LeakTestInterface.TestGuideSetting
            CustomSetupView.TestGuideLabel = Translate(guideSetting.DisplayName)
            CustomSetupView.SkipButtonLabel = Translate(guideSetting.SkipButton.DisplayName)
            CustomSetupView.NAButtonLabel = Translate(guideSetting.NAButton.DisplayName)
            CustomSetupView.SetAutoAdvanceLabel(Translate(guideSetting.AutoAdvaneButton.DisplayName))
            CustomSetupView.SkipButtonChecked = guideSetting.SkipButton.Checked
            CustomSetupView.NAButtonChecked = guideSetting.NAButton.Checked
            CustomSetupView.AutoAdvanceButtonChecked = guideSetting.AutoAdvaneButton.Checked
        Catch ex As GasFlowAnalyzerException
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
    ''' Clamps the trend minutes and stores them, then recomputes TrendTime in seconds, as
    ''' UpdateTrendHoursValue does for the hours.
    ''' </summary>
    Public Sub UpdateTrendMinutesValue()
        UpdateTrendPart(False)
    End Sub

    ''' <summary>
    ''' Clamps the trend seconds and stores them, then recomputes TrendTime in seconds, as
    ''' UpdateTrendHoursValue does for the hours.
    ''' </summary>
    Public Sub UpdateTrendSecondsValue()
        UpdateTrendPart(True)
    End Sub

    ''' <summary>
    ''' The minutes (or seconds) counterpart of UpdateTrendHoursValue. Test 1000 uses the FB trend
    ''' fields, 2000 and 3000 the LT ones; 3000 compares with the FB execution time, as there.
    ''' </summary>
    Private Sub UpdateTrendPart(ByVal seconds As Boolean)
        Dim trendPeriod As Object
        Dim partValue As Integer
        Dim fullBreath As Boolean = (CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId)
        Try
            If fullBreath And Not FullBreathInterface Is Nothing Then
                trendPeriod = FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod
            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId And Not LeakTestInterface Is Nothing Then
                trendPeriod = LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod
            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId And Not ContinuousFlowTestInterface Is Nothing Then
                trendPeriod = ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod
            Else
                Return
            End If
            Dim part As Object = If(seconds, trendPeriod.Seconds, trendPeriod.Minutes)
            Dim hoursText As String = If(fullBreath, CustomSetupView.FBTrendHoursValue, CustomSetupView.LTTrendHoursValue)
            partValue = CLng(If(seconds, If(fullBreath, CustomSetupView.FBTrendSecondsValue, CustomSetupView.LTTrendSecondsValue), If(fullBreath, CustomSetupView.FBTrendMinutesValue, CustomSetupView.LTTrendMinutesValue)))
            If partValue > part.MaximumValue Then partValue = part.MaximumValue
            If partValue < part.MinimumValue Then partValue = part.MinimumValue
            'Rule : MAX value for trend period >> not allowed any non-zero values for Minutes and/or Seconds
            If CDbl(hoursText) = trendPeriod.Hours.MaximumValue Then partValue = 0
            TrendTimeUpdating = True
            If seconds And fullBreath Then
                CustomSetupView.FBTrendSecondsValue = CStr(partValue)
            ElseIf seconds Then
                CustomSetupView.LTTrendSecondsValue = CStr(partValue)
            ElseIf fullBreath Then
                CustomSetupView.FBTrendMinutesValue = CStr(partValue)
            Else
                CustomSetupView.LTTrendMinutesValue = CStr(partValue)
            End If
            TrendTimeUpdating = False
            part.Value = CByte(partValue)

            If fullBreath Then
                TrendTime = CInt(CDbl(CustomSetupView.FBTrendHoursValue) * TimeMetric.MINUTES_PER_HOUR * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.FBTrendMinutesValue) * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.FBTrendSecondsValue))
                If TrendTime < trendPeriod.MinimumValue Then CustomSetupView.FBTrendSecondsValue = CStr(trendPeriod.MinimumValue)
            Else
                TrendTime = CInt(CDbl(CustomSetupView.LTTrendHoursValue) * TimeMetric.MINUTES_PER_HOUR * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendMinutesValue) * TimeMetric.SECONDS_PER_MINUTE + CDbl(CustomSetupView.LTTrendSecondsValue))
                If TrendTime < trendPeriod.MinimumValue Then CustomSetupView.LTTrendSecondsValue = CStr(trendPeriod.MinimumValue)
            End If

            ' A trend period longer than the test takes the test's execution time.
            If TrendTime > TestDuration And TrendTimeMessage Then
                TrendTimeUpdating = True
                If fullBreath And Not CustomSetupView.FBIndefiniteChecked Then
                    CustomSetupView.FBTrendHoursValue = CustomSetupView.FBTestExecutionHours
                    CustomSetupView.FBTrendMinutesValue = CustomSetupView.FBTestExecutionMinute
                    CustomSetupView.FBTrendSecondsValue = CustomSetupView.FBTestExecutionSeconds
                ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId And Not CustomSetupView.LTIndefiniteChecked Then
                    CustomSetupView.LTTrendHoursValue = CustomSetupView.LTTestExecutionHoursValue
                    CustomSetupView.LTTrendMinutesValue = CustomSetupView.LTTestExecutionMinuteValue
                    CustomSetupView.LTTrendSecondsValue = CustomSetupView.LTTestExecutionSecondsValue
                ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId And Not CustomSetupView.FBIndefiniteChecked Then
                    CustomSetupView.LTTrendHoursValue = CustomSetupView.FBTestExecutionHours
                    CustomSetupView.LTTrendMinutesValue = CustomSetupView.FBTestExecutionMinute
                    CustomSetupView.LTTrendSecondsValue = CustomSetupView.FBTestExecutionSeconds
                End If
                TrendTimeUpdating = False
            End If
        Catch ex As GasFlowAnalyzerException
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

End Class
