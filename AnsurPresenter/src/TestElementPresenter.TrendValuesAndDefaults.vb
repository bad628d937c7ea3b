' Turns rows of test-guide results into numeric trend arrays, one per parameter, and keeps a
' running minimum, maximum and average of each parameter's current value. It also decides, once
' per call, whether to take a trend sample after a time interval or after a count of calls.
' Several fields carry state from one call to the next: GDrawMaxMinAvg, the two "perform" flags,
' countTrendOccurence, trendInterval and trendBreadthInterval. A sample taken in one call makes
' the next call restart the running statistics. The file also loads default test-guide settings
' from whichever configuration object is set and computes limit values, reading the testGuideObj
' field that the default loader leaves behind.
Imports System.Globalization
Imports AnsurTypeLib
Imports Common
Imports DeviceAccess.DeviceManager
Imports Graph
Imports PlugInBO
Imports PlugInDTO
Imports PlugInPresenter
Imports PlugInView
Partial Public Class TestElementPresenter
    Implements ITestElement

#Region "Member Variabl"

#End Region

#Region "TestGuide UserControl events"
    ''' <summary>
    ''' For each result row the method fills a 14-slot array: slot 0 current, 1 max, 2 min, 3
    ''' average, 4 the stacked value, 5 high limit, 6 low limit, slots 7 to 12 left at 0, slot 13
    ''' fixed at 1. It passes that array with the row's running statistics to
    ''' resultObj.StoreCalculation. After the loop it runs one trend-sampling check for the whole
    ''' call.
    ''' </summary>
    Private Sub frmTestGuide_TrendValues(ByVal ListTestGuideResults As System.Collections.Generic.List(Of PlugInDTO.TestGuideResults), ByVal IERatioVal As Double, Optional ByVal stackedValueCalculated As Double = 0) Handles frmTestGuide.TestGuide_TrendValues
        Try

            ' Preserve keeps the statistics already held at each index, so position i accumulates
            ' across calls as long as the rows keep the same order. An empty list gives a
            ' zero-length array, and the loop below does not run.
            ReDim Preserve GDrawMaxMinAvg(ListTestGuideResults.Count - 1)
            Dim trendValue(13) As Double

            Dim d As Double
            ' The same array is reused for every row, so it is cleared first; slot 13 is set back
            ' to 1 each time.
            For i As Integer = 0 To ListTestGuideResults.Count - 1
                For j As Integer = 0 To 13
                    trendValue(j) = 0
                    If j = 13 Then
                        trendValue(j) = 1
                    End If
                Next

                ' IE values can arrive as ratio text, so this key is converted here and skipped by
                ' the generic numeric conversions further down.
                If (ListTestGuideResults(i).KeyName = "IE") Then
                    ' The unit of the last matching IE parameter wins. It is kept in
                    ' parameterUnitName, which is later passed to PerformTrendSampling.
                    For m As Int16 = 0 To configDataObj.FullBreathObject.ParameterSetting.ParameterList.Count - 1
                        If ListTestGuideResults(i).KeyName = configDataObj.FullBreathObject.ParameterSetting.ParameterList(m).KeyName Then
                            parameterUnitName = configDataObj.FullBreathObject.ParameterSetting.ParameterList(m).UnitSelected
                        End If
                    Next

                    If Not (ListTestGuideResults(i).Current Is Nothing) Then
                        If (ListTestGuideResults(i).Current.Contains(":")) Then
                            ' An IE ratio is reduced to the reciprocal of the part after the
                            ' colon: "1:2.5" gives 1 / 2.5 = 0.4. Without a colon the text is
                            ' converted directly, except a placeholder, which the branch below handles.
                            d = 1 / ListTestGuideResults(i).Current.Substring(ListTestGuideResults(i).Current.IndexOfAny(":") + 1, ListTestGuideResults(i).Current.Length - ListTestGuideResults(i).Current.IndexOf(":") - 1)

                        ElseIf Not (ListTestGuideResults(i).Current = "----" Or ListTestGuideResults(i).Current = "*****") Then
                            d = CDbl(ListTestGuideResults(i).Current)
                        End If
                        trendValue(0) = d
                    End If

                    ' The running statistics restart on the very first call, or when the previous
                    ' call took a sample, so each sample covers only the values gathered since the
                    ' last one.
                    If (samplingTrendPerform Or noOfBreathTrendPerform Or countTrendOccurence = 0) Then
                        GDrawMaxMinAvg(i).DrawMax = d
                        GDrawMaxMinAvg(i).DrawMin = d
                        GDrawMaxMinAvg(i).DrawAvg = 0
                        GDrawMaxMinAvg(i).DrawCurrent = 0
                        GDrawMaxMinAvg(i).DrawIncrementIndex = 0
                    End If

                    If GDrawMaxMinAvg(i).DrawMax < d Then
                        GDrawMaxMinAvg(i).DrawMax = d
                    End If

                    If GDrawMaxMinAvg(i).DrawMin > d Then
                        GDrawMaxMinAvg(i).DrawMin = d
                    End If

                    ' The average is the running sum divided by the count, rounded to 2 decimals.
                    ' For example, values 2, 3 and 3 give a sum of 8, a count of 3 and an average
                    ' of 2.67.
                    GDrawMaxMinAvg(i).DrawCurrent += d
                    GDrawMaxMinAvg(i).DrawIncrementIndex += 1
                    GDrawMaxMinAvg(i).DrawAvg = FormatNumber((GDrawMaxMinAvg(i).DrawCurrent / GDrawMaxMinAvg(i).DrawIncrementIndex), 2, True, , )

                    If Not (ListTestGuideResults(i).Max Is Nothing) Then
                        If (ListTestGuideResults(i).Max.Contains(":")) Then
                            ' Same reduction as for Current: "1:2" gives 1 / 2 = 0.5.
                            trendValue(1) = 1 / (ListTestGuideResults(i).Max.Substring(ListTestGuideResults(i).Max.IndexOfAny(":") + 1, ListTestGuideResults(i).Max.Length - ListTestGuideResults(i).Max.IndexOf(":") - 1))

                        ElseIf Not (ListTestGuideResults(i).Max = "----" Or ListTestGuideResults(i).Max = "*****") Then
                            trendValue(1) = ListTestGuideResults(i).Max
                        End If
                    End If

                    If Not (ListTestGuideResults(i).Min Is Nothing) Then
                        If (ListTestGuideResults(i).Min.Contains(":")) Then
                            trendValue(2) = 1 / (ListTestGuideResults(i).Min.Substring(ListTestGuideResults(i).Min.IndexOfAny(":") + 1, ListTestGuideResults(i).Min.Length - ListTestGuideResults(i).Min.IndexOf(":") - 1))
                        ElseIf Not (ListTestGuideResults(i).Min = "----" Or ListTestGuideResults(i).Min = "*****") Then
                            trendValue(2) = ListTestGuideResults(i).Min
                        End If

                    End If

                    If Not (ListTestGuideResults(i).Average Is Nothing) Then
                        If (ListTestGuideResults(i).Average.Contains(":")) Then
                            trendValue(3) = 1 / (ListTestGuideResults(i).Average.Substring(ListTestGuideResults(i).Average.IndexOfAny(":") + 1, ListTestGuideResults(i).Average.Length - ListTestGuideResults(i).Average.IndexOf(":") - 1))
                        ElseIf Not (ListTestGuideResults(i).Average = "----" Or ListTestGuideResults(i).Average = "*****") Then
                            trendValue(3) = ListTestGuideResults(i).Average
                        End If
                    End If
                End If

                ' Non-IE rows with numeric text are converted directly. Placeholder rows, and
                ' every IE row, go to the Else branch.
                If (Not (ListTestGuideResults(i).Current = "*****") And Not (ListTestGuideResults(i).Current = "----") And Not (ListTestGuideResults(i).KeyName = "IE")) Then
                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Current)) Then
                        trendValue(0) = CDbl(ListTestGuideResults(i).Current)
                    End If

                    If (samplingTrendPerform Or noOfBreathTrendPerform Or countTrendOccurence = 0) Then
                        If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Current)) Then
                            GDrawMaxMinAvg(i).DrawMax = CDbl(ListTestGuideResults(i).Current)
                            GDrawMaxMinAvg(i).DrawMin = CDbl(ListTestGuideResults(i).Current)
                            GDrawMaxMinAvg(i).DrawAvg = 0
                            GDrawMaxMinAvg(i).DrawCurrent = 0
                            GDrawMaxMinAvg(i).DrawIncrementIndex = 0
                        End If
                    End If

                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Current)) Then
                        If GDrawMaxMinAvg(i).DrawMax < CDbl(ListTestGuideResults(i).Current) Then
                            GDrawMaxMinAvg(i).DrawMax = CDbl(ListTestGuideResults(i).Current)
                        End If

                        If GDrawMaxMinAvg(i).DrawMin > CDbl(ListTestGuideResults(i).Current) Then
                            GDrawMaxMinAvg(i).DrawMin = CDbl(ListTestGuideResults(i).Current)
                        End If

                        GDrawMaxMinAvg(i).DrawCurrent += CDbl(ListTestGuideResults(i).Current)
                        GDrawMaxMinAvg(i).DrawIncrementIndex += 1
                        GDrawMaxMinAvg(i).DrawAvg = FormatNumber((GDrawMaxMinAvg(i).DrawCurrent / GDrawMaxMinAvg(i).DrawIncrementIndex), 2, True, , )
                    End If
                Else
                    ' A placeholder is replaced by the sentinel 10000000. For an IE row this
                    ' overwrites the value d set above; numeric IE values leave this branch
                    ' without change.
                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Current)) And ((ListTestGuideResults(i).Current = "----") Or (ListTestGuideResults(i).Current = "*****")) Then
                        trendValue(0) = 10000000
                    End If

                End If


                ' For IE rows the Else branch changes only placeholders into the sentinel, so the
                ' ratio values converted above are kept.
                If (Not (ListTestGuideResults(i).Max = "*****") And Not (ListTestGuideResults(i).Max = "----") And Not (ListTestGuideResults(i).KeyName = "IE")) Then
                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Max)) Then
                        trendValue(1) = CDbl(ListTestGuideResults(i).Max)
                    End If
                Else
                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Max)) And ((ListTestGuideResults(i).Max = "----") Or (ListTestGuideResults(i).Max = "*****")) Then
                        trendValue(1) = 10000000
                    End If
                End If

                If (Not (ListTestGuideResults(i).Min = "*****") And Not (ListTestGuideResults(i).Min = "----") And Not (ListTestGuideResults(i).KeyName = "IE")) Then
                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Min)) Then
                        trendValue(2) = CDbl(ListTestGuideResults(i).Min)
                    End If
                Else
                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Min)) And ((ListTestGuideResults(i).Min = "----") Or (ListTestGuideResults(i).Min = "*****")) Then
                        trendValue(2) = 10000000
                    End If
                End If

                If (Not (ListTestGuideResults(i).Average = "*****") And Not (ListTestGuideResults(i).Average = "----") And Not (ListTestGuideResults(i).KeyName = "IE")) Then
                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Average)) Then
                        trendValue(3) = CDbl(ListTestGuideResults(i).Average)
                    End If
                Else
                    If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Average)) And ((ListTestGuideResults(i).Average = "----") Or (ListTestGuideResults(i).Average = "*****")) Then
                        trendValue(3) = 10000000
                    End If
                End If

                ' Every row gets the same stacked value from the event argument.
                trendValue(4) = stackedValueCalculated

                ' An empty high limit becomes Double.MaxValue. Plain units convert directly; ratio
                ' units go through RatioNumber, so "1:n" keeps the denominator.
                If Not (String.IsNullOrEmpty(ListTestGuideResults(i).High)) Then
                    If (Not ListTestGuideResults(i).Unit = "1:n") And (Not ListTestGuideResults(i).Unit = "n:1") Then
                        trendValue(5) = CDbl(ListTestGuideResults(i).High)
                    ElseIf (ListTestGuideResults(i).Unit = "1:n") Then
                        ' Only the part after the colon is kept, without a leading or trailing
                        ' '-'. "1:2.5" becomes "2.5", which is then rounded to 2
                        ' decimals.
                        If Not String.IsNullOrEmpty(RatioNumber(ListTestGuideResults(i).High, True)) Then
                            trendValue(5) = FormatNumber((RatioNumber(ListTestGuideResults(i).High, True)), 2, True, , )
                        End If

                    ElseIf (ListTestGuideResults(i).Unit = "n:1") Then
                        ' Keeps the part before the colon, so "2.5:1" becomes "2.5".
                        If Not String.IsNullOrEmpty(RatioNumber(ListTestGuideResults(i).High, False)) Then
                            trendValue(5) = FormatNumber((RatioNumber(ListTestGuideResults(i).High, False)), 2, True, , )
                        End If
                    End If
                Else
                    trendValue(5) = Double.MaxValue
                End If

                ' Mirrors the high-limit handling: empty gives Double.MaxValue, and ratio units
                ' are cut with RatioNumber and rounded to 2 decimals.
                If Not (String.IsNullOrEmpty(ListTestGuideResults(i).Low)) Then
                    If (Not ListTestGuideResults(i).Unit = "1:n") And (Not ListTestGuideResults(i).Unit = "n:1") Then
                        trendValue(6) = CDbl(ListTestGuideResults(i).Low)
                    ElseIf (ListTestGuideResults(i).Unit = "1:n") Then
                        If Not String.IsNullOrEmpty(RatioNumber(ListTestGuideResults(i).Low, True)) Then
                            trendValue(6) = FormatNumber((RatioNumber(ListTestGuideResults(i).Low, True)), 2, True, , )
                        End If
                    ElseIf (ListTestGuideResults(i).Unit = "n:1") Then
                        If Not String.IsNullOrEmpty(RatioNumber(ListTestGuideResults(i).Low, False)) Then
                            trendValue(6) = FormatNumber((RatioNumber(ListTestGuideResults(i).Low, False)), 2, True, , )
                        End If
                    End If
                Else
                    trendValue(6) = Double.MaxValue
                End If

                ' CInt rounds to the nearest integer, with halves going to the even number, so a
                ' breath rate of "12.5" is stored as 12.
                If ListTestGuideResults(i).KeyName.ToString(CultureInfo.InvariantCulture) = "BR".ToString(CultureInfo.InvariantCulture) AndAlso Not String.IsNullOrEmpty(ListTestGuideResults(i).Current) AndAlso ListTestGuideResults(i).Current <> "----" AndAlso ListTestGuideResults(i).Current <> "*****" Then
                    PlugInConstants.BreathRate = CInt(ListTestGuideResults(i).Current)

                End If

                ' Without a result object, the running statistics are still updated, but nothing
                ' is stored.
                If resultObj IsNot Nothing Then
                    resultObj.StoreCalculation(ListTestGuideResults(i).KeyName, trendValue, GDrawMaxMinAvg(i).DrawMin, GDrawMaxMinAvg(i).DrawMax, GDrawMaxMinAvg(i).DrawAvg)
                End If

            Next

            ' Keeps the latest result rows for use elsewhere in the presenter.
            testGuideListObj = ListTestGuideResults

            'Checking the trend option according to setting for this test and performing trend according that (Timebase, Breath)
            If resultObj IsNot Nothing Then
                ' Time-based sampling has priority over breath-count sampling; only one of the two
                ' runs per call.
                If cplParamsList.TrendPreDefinedSettings.SamplingPeriodChecked Then
                    Dim trendObject As BETrendData = resultObj.Trends.LastItem
                    'Storing in res.. file for default trend 
                    samplingTrendPerform = False
                    If Not trendObject Is Nothing Then
                        ' Once the trend has run longer than TrendPeriod, it is stopped instead of
                        ' sampled.
                        If cplParamsList.TrendPreDefinedSettings.TrendPeriodchecked And (ElapsedTime - trendObject.StartTime) > cplParamsList.TrendPreDefinedSettings.TrendPeriod Then
                            resultObj.Trends.LastItem.StopTrend()
                        ElseIf (trendObject.IsActive = True) AndAlso (trendObject.Interval > 0) Then
                            ' A sample is due when the configured interval has passed since the
                            ' last one. For example, with Interval 5 and the last sample at 10,
                            ' sampling happens at the first call where ElapsedTime is 15 or more.
                            If ElapsedTime >= trendInterval + trendObject.Interval Then
                                trendInterval = ElapsedTime
                                resultObj.PerformTrendSampling(ElapsedTime, False, parameterUnitName)
                                'Sampling Period typed trend has been performed here
                                samplingTrendPerform = True
                            End If
                        End If
                        ' Marks the trend as time-based.
                        trendObject.BreathSelected = False
                    End If

                ElseIf cplParamsList.TrendPreDefinedSettings.NoOfBreadthChecked Then
                    Dim trendObject As BETrendData = resultObj.Trends.LastItem
                    noOfBreathTrendPerform = False 'Initializing the variable as false in next breathcycle 
                    If Not trendObject Is Nothing Then
                        If cplParamsList.TrendPreDefinedSettings.TrendPeriodchecked And (ElapsedTime - trendObject.StartTime) > cplParamsList.TrendPreDefinedSettings.TrendPeriod Then
                            resultObj.Trends.LastItem.StopTrend()

                        ElseIf trendObject.IsActive = True Then

                            ' The counter is 0 on the first call, so a sample is taken at once. It
                            ' is reset to 0 and then incremented to 1 below. With NoOfBreadth 3,
                            ' calls with the counter at 1 and 2 skip, and the next sample comes
                            ' when it reaches 3, which is every third call.
                            If trendBreadthInterval Mod cplParamsList.TrendPreDefinedSettings.NoOfBreadth = 0 Then
                                resultObj.PerformTrendSampling(ElapsedTime, False, parameterUnitName)
                                'No of breathCycle typed trend has been performed here
                                trendBreadthInterval = 0
                                noOfBreathTrendPerform = True

                            End If
                        End If
                        ' Marks the trend as breath-count based.
                        trendObject.BreathSelected = True
                    End If
                    ' The counter advances on every call, even when there is no trend object.
                    trendBreadthInterval += 1
                End If
            End If
            ' After the first call this is no longer 0, so only the perform flags can trigger a
            ' statistics reset.
            countTrendOccurence += 1
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages((Me), "Exception while updating the Trend Values" & [Date].Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.ApplicationError)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages((Me), "Exception while updating the Trend Values" & [Date].Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.ApplicationError)
            Throw
        Catch ex As Exception
            LogClass.LogMessages((Me), "Exception while updating the Trend Values" & [Date].Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.ApplicationError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text unchanged when there is no colon. With oneFirst it returns the part after
    ''' the colon with '-' trimmed from both ends ("1:-2" gives "2"); otherwise it returns the part
    ''' before the colon ("3:1" gives "3").
    ''' </summary>
    Private Shared Function RatioNumber(ByVal ratio As String, ByVal oneFirst As Boolean) As String
        Dim colonIndex As Integer = ratio.IndexOf(":"c)
        If colonIndex < 0 Then
            Return ratio
        ElseIf oneFirst Then
            Return ratio.Substring(colonIndex + 1).Trim("-"c)
        Else
            Return ratio.Substring(0, colonIndex)
        End If
    End Function

#End Region

#Region "To check Last 60 sec Sanpshot"

    ''' <summary>
    ''' testObject is typed Object, so GraphSettings and the rest are resolved by late binding at
    ''' run time. A missing member throws there.
    ''' </summary>
    Private Sub CheckIfLast60SecSnapshot(ByVal testObject As Object)
        PlugInConstants.IsLastSnapShot = Convert.ToBoolean(testObject.GraphSettings.SnapShotSetting.SnapshotApply.Value)
    End Sub

#End Region

#Region "Loading the Default values of TestGuide"

    ''' <summary>
    ''' FullBreath, Leak and ContinuousFlow configurations are checked in that order, and only the
    ''' first one that is set is used. Each sets the automatic-trend flag and the test duration in
    ''' seconds, then the default values are sent to the test-guide form.
    ''' </summary>
    Private Sub LoadDefaultConfigData() Handles frmTestGuide.TestGuide_LoadDefaultConfigData
        If Not configDataObj.FullBreathObject Is Nothing Then
            'Setting the Graph option from Default Graph setting to Display from Default Setup Screen to enable it in TestGuide Screen
            If (configDataObj.FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = "True") Then
                frmTestGuide.IsAutomaticTrendEnabled = True
            Else
                frmTestGuide.IsAutomaticTrendEnabled = False
            End If
            'End Graph Setting

            'Setting the Test Duration in Default Setting Screen
            If configDataObj.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = True Then
                iTestDuration = 0
            Else
                ' The duration is converted to seconds: 1 h 2 min 3 s gives 3600 + 120 + 3 = 3723.
                ' A duration of 0 means the test runs indefinitely.
                iTestDuration = ihour * 3600 + iMin * 60 + iSec
            End If
        ElseIf Not configDataObj.LeakTestObject Is Nothing Then
            'Setting the Graph option from Default Graph setting to Display from Default Setup Screen to enable it in TestGuide Screen
            If (configDataObj.LeakTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = "True") Then
                frmTestGuide.IsAutomaticTrendEnabled = True
            Else
                frmTestGuide.IsAutomaticTrendEnabled = False
            End If
            'End Graph Setting

            'Setting the Test Duration in Default Setting Screen
            If configDataObj.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = True Then
                iTestDuration = 0
            Else
                iTestDuration = ihour * 3600 + iMin * 60 + iSec
            End If
        ElseIf Not configDataObj.ContinuousFlowTestObject Is Nothing Then
            'Setting the Graph option from Default Graph setting to Display from Default Setup Screen to enable it in TestGuide Screen
            If (configDataObj.ContinuousFlowTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = "True") Then
                frmTestGuide.IsAutomaticTrendEnabled = True
            Else
                frmTestGuide.IsAutomaticTrendEnabled = False
            End If
            'End Graph Setting

            'Setting the Test Duration in Default Setting Screen
            If configDataObj.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked <> 0 Then
                iTestDuration = 0
            Else
                iTestDuration = ihour * 3600 + iMin * 60 + iSec
            End If
        End If


        ' When limit values exist, the form gets the first limit's Key together with the full
        ' limit list. Otherwise it gets a parameter list built from the configuration.
        If LImitValuesList.Count > 0 Then
            frmTestGuide.LoadDefaultValues(LImitValuesList(0).Key, iTestDuration, LImitValuesList)  'TestGuide In CLP window
        Else
            ' The list is built only for FullBreath or Leak configurations. For ContinuousFlow,
            ' testGuideResultsListObj is passed exactly as it already is.
            If Not configDataObj.FullBreathObject Is Nothing Then
                For paraCounter As Integer = 0 To configDataObj.FullBreathObject.ParameterSetting.ParameterList.Count - 1
                    ' The double negative means the parameter is checked.
                    If Not configDataObj.FullBreathObject.ParameterSetting.ParameterList(paraCounter).Checked = False Then
                        ' testGuideObj is a field. After the loop it holds the last checked
                        ' parameter, and CalculateLimitValue reads its Unit.
                        testGuideObj = New TestGuideResults
                        testGuideObj.ParameterName = configDataObj.FullBreathObject.ParameterSetting.ParameterList(paraCounter).DisplayName
                        testGuideObj.Unit = configDataObj.FullBreathObject.ParameterSetting.ParameterList(paraCounter).UnitSelected
                        testGuideObj.KeyName = configDataObj.FullBreathObject.ParameterSetting.ParameterList(paraCounter).KeyName
                        ' Entries are added only while KeyCollection is empty. Remove before Add
                        ' drops an existing entry that equals the new object before the new one is
                        ' appended.
                        If KeyCollection.Count = 0 Then
                            testGuideResultsListObj.Remove(testGuideObj)
                            testGuideResultsListObj.Add(testGuideObj)
                        End If
                    End If
                Next

            ElseIf Not configDataObj.LeakTestObject Is Nothing Then
                For paraCounter As Integer = 0 To configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails.Count - 1
                    If Not configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(paraCounter).Checked = False Then
                        testGuideObj = New TestGuideResults
                        testGuideObj.ParameterName = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(paraCounter).DisplayName
                        testGuideObj.Unit = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(paraCounter).UnitSelected
                        testGuideObj.KeyName = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(paraCounter).KeyName
                        If KeyCollection.Count = 0 Then
                            testGuideResultsListObj.Remove(testGuideObj)
                            testGuideResultsListObj.Add(testGuideObj)
                        End If
                    End If
                Next

            End If
            ' Hands the built or existing list, the duration and the possibly empty limit list to
            ' the form.
            frmTestGuide.LoadDefaultValues(testGuideResultsListObj, iTestDuration, LImitValuesList)  'TestGuide In CLP window
        End If
    End Sub
#End Region

#Region "calculation of limit values"
    ''' <summary>
    ''' Updates limitValue in place according to the operand text. A Nothing operand or an unknown
    ''' operand leaves limitValue unchanged.
    ''' </summary>
    Public Sub CalculateLimitValue(ByRef limitValue As Double, ByVal selectedOperand As String, ByVal settingValue As String)
        Try
            If Not selectedOperand Is Nothing Then
                ' Both sides are upper-cased, so the operand match ignores case.
                If selectedOperand.ToUpper = "x+y".ToUpper Then
                    limitValue = limitValue + CDbl(settingValue)
                ElseIf selectedOperand.ToUpper = "y".ToUpper Then
                    limitValue = limitValue
                ElseIf selectedOperand.ToUpper = "X+(X*Y%)".ToUpper Then
                    ' The percentage is applied to settingValue. With setting "50" and limitValue
                    ' 10, the result is 50 + 5 = 55. For a "1:n" unit with a non-zero HighValue
                    ' the percentage is subtracted instead, giving 45.
                    If testGuideObj.Unit = "1:n" And HighValue <> 0 Then
                        limitValue = settingValue - settingValue * limitValue / 100
                    Else
                        limitValue = settingValue + settingValue * limitValue / 100
                    End If
                End If
            End If

        Catch ex As Runtime.InteropServices.COMException
            ' The error is logged with the stack trace, then rethrown to the caller.
            LogError("TestElementPresenter Exception while calculating limit values", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("TestElementPresenter Exception while calculating limit values", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region


End Class
