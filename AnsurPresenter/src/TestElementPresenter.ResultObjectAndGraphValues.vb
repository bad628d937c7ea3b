' Builds and refreshes the result object of a test element from its configuration, and passes live
' graph samples into that result. CreateResultObject reads the element's configuration and picks
' the test type by TestID. It fills parameterDetailslist and calls DefineParameters. It then takes
' either a new-or-reset path or an existing-result path. Both paths turn the result's calculations
' into TestGuideResults rows, pairing each row by position with high and low limits already stored
' in LImitValuesList, and then replace one keyed entry in that shared list. The graph handler only
' stores and displays samples once CreateResultObject has set resultObj, and defaultFlag lasts for
' a single call.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Linq
Imports System.Runtime.InteropServices
Imports AnsurTypeLib
Imports Common
Imports DeviceAccess
Imports Graph
Imports PlugInDTO
Imports PlugInView


Partial Public Class TestElementPresenter
    Implements ITestElement

    'Unable to enable pass/fail settings in Configuration-> Graph Settings
    ' to maintain number of test started/ended

    'List of all parameters for graph.

    Private Sub CreateResultObject(Optional ByVal fReset As Boolean = False)
        ' Filled only in the leak-test branch, where it prefixes the pressure parameter name with
        ' the translated port name.
        Dim strHospName As String
        Try
            ' A fresh list on every call, so entries from an earlier test type never remain.
            parameterDetailslist = New List(Of ParameterUnits)()
            'Current config object linked to test element object
            configDataObj = DirectCast(ansurTestElementObject.Configuration, ConfigPresenter)

            ' Cleared here, so the Contains test in the reset branch only sees keys added after
            ' this point in the same call.
            KeyCollection.Clear()

            'Common code for new result object and result reset 'Records setting to result
            ''Full Breath setting
            If Not configDataObj.FullBreathObject Is Nothing Then
                If Not configDataObj.CustomSetup Is Nothing Then
                    ' GetValue() is read as a pair: element 0 indexes the parameter list and
                    ' element 1 holds the settings for it; nothing is applied when element 1 is
                    ' Nothing.
                    If Not configDataObj.CustomSetup.GetValue()(1) Is Nothing Then
                        configDataObj.FullBreathObject.ParameterSetting.ParameterList(configDataObj.CustomSetup.GetValue()(0)).Settings = configDataObj.CustomSetup.GetValue()(1)
                    End If
                End If
            End If
            ' The first configured test object is used, in the order full breath, leak, continuous
            ' flow; with none configured, enableTrendGraph keeps its previous value.
            If Not configDataObj.FullBreathObject Is Nothing Then
                Me.enableTrendGraph = configDataObj.FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable
            ElseIf Not configDataObj.LeakTestObject Is Nothing Then
                Me.enableTrendGraph = configDataObj.LeakTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable
            ElseIf Not configDataObj.ContinuousFlowTestObject Is Nothing Then
                Me.enableTrendGraph = configDataObj.ContinuousFlowTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable
            End If

            PreferenceEntity = configDataObj.PreferenceObject

            ''FullBreath , leaktest and continuous flow handle feasilibity.
            '''''Get the selected standard:''''

            If Not Me.testSetUpObj Is Nothing Then

                ShowLimits(Me.ansurTestElementObject.Limits, Me.testSetUpObj.SelectedStandards)

                ' A result-less element starts with both shared comment values cleared, so
                ' comments from an earlier element are not shown.
                If Me.ansurTestElementObject.Result Is Nothing Then
                    PlugInPresenter.ResultViewPresenter.str_FullBreadthCommentValue = Nothing
                    PlugInPresenter.ResultViewPresenter.str_LeaktestCommentValue = Nothing
                End If
            End If
            ''Full Breath setting
            If Me.ansurTestElementObject.TestID = PlugInConstants.FullBreadthParameterTestId Then
                ' The same three duration fields are set in each branch; an unrecognised TestID
                ' leaves them unchanged and the parameter list empty.
                Me.ihour = Me.configDataObj.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                Me.iMin = Me.configDataObj.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                Me.iSec = Me.configDataObj.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
                ' One ParameterUnits per standard entry; a new instance is made after each Add,
                ' because otherwise every list item would be the same reference holding the last
                ' entry's values.
                For iCount As Integer = 0 To Me.configDataObj.FullBreathObject.ParameterSetting.StandardList.Count - 1
                    Me.parameterunitsObj.ParameterName = Me.configDataObj.FullBreathObject.ParameterSetting.StandardList(iCount).DisplayName
                    Me.parameterunitsObj.UnitName = Me.configDataObj.FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected
                    Me.parameterunitsObj.keyName = Me.configDataObj.FullBreathObject.ParameterSetting.StandardList(iCount).KeyName
                    Me.parameterDetailslist.Add(Me.parameterunitsObj)
                    Me.parameterunitsObj = New ParameterUnits()
                Next
            ElseIf Me.ansurTestElementObject.TestID = PlugInConstants.LeakTestId Then
                ' Stays empty when no port matches, so the name is then only the translated
                ' pressure text.
                strHospName = ""
                'Leaktest

                Me.ihour = Me.configDataObj.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                Me.iMin = Me.configDataObj.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                Me.iSec = Me.configDataObj.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
                ' Picks the port whose ListValueID equals the selected SetValue; if several match,
                ' the last one wins. For example, with SetValue 1 and IDs 0, 1, 2, item 1's
                ' display name becomes the prefix.
                For iCount As Integer = 0 To PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue.Length - 1
                    If configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(iCount).ListValueID Then
                        strHospName = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(iCount).DisplayName)
                    End If
                Next

                'Unable to enable pass/fail settings in Configuration-> Graph Settings
                Me.parameterunitsObj.ParameterName = strHospName & commonClassObject.LanguageSet.Translate("VTPlus", "21049:: Pressure")
                ' Only one pressure row is added for the leak test, and its unit comes from the
                ' first ParameterDetails entry.
                Me.parameterunitsObj.UnitName = Me.configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(0).UnitSelected
                ' Only SetValue 0, 1 and 2 set a key name; any other value leaves whatever keyName
                ' the object already held.
                If configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = 0 Then
                    Me.parameterunitsObj.keyName = "HIGHPRESS"
                ElseIf configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = 1 Then
                    Me.parameterunitsObj.keyName = "LOWPRESS"
                ElseIf configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = 2 Then
                    Me.parameterunitsObj.keyName = "AIRPRESS"
                End If
                ' No new ParameterUnits is created after this Add, so parameterunitsObj still
                ' refers to the entry now in the list.
                Me.parameterDetailslist.Add(Me.parameterunitsObj)
                ''Continuous Flow setting
            ElseIf Me.ansurTestElementObject.TestID = PlugInConstants.ContinuosFlowTestId Then
                Me.ihour = Me.configDataObj.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                Me.iMin = Me.configDataObj.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                Me.iSec = Me.configDataObj.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
                ' Same pattern as the full breath loop, but it reads ParameterList instead of
                ' StandardList.
                For iCount As Integer = 0 To Me.configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList.Count - 1
                    Me.parameterunitsObj.ParameterName = Me.configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).DisplayName
                    Me.parameterunitsObj.UnitName = Me.configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected
                    Me.parameterunitsObj.keyName = Me.configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).KeyName
                    Me.parameterDetailslist.Add(Me.parameterunitsObj)
                    Me.parameterunitsObj = New ParameterUnits()
                Next
            End If

            ' Runs after the parameter list for the current test type is in place and before the
            ' result object is touched.
            DefineParameters()

            ' Either a missing result or a reset request takes this path; an existing result
            ' without reset takes the Else path further down.
            If Me.ansurTestElementObject.Result Is Nothing Or fReset Then
                ' Rows are rebuilt here only when a result already exists and PreviousClick is
                ' False.
                If Not Me.ansurTestElementObject.Result Is Nothing And PreviousClick = False Then
                    Me.resultCheck = True
                    ' A result still in progress keeps its current rows and drops through to
                    ' StoreLimitRows.
                    If Not Me.ansurTestElementObject.Result.Status = EResultStatus.RESULT_STATUS_TEST_IN_PROGRESS Then
                        ' The test count restarts unless startCheck is set.
                        If startCheck = False Then
                            testCount = 0
                        End If
RebuildResultRows:
                        Me.resultObj = DirectCast(Me.ansurTestElementObject.Result, ResultPresenter)
                        'New object for test guide because new test element starts here
                        Me.testGuideResultsListObj = New List(Of TestGuideResults)()
                        Dim lHighList As New List(Of String)()
                        Dim lLowList As New List(Of String)()

                        'If Feasibility check is off then High and Low values are coming as empty string
                        If (KeyCollection.Contains(ToolbarView.str_prevchecked) Or KeyCollection.Contains(DefaultKeyName)) Then
                            ' Each key is the row list stored by an earlier call (see the Add
                            ' calls below). It is typed as Object, so count, indexing, high
                            ' and low are resolved at run time. Only rows stored under the
                            ' checked standard, or else under the default key, are flattened.
                            Dim strLimitKey As String = If(LImitValuesList.Any(Function(entry) entry.Value = ToolbarView.str_prevchecked), ToolbarView.str_prevchecked, DefaultKeyName)
                            For Each kvp As KeyValuePair(Of Object, String) In LImitValuesList
                                If kvp.Value <> strLimitKey Then Continue For
                                For count As Integer = 0 To CInt(kvp.Key.count - 1)
                                    lHighList.Add(kvp.Key(count).high.ToString())
                                    lLowList.Add(kvp.Key(count).low.ToString())
                                Next
                            Next
                        End If
                        ' Calculations is indexed from 1, while the high and low lists are indexed
                        ' from 0, so the nth calculation takes the (n-1)th flattened limit. For
                        ' example, with highs "5", "10", "15", calculation 2 gets High "10". When
                        ' the lists are not empty, they must hold at least as many items as there
                        ' are calculations, or Item throws, and the catch below logs and rethrows.
                        For Count As Integer = 1 To Me.resultObj.Calculations.Count
                            testGuideObj = New TestGuideResults()
                            Me.testGuideObj.ParameterName = Me.resultObj.Calculations(Count).Description
                            Me.testGuideObj.Unit = Me.resultObj.Calculations(Count).Unit
                            Me.testGuideObj.Average = Me.resultObj.Calculations(Count).AvgValue
                            Me.testGuideObj.Current = Me.resultObj.Calculations(Count).value
                            Me.testGuideObj.Max = Me.resultObj.Calculations(Count).MaxValue
                            Me.testGuideObj.Min = Me.resultObj.Calculations(Count).MinValue
                            Me.testGuideObj.KeyName = Me.resultObj.Calculations(Count).Key
                            ' With no stored limit rows, both limits are shown empty rather than
                            ' left unset.
                            If lHighList.Count <> 0 Then
                                Me.testGuideObj.High = lHighList.Item(Count - 1)
                                Me.testGuideObj.Low = lLowList.Item(Count - 1)

                            Else
                                Me.testGuideObj.High = ""
                                Me.testGuideObj.Low = ""
                            End If

                            Me.testGuideObj.Setting = Me.resultObj.Calculations(Count).SettingValueForTestGuide
                            ' Only the literal "None" is replaced by its translation; other
                            ' settings are shown as they are.
                            If Me.testGuideObj.Setting = "None" Then
                                Me.testGuideObj.Setting = commonClassObject.LanguageSet.Translate(PlugInID, "20211::None")
                            End If
                            ' FAILED maps to Fail and OK maps to Pass; every other status,
                            ' including in progress, gives an empty status text.
                            If Me.resultObj.Calculations(Count).Status = EResultStatus.RESULT_STATUS_FAILED Then
                                Me.testGuideObj.Status = commonClassObject.LanguageSet.Translate(PlugInID, "20343::Fail")
                            ElseIf Me.resultObj.Calculations(Count).Status = EResultStatus.RESULT_STATUS_OK Then
                                Me.testGuideObj.Status = commonClassObject.LanguageSet.Translate(PlugInID, "20342::Pass")
                            Else
                                Me.testGuideObj.Status = String.Empty
                            End If
                            Me.testGuideResultsListObj.Add(Me.testGuideObj)
                        Next
                    End If
StoreLimitRows:
                    ' The entry is replaced only for default limits or when the result has a standard.
                    If Me.defaultFlag OrElse (Not Me.resultObj Is Nothing AndAlso Not Me.resultObj.limitDataObj.Standards Is Nothing AndAlso Me.resultObj.limitDataObj.Standards.Count > 0) Then
                    'If feasibility is off then High and Low values are coming as empty
                    Dim nIndex As Integer
                    ' The scan keeps the last matching index. nIndex starts at 0, so when nothing
                    ' matches, the first entry is removed, and an empty list removes nothing. For
                    ' example, with values A, B, A and the checked standard A, index 2 is removed.
                    For iIndex As Integer = 0 To LImitValuesList.Count - 1
                        If LImitValuesList(iIndex).Value = ToolbarView.str_prevchecked Then

                            nIndex = iIndex

                        End If
                    Next

                    If LImitValuesList.Count <> 0 Then LImitValuesList.RemoveAt(nIndex)

                    Dim kvpHighandLow As KeyValuePair(Of Object, String)
                    ' Without defaultFlag, the key is the CompleteName of the first standard,
                    ' which the condition above guarantees exists; with defaultFlag, the key is
                    ' DefaultKeyName.
                    If Not Me.defaultFlag Then

                        ' When this point is reached for a result still in progress,
                        ' testGuideResultsListObj is the list kept from an earlier call, because
                        ' the rows were not rebuilt.
                        kvpHighandLow = New KeyValuePair(Of Object, String)(Me.testGuideResultsListObj,
                                                                            Me.resultObj.limitDataObj.Standards.
                                                                              Item(1).CompleteName)
                    Else
                        kvpHighandLow = New KeyValuePair(Of Object, String)(Me.testGuideResultsListObj, DefaultKeyName)
                        ' The same list reference is stored here and in TestGuideScreen, so later
                        ' changes to the list are visible through all three.
                        DeviceConfiguration.totalParametersselected = testGuideResultsListObj
                        TestGuideScreen.defaultresultobj = testGuideResultsListObj
                    End If

                    ' The new entry goes to the end, so list order changes; the lookups by value
                    ' above do not depend on order.
                    LImitValuesList.Add(kvpHighandLow)
                    End If
                Else
                    ' Stays False unless the test summary path below finds an existing result.
                    Me.resultCheck = False

                    If PlugInConstants.testsummaryFlag = True Then
                        If Not Me.ansurTestElementObject.Result Is Nothing Then
                            Me.resultCheck = True
                            If PreviousClick = False And Me.ansurTestElementObject.Result.Status = EResultStatus.RESULT_STATUS_TEST_IN_PROGRESS Then
                                ' When the test summary flag is set and a result exists,
                                ' control jumps back into the reset branch above. A result
                                ' still in progress, with no previous-click, skips straight to
                                ' storing the limit entry and keeps the existing rows. Any
                                ' other result rebuilds the rows at RebuildResultRows first.
                                GoTo StoreLimitRows
                            End If
                            GoTo RebuildResultRows
                        Else
                            Me.resultCheck = False
                        End If
                    End If
                End If

                ' With no result object yet, a new ResultPresenter is initialised from the
                ' element's configuration, limits and cplParamsList. Otherwise the resultObj field
                ' is attached, which may come from an earlier call when the element's Result was
                ' Nothing.
                If Me.resultObj Is Nothing Then
                    Me.resultObj = New ResultPresenter()
                    Me.resultObj.Initialize(DirectCast(Me.ansurTestElementObject.Configuration, ConfigPresenter), DirectCast(Me.ansurTestElementObject.Limits, LimitPresenter), Me.cplParamsList)
                    Me.ansurTestElementObject.Result = Me.resultObj
                Else
                    Me.ansurTestElementObject.Result = Me.resultObj
                End If

            Else
                ' Existing result without reset: rows are refreshed, but no new result object is
                ' created.
                If Not Me.ansurTestElementObject.Result Is Nothing Then
                    ' Rows are rebuilt only for finished results; results in progress or aborted
                    ' keep the rows from before.
                    If Not Me.ansurTestElementObject.Result.Status = EResultStatus.RESULT_STATUS_TEST_IN_PROGRESS And
                            Not Me.ansurTestElementObject.Result.Status = EResultStatus.RESULT_STATUS_ABORTED Then

                        If startCheck = False Then
                            testCount = 0
                        End If


                        Me.resultObj = DirectCast(Me.ansurTestElementObject.Result, ResultPresenter)
                        Me.testGuideResultsListObj = New List(Of TestGuideResults)()
                        Dim lHighList As New List(Of String)()
                        Dim lLowList As New List(Of String)()

                        ' Unlike the reset branch, this one does not check the key collection.
                        ' Only rows stored under the checked standard, or else under the
                        ' default key, are read; when neither is stored, every entry is read.
                        Dim strLimitKey As String = If(LImitValuesList.Any(Function(entry) entry.Value = ToolbarView.str_prevchecked), ToolbarView.str_prevchecked, DefaultKeyName)
                        Dim blnLimitKeyStored As Boolean = LImitValuesList.Any(Function(entry) entry.Value = strLimitKey)
                        For Each kvp As KeyValuePair(Of Object, String) In LImitValuesList
                            If blnLimitKeyStored AndAlso kvp.Value <> strLimitKey Then Continue For
                            For Count As Integer = 0 To CInt(kvp.Key.count - 1)
                                lHighList.Add(kvp.Key(Count).high.ToString())
                                lLowList.Add(kvp.Key(Count).low.ToString())
                            Next
                        Next
                        ' Same pairing by position as in the reset branch, with the same need for
                        ' enough limit items.
                        For Count As Integer = 1 To Me.resultObj.Calculations.Count

                            testGuideObj = New TestGuideResults()
                            Me.testGuideObj.ParameterName = Me.resultObj.Calculations(Count).Description
                            Me.testGuideObj.Unit = Me.resultObj.Calculations(Count).Unit
                            Me.testGuideObj.Average = Me.resultObj.Calculations(Count).AvgValue
                            Me.testGuideObj.Current = Me.resultObj.Calculations(Count).value
                            Me.testGuideObj.Max = Me.resultObj.Calculations(Count).MaxValue
                            Me.testGuideObj.Min = Me.resultObj.Calculations(Count).MinValue
                            Me.testGuideObj.KeyName = Me.resultObj.Calculations(Count).Key
                            If lHighList.Count <> 0 Then
                                Me.testGuideObj.High = lHighList.Item(Count - 1)
                                Me.testGuideObj.Low = lLowList.Item(Count - 1)

                            Else
                                Me.testGuideObj.High = ""
                                Me.testGuideObj.Low = ""
                            End If
                            Me.testGuideObj.Setting = Me.resultObj.Calculations(Count).SettingValueForTestGuide
                            If Me.testGuideObj.Setting = "None" Then
                                Me.testGuideObj.Setting = commonClassObject.LanguageSet.Translate(PlugInID, "20211::None")
                            End If
                            If Me.resultObj.Calculations(Count).Status = EResultStatus.RESULT_STATUS_FAILED Then
                                Me.testGuideObj.Status = commonClassObject.LanguageSet.Translate(PlugInID, "20343::Fail")
                            ElseIf Me.resultObj.Calculations(Count).Status = EResultStatus.RESULT_STATUS_OK Then
                                Me.testGuideObj.Status = commonClassObject.LanguageSet.Translate(PlugInID, "20342::Pass")
                            Else
                                Me.testGuideObj.Status = String.Empty
                            End If
                            Me.testGuideResultsListObj.Add(Me.testGuideObj)
                        Next
                    End If

                    ' An aborted result clears resultCheck; any other status sets it and copies it
                    ' to TestGuideScreen.isResultTrue and the form's resultCheckNext.
                    If Not Me.ansurTestElementObject.Result.Status = EResultStatus.RESULT_STATUS_ABORTED Then
                        Me.resultCheck = True
                        TestGuideScreen.isResultTrue = Me.resultCheck
                        Me.frmTestGuide.resultCheckNext = True
                    Else
                        Me.resultCheck = False

                    End If
                End If

                ' Unlike the reset path, the entry is replaced only when the result has standards,
                ' and defaultFlag alone is not enough; both cases publish the list reference.
                If Not Me.resultObj.limitDataObj.Standards Is Nothing AndAlso Me.resultObj.limitDataObj.Standards.Count > 0 Then

                    Dim kvpHighandLow As KeyValuePair(Of Object, String)
                    If Not Me.defaultFlag Then

                        kvpHighandLow = New KeyValuePair(Of Object, String)(Me.testGuideResultsListObj,
                                                                            Me.resultObj.limitDataObj.Standards.Item(1).CompleteName)
                        DeviceConfiguration.totalParametersselected = testGuideResultsListObj
                        TestGuideScreen.defaultresultobj = testGuideResultsListObj

                    Else
                        kvpHighandLow = New KeyValuePair(Of Object, String)(Me.testGuideResultsListObj, DefaultKeyName)
                        DeviceConfiguration.totalParametersselected = testGuideResultsListObj
                        TestGuideScreen.defaultresultobj = testGuideResultsListObj
                    End If
                    Dim nIndex As Integer
                    ' Same last-match scan as above: when nothing matches, the first entry is
                    ' removed.
                    For iIndex As Integer = 0 To LImitValuesList.Count - 1
                        If LImitValuesList(iIndex).Value = ToolbarView.str_prevchecked Then

                            nIndex = iIndex

                        End If
                    Next
                    If LImitValuesList.Count <> 0 Then LImitValuesList.RemoveAt(nIndex)

                    LImitValuesList.Add(kvpHighandLow)

                End If

            End If

            ' Cleared after either path, so default keying applies to one call only; it is not
            ' reached when an exception is thrown.
            Me.defaultFlag = False
        Catch ex As COMException
            Me.LogError("TestElementPresenter Exception while Creating result object", ex.StackTrace)
            Throw
        Catch ex As Exception
            Me.LogError("TestElementPresenter Exception while Creating result object", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles the form's graph values event. Each sample is stored in the result history and then
    ''' shown on the waveform, but only once CreateResultObject has set resultObj.
    ''' </summary>
    Private Sub frmTestGuide_GraphValues(ByVal graphsValues As DeviceAccess.GraphParameters, ByVal brdetect As Boolean, ByVal fzero As Boolean, ByVal calibration As Boolean) Handles frmTestGuide.TestGuide_GraphValues
        Try
            If Not Me.resultObj Is Nothing Then
                'Store values to result history
                Me.resultObj.StoreMeasurements(graphsValues)

                'code to display on waveform control
                'when the configuration 'showprevioustestresults' is enabled, change the method call
                ' by sending an extra parameter for previous test results. This helps in displaying
                'a result measured value and the previous result for each measured numeric result
                Me.resultObj.WaveFormData.Display(Me.showpreviousData, fzero, calibration, graphsValues.Counter, brdetect)
            End If

            ' Runs even when no result object exists yet, so the frame rate follows the sample
            ' counter from the first sample on.
            Me.AdjustFrameRate(graphsValues.Counter)
        Catch ex As Exception
            ' Rethrows unchanged and, unlike CreateResultObject, without logging.
            Throw
        End Try
    End Sub

End Class
