' Handles the test guide form's navigation events and prepares the parameter lists a test records.
' Each button handler sets presenter flags such as PreviousClick, NextClicked, updateResultTrue
' and discardResults, sets testSetUpObj.Action to the chosen ETestAction, and then hides or closes
' frmTestGuide. The not applicable and skip handlers first ask the user before discarding trends,
' snapshots or record data. DefineParameters fills cplParamsList and cplVT305ParamList from
' parameterDetailslist and testGuideResultsListObj. frmTestGuide_GetButtonStatus reads
' configDataObj to set the NA and Skip button states and to pass translated port and gas
' correction names to the form.
#Region "Imports"

Imports PlugInDTO
Imports PlugInView
Imports PlugInBO
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports DeviceAccess
Imports System.Diagnostics
Imports System.Text
Imports ansurCore
Imports AnsurTypeLib
Imports Common
Imports Graph

#End Region

Partial Public Class TestElementPresenter
    Implements ITestElement

#Region "Fields"


#End Region

#Region "Private Methods"
    ''' <summary>
    ''' iterates through all the list of parameters to define those as parameters to a parameter
    ''' list objects. We need to do this for each port so that the lists contain precisely the
    ''' selected parameters.
    ''' </summary>
    Private Sub DefineParameters()
        ' Builds two parameter lists that are filled the same way apart from the pressure port:
        ' cplParamsList takes the VTPlus port and cplVT305ParamList takes the VT305 port. Each
        ' list gets waveform entries from parameterDetailslist followed by trend entries from
        ' testGuideResultsListObj, so within each list the waveform parameters come before the
        ' trend parameters.
        Dim stdPrm As Integer
        Dim trendPrm As Integer
        Dim tmpBEListStd As BEParameterList
        Dim tmpBEListTrend As BEParameterList
        Try
            'Port1 **************************************************
            cplParamsList = New BEParameterList
            cplVT305ParamList = New BEParameterList
            ' tmpBEListStd refers to the same object as cplParamsList, so every property set and
            ' AddParameter call below lands in the field itself.
            tmpBEListStd = cplParamsList
            tmpBEListStd.TestID = ansurTestElementObject.TestID
            tmpBEListStd.PressurePort = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue
            ' Full breath tests treat the configured breath detect threshold as a FLOW value and
            ' convert it into the unit selected for the first entry of the full breath standard
            ' list. That list therefore needs at least one item. Continuous flow tests leave the
            ' threshold unset, and every other test stores the raw setting converted to Single.
            If (ansurTestElementObject.TestID = PlugInConstants.FullBreadthParameterTestId) Then
                tmpBEListStd.BreadthDetectThreshold = unitConverterObj.ValueOfTheParameterConversion(UCase("FLOW"), _
                                                          Convert.ToDouble(configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue), _
                                                          configDataObj.FullBreathObject.ParameterSetting.StandardList.Item(0).UnitSelected)
            ElseIf ansurTestElementObject.TestID = PlugInConstants.ContinuosFlowTestId Then
            Else
                tmpBEListStd.BreadthDetectThreshold = Convert.ToSingle(configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue)
            End If

            ' Both loops run from 0 to Count - 1, so an empty source list adds nothing rather than
            ' failing.
            For stdPrm = 0 To parameterDetailslist.Count - 1 Step 1
                tmpBEListStd.AddParameter(parameterDetailslist(stdPrm).ParameterName, parameterDetailslist(stdPrm).keyName, parameterDetailslist(stdPrm).UnitName, BEParameterDetails.VTParameterType.Waveform)
            Next

            For trendPrm = 0 To testGuideResultsListObj.Count - 1 Step 1
                tmpBEListStd.AddParameter(testGuideResultsListObj(trendPrm).ParameterName, testGuideResultsListObj(trendPrm).KeyName, testGuideResultsListObj(trendPrm).Unit, BEParameterDetails.VTParameterType.Trend)
            Next
            ' A fresh trend settings object is attached for every test. It is initialized with
            ' graph settings only for full breath, leak and continuous flow tests; any other test
            ' ID keeps it as constructed.
            tmpBEListStd.TrendPreDefinedSettings = New BEPreDefinedTrendSettings()
            If tmpBEListStd.TestID = PlugInConstants.FullBreadthParameterTestId Then
                tmpBEListStd.TrendPreDefinedSettings.InitializeTrendSettings(tmpBEListStd.TestID, configDataObj.FullBreathObject.GraphSettings.TrendGraphSetting)
            ElseIf tmpBEListStd.TestID = PlugInConstants.LeakTestId Then
                tmpBEListStd.TrendPreDefinedSettings.InitializeTrendSettings(tmpBEListStd.TestID, configDataObj.LeakTestObject.GraphSettings.TrendGraphSetting)
            ElseIf tmpBEListStd.TestID = PlugInConstants.ContinuosFlowTestId Then
                tmpBEListStd.TrendPreDefinedSettings.InitializeTrendSettings(tmpBEListStd.TestID, configDataObj.ContinuousFlowTestObject.GraphSettings.TrendGraphSetting)
            End If

            ' The second list is filled in the same way as the first. Its pressure port comes from
            ' the VT305 settings, but the breath detect threshold below is still read from the
            ' VTPlus setting.
            tmpBEListTrend = cplVT305ParamList
            tmpBEListTrend.TestID = ansurTestElementObject.TestID

            tmpBEListTrend.PressurePort = configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue
            ' Runs after TestID and PressurePort are set on the second list and before its
            ' threshold and parameters are added.
            CreateVT305ParameterObject()

            If ansurTestElementObject.TestID = PlugInConstants.FullBreadthParameterTestId Then
                tmpBEListTrend.BreadthDetectThreshold = unitConverterObj.ValueOfTheParameterConversion(UCase("FLOW"), Convert.ToDouble(configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue), configDataObj.FullBreathObject.ParameterSetting.StandardList.Item(0).UnitSelected)
            ElseIf ansurTestElementObject.TestID = PlugInConstants.ContinuosFlowTestId Then
            Else
                tmpBEListTrend.BreadthDetectThreshold = Convert.ToSingle(configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue)
            End If

            For stdPrm = 0 To parameterDetailslist.Count - 1 Step 1
                tmpBEListTrend.AddParameter(parameterDetailslist(stdPrm).ParameterName, parameterDetailslist(stdPrm).keyName, parameterDetailslist(stdPrm).UnitName, BEParameterDetails.VTParameterType.Waveform)
            Next

            For trendPrm = 0 To testGuideResultsListObj.Count - 1 Step 1
                tmpBEListTrend.AddParameter(testGuideResultsListObj(trendPrm).ParameterName, testGuideResultsListObj(trendPrm).KeyName, testGuideResultsListObj(trendPrm).Unit, BEParameterDetails.VTParameterType.Trend)
            Next

            tmpBEListTrend.TrendPreDefinedSettings = New BEPreDefinedTrendSettings()
            If tmpBEListTrend.TestID = PlugInConstants.FullBreadthParameterTestId Then
                tmpBEListTrend.TrendPreDefinedSettings.InitializeTrendSettings(tmpBEListTrend.TestID, configDataObj.FullBreathObject.GraphSettings.TrendGraphSetting)
            ElseIf tmpBEListTrend.TestID = PlugInConstants.LeakTestId Then
                tmpBEListTrend.TrendPreDefinedSettings.InitializeTrendSettings(tmpBEListTrend.TestID, configDataObj.LeakTestObject.GraphSettings.TrendGraphSetting)
            ElseIf tmpBEListTrend.TestID = PlugInConstants.ContinuosFlowTestId Then
                tmpBEListTrend.TrendPreDefinedSettings.InitializeTrendSettings(tmpBEListTrend.TestID, configDataObj.ContinuousFlowTestObject.GraphSettings.TrendGraphSetting)
            End If
        Catch ex As COMException

            ' Both handlers log the stack trace under the same message and rethrow. A failure part
            ' way through therefore leaves the fields holding partly filled lists, and the caller
            ' still sees the exception.
            LogError("TestElementPresenter Exception while defining parameters", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("TestElementPresenter Exception while defining parameters", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' get the status of the Skip,Next Test, previous button when the new element in test guide is loaded
    ''' </summary>
    Private Sub frmTestGuide_PreviousButton() Handles frmTestGuide.TestGuide_PreviousButton
        ' Clears the test counter, records the direction in PreviousClick and NextClicked, and
        ' asks the test setup to move back. The form is hidden before the guide settings are
        ' stored, which is the reverse of the order used by the next test handler.
        testCount = 0

        PreviousClick = True
        NextClicked = False
        testSetUpObj.Action = ETestAction.MoveToPrevious
        frmTestGuide.Hide()
        frmTestGuide.StoreTestGuideSettings()

    End Sub
    Private Sub frmTestGuide_AbortTest() Handles frmTestGuide.TestGuide_AbortTest

        ' Abort clears the counter and sets isTestAborted, then hides the form without storing the
        ' guide settings, unlike the previous and next handlers.
        testCount = 0

        isTestAborted = True

        PreviousClick = False
        NextClicked = False
        testSetUpObj.Action = ETestAction.Abort
        frmTestGuide.Hide()

        'Autoadvance
        TestGuideScreen.autoAdv = False
        TestGuideScreen.AutoAdvanceTag = False

        ' Resets values held outside this presenter: the summary flag, the remembered form size
        ' and window state, and the breath counting and stacking values. This makes the next test
        ' start from zero instead of inheriting the aborted test's state.
        PlugInConstants.testsummaryFlag = False
        PlugInConstants.frmHeight = 0
        PlugInConstants.frmWidth = 0
        PlugInConstants.frmState = "Normal"
        DeviceConfiguration.noofBreaths = 0
        DeviceConfiguration.incrementStackedIndex = 0
        DeviceConfiguration.countBreathDetected = 0
        DeviceConfiguration.paramName = ""
        DeviceConfiguration.stackedValueCalculated = 0
        'Unsent messages being picked up after aborting a test
        'to clear the event variables
        countTrendOccurence = 0
        ' Snapshot timing counters are zeroed as well, for the same reason.
        FullScreenView.snapElapseValue = 0
        FullScreenView.snapShotCounter = 0

    End Sub

    Private Sub frmTestGuide_NextTest() Handles frmTestGuide.TestGuide_NextTest

        ' Clears the counter, decrements testdragged, and sets PreviousClick, NextClicked and
        ' updateResultTrue to True before telling the setup to continue. The settings are stored
        ' while the form is still shown, and then it is hidden.
        testCount = 0
        testdragged -= 1
        PreviousClick = True
        updateResultTrue = True
        NextClicked = True
        testSetUpObj.Action = ETestAction.Continue
        frmTestGuide.StoreTestGuideSettings()
        frmTestGuide.Hide()

    End Sub
    Private Sub frmTestGuide_NATest() Handles frmTestGuide.TestGuide_NATest
        testCount = 0
        ' isTestNAStarted, updateResultTrue, discardResults and NextClicked are set before any
        ' prompt, so they keep these values even when the user declines and the handler returns.
        Dim bAskUserToDiscardResult As Boolean = False
        isTestNAStarted = True
        updateResultTrue = True
        discardResults = False

        NextClicked = True
        ' When resultObj is Nothing this whole block is skipped and the test goes straight to
        ' MarkNA. Otherwise any non-empty trend, snapshot or record collection requires
        ' confirmation, and a collection that is Nothing counts as empty. Example: zero trends,
        ' two snapshots and a Nothing record option still trigger the prompt.
        If Not (resultObj Is Nothing) Then
            If Not (resultObj.Trends Is Nothing) Then
                If (resultObj.Trends.Count > 0) Then
                    bAskUserToDiscardResult = True
                End If
            End If
            If Not (resultObj.Snapshots Is Nothing) Then
                If (resultObj.Snapshots.Count > 0) Then
                    bAskUserToDiscardResult = True
                End If
            End If
            If Not (resultObj.RecordOption Is Nothing) Then
                If (resultObj.RecordOption.Count > 0) Then
                    bAskUserToDiscardResult = True
                End If
            End If

            If bAskUserToDiscardResult = True Then
                Dim messageStringBuilder As New StringBuilder

                messageStringBuilder.Append(Translate("20331::Your result structure contains snapshots and/or trend and/or record data."))
                messageStringBuilder.Append(ControlChars.CrLf)

                messageStringBuilder.Append(Translate("20333::If you proceed, this data will be lost."))
                messageStringBuilder.Append(ControlChars.CrLf)
                messageStringBuilder.Append(ControlChars.CrLf)
                messageStringBuilder.Append(Translate("20332:: Are you sure you want to continue?"))

                ' Yes clears all three collections and the waveform pipeline, marks the result NA
                ' and clears the graph. No returns at once, leaving the action unchanged, no
                ' settings stored and the form still shown.
                If MsgBox(messageStringBuilder.ToString, MsgBoxStyle.YesNo, Translate("20000::VT Gas Flow Analyzer")) = MsgBoxResult.Yes Then
                    If Not (resultObj.RecordOption Is Nothing) Then resultObj.RecordOption.Clear()
                    If Not (resultObj.Snapshots Is Nothing) Then resultObj.Snapshots.Clear()
                    If Not (resultObj.Trends Is Nothing) Then resultObj.Trends.Clear()

                    If Not (frmTestGuide.UCWaveform.gphPipeline Is Nothing) Then

                        frmTestGuide.UCWaveform.gphPipeline.Clear()
                    End If

                    resultObj.SetStatus(EResultStatus.NA)
                    resultObj.UpdateNAStatus()
                    frmTestGuide.ClearGraph()
                    resultCheck = False
                Else
                    Return
                End If

            Else
                ' With no snapshots or record data to lose, the result is marked NA without
                ' asking.
                If Not (resultObj.Trends Is Nothing) Then resultObj.Trends.Clear()
                resultObj.SetStatus(EResultStatus.NA)
                resultObj.UpdateNAStatus()
                resultCheck = False
            End If
        End If

        'If we want to store the drag values of the previous test that we did, we need to store it before start of the next test and not after finishing the next test.
        frmTestGuide.StoreTestGuideSettings()

        ' The action is set only after the settings are stored, and only on paths that did not
        ' return early.
        testSetUpObj.Action = ETestAction.MarkNA
        frmTestGuide.lblTestStatus.Text = "NOT APPLICABLE"

        frmTestGuide.Hide()


    End Sub
    Private Sub frmTestGuide_Skip() Handles frmTestGuide.TestGuide_Skip
        ' Uses the same discard check as the not applicable handler. isTestSkipStarted is set
        ' before the prompt and stays True if the user declines.
        Dim bAskUserToDiscardResult As Boolean = False
        isTestSkipStarted = True
        ' Any exception inside is swallowed by the empty Catch, so the remaining steps of the
        ' handler simply do not run.
        Try
            If Not (resultObj Is Nothing) Then
                If Not (resultObj.Trends Is Nothing) Then
                    If (resultObj.Trends.Count > 0) Then
                        bAskUserToDiscardResult = True
                    End If
                End If
                If Not (resultObj.Snapshots Is Nothing) Then
                    If (resultObj.Snapshots.Count > 0) Then
                        bAskUserToDiscardResult = True
                    End If
                End If
                If Not (resultObj.RecordOption Is Nothing) Then
                    If (resultObj.RecordOption.Count > 0) Then
                        bAskUserToDiscardResult = True
                    End If
                End If
                If bAskUserToDiscardResult = True Then
                    Dim messageStringBuilder As New StringBuilder

                    messageStringBuilder.Append(Translate("20331::Your result structure contains snapshots and/or trend and/or record data."))
                    messageStringBuilder.Append(ControlChars.CrLf)

                    messageStringBuilder.Append(Translate("20333::If you proceed, this data will be lost."))
                    messageStringBuilder.Append(ControlChars.CrLf)
                    messageStringBuilder.Append(ControlChars.CrLf)
                    messageStringBuilder.Append(Translate("20332:: Are you sure you want to continue?"))

                    ' Yes clears the data and the waveform pipeline, sets discardResults, the Skip
                    ' action and the Skip status, and then closes the form. No returns without
                    ' changing the result, the action or the stored settings.
                    If MsgBox(messageStringBuilder.ToString, MsgBoxStyle.YesNo, Translate("20000::VT Gas Flow Analyzer")) = MsgBoxResult.Yes Then
                        resultObj.RecordOption.Clear()
                        resultObj.Snapshots.Clear()
                        resultObj.Trends.Clear()

                        If Not (frmTestGuide.UCWaveform.gphPipeline Is Nothing) Then

                            frmTestGuide.UCWaveform.gphPipeline.Clear()
                        End If

                        discardResults = True
                        testSetUpObj.Action = ETestAction.Skip

                        resultObj.SetStatus(EResultStatus.Skip)
                        resultObj.UpdateNAStatus()
                        frmTestGuide.ClearGraph()
                        frmTestGuide.lblTestStatus.Text = "S"
                        frmTestGuide.lblTestStatus.Visible = False
                        frmTestGuide.Close()
                    Else
                        Return
                    End If
                Else

                    ' With no data to lose, the test is skipped directly: discardResults, the Skip
                    ' action and the Skip status are set, and the form is closed.
                    discardResults = True
                    testSetUpObj.Action = ETestAction.Skip

                    resultObj.SetStatus(EResultStatus.Skip)
                    resultObj.UpdateNAStatus()
                    frmTestGuide.Close()
                End If

            End If
            'If we want to store the drag values of the previous test that we did, we need to store it before start of the next test and not after finishing the next test.
            frmTestGuide.StoreTestGuideSettings()
            ' The status label is set to S and hidden on every path that reaches this point,
            ' including when resultObj is Nothing and no Skip action was set.
            frmTestGuide.lblTestStatus.Text = "S"
            frmTestGuide.lblTestStatus.Visible = False


        Catch ex As Exception
            'nothing has to be done



        End Try
    End Sub
    ''' <summary>
    ''' Refreshes configDataObj from Configuration. For full breath, leak and continuous flow tests
    ''' it copies the configured NA and Skip button states onto the form and passes translated
    ''' display names for the selected port and gas correction mode, plus the zeroing mode, to
    ''' UpdateMaxMinSettings. For any other test ID only configDataObj changes.
    ''' </summary>
    Private Sub frmTestGuide_GetButtonStatus() Handles frmTestGuide.TestGuide_GetButtonStatus

        ' Any exception, including a failed cast of Configuration, is swallowed, so the form keeps
        ' whatever button states and settings it already had.
        Try
            configDataObj = CType(Configuration, ConfigPresenter)
            Dim vtplusMaxMin As String = String.Empty
            Dim vt305MaxMin As String = String.Empty
            Dim vt305GasCorrectionMaxMin As String = String.Empty
            Dim vtplusGasCorrectionMaxMin As String = String.Empty
            Dim vtzeroingmode As String = String.Empty

            Dim vtplusIndex As Integer
            Dim vtplusgasIndex As Integer
            Dim vt305Index As Integer
            Dim vt305gasIndex As Integer

            If Me.TestID = PlugInConstants.FullBreath Then
                frmTestGuide.bNAButtonStatus = configDataObj.FullBreathObject.TestGuideSetting.NAButton.Checked
                frmTestGuide.bSkipButtonStatus = configDataObj.FullBreathObject.TestGuideSetting.SkipButton.Checked

                ' Each lookup picks the list entry whose ListValueID equals the stored SetValue
                ' and translates its DisplayName; if nothing matches, the string stays empty.
                ' Example: a SetValue equal to ListValue(2).ListValueID yields the translated
                ' DisplayName of entry 2. These full breath loops have no Exit For, so if several
                ' entries match, the last one wins.
                For vtplusIndex = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                    If configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(vtplusIndex).ListValueID Then
                        vtplusMaxMin = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(vtplusIndex).DisplayName)
                    End If

                Next vtplusIndex

                For vtplusgasIndex = 0 To configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
                    If configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(vtplusgasIndex).ListValueID Then
                        vtplusGasCorrectionMaxMin = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(vtplusgasIndex).DisplayName)
                    End If

                Next vtplusgasIndex

                vtzeroingmode = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue


                ' Full breath sends the flow port name with an empty VT305 string.
                vt305MaxMin = ""
                frmTestGuide.UpdateMaxMinSettings(vtplusMaxMin, vt305MaxMin, vtplusGasCorrectionMaxMin, vtzeroingmode, Me.TestID)

            ElseIf Me.TestID = PlugInConstants.LeakTest Then

                frmTestGuide.bNAButtonStatus = configDataObj.LeakTestObject.TestGuideSetting.NAButton.Checked
                frmTestGuide.bSkipButtonStatus = configDataObj.LeakTestObject.TestGuideSetting.SkipButton.Checked

                ' The leak test sends the VTPlus pressure port name in the vt305MaxMin argument
                ' and leaves vtplusMaxMin empty. These loops stop at the first match.
                For vt305Index = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue.Length - 1
                    If configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(vt305Index).ListValueID Then
                        vt305MaxMin = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(vt305Index).DisplayName)
                        Exit For
                    End If
                Next vt305Index

                For vt305gasIndex = 0 To configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
                    If configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(vt305gasIndex).ListValueID Then
                        vtplusGasCorrectionMaxMin = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(vt305gasIndex).DisplayName)
                        Exit For
                    End If
                Next vt305gasIndex

                vtzeroingmode = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue
                frmTestGuide.UpdateMaxMinSettings(vtplusMaxMin, vt305MaxMin, vtplusGasCorrectionMaxMin, vtzeroingmode, Me.TestID)

            ElseIf Me.TestID = PlugInConstants.ContinuousFlow Then
                frmTestGuide.bNAButtonStatus = configDataObj.ContinuousFlowTestObject.TestGuideSetting.NAButton.Checked
                frmTestGuide.bSkipButtonStatus = configDataObj.ContinuousFlowTestObject.TestGuideSetting.SkipButton.Checked


                ' Continuous flow follows the same path as full breath, except that its loops stop
                ' at the first match.
                For vtplusIndex = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                    If configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(vtplusIndex).ListValueID Then
                        vtplusMaxMin = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(vtplusIndex).DisplayName)
                        Exit For
                    End If
                Next vtplusIndex

                For vtplusgasIndex = 0 To configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
                    If configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(vtplusgasIndex).ListValueID Then
                        vtplusGasCorrectionMaxMin = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(vtplusgasIndex).DisplayName)
                        Exit For
                    End If
                Next vtplusgasIndex

                vtzeroingmode = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue
                vt305MaxMin = ""
                frmTestGuide.UpdateMaxMinSettings(vtplusMaxMin, vt305MaxMin, vtplusGasCorrectionMaxMin, vtzeroingmode, Me.TestID)

            End If
        Catch ex As Exception
            'handle exception to get the minmax values

        End Try

    End Sub

#End Region
End Class
