' Builds the high and low limit tables for a test's checked parameters: one table per selected
' standard, or a single default table when the selection is missing or empty. ShowLimits is the
' entry point. It stores the limit data's standards and resets LImitValuesList. For each selected
' standard found in the limit data it calls ShowLimitValues; for a missing or empty selection it
' calls DefaultLimitValues. Both builders read the checked parameters of the full breath, leak or
' continuous flow configuration picked by TestID and make one TestGuideResults per parameter. Each
' appends its list, paired with a key, to LImitValuesList, and both feed totalParameters, which
' ends up in DeviceConfiguration.
Imports PlugInDTO
Imports PlugInBO
Imports DeviceAccess
Imports Common
Imports System.IO.Ports

Partial Public Class TestElementPresenter
    Implements AnsurTypeLib.ITestElement

    'collection used to store the consolidated if multiple parameters selected
    'collection used to store the Distinct keys
    'list used to store the keynames for collections

    'Created commonkeyList for adding all the LimitValue list

    Private Sub ShowLimits(ByVal ildLimits As AnsurTypeLib.ILimitData, ByVal iscSelected As AnsurTypeLib.IStandardColl)
        Dim iscCounter As Long
        Try

            ' miscLimitsObj is kept in a field because ShowLimitValues looks each standard up in
            ' it again. LImitValuesList is recreated on every call, so tables from an earlier call
            ' are dropped, while totalParameters is not reset here and keeps keys gathered by
            ' earlier calls.
            miscLimitsObj = ildLimits.Standards
            LImitValuesList = New List(Of KeyValuePair(Of Object, String))
            ' When the limit data has no standards but the selection is not empty, neither this
            ' loop nor the default branch runs, so LImitValuesList stays empty.
            If (iscSelected Is Nothing = False) AndAlso (miscLimitsObj Is Nothing = False) Then

                For Each Istd1 As AnsurTypeLib.IStandard In iscSelected 'Loop through selected parameters
                    ' A fresh ParamCollection per selected standard means duplicate keys are
                    ' filtered only inside one standard's table, so the same parameter can appear
                    ' in the tables of several standards.
                    ParamCollection = New Collection
                    Dim Istd2 As AnsurTypeLib.IStandard = Nothing
                    With Istd1
                        ' The selected standard is matched against the limit data by its alpha and
                        ' complete names; when the lookup yields Nothing the standard gets no
                        ' table.
                        Istd2 = (miscLimitsObj.Item(0, .AlphaName, .CompleteName))
                    End With
                    ' Holds the size of the whole selection, not the number of standards found in
                    ' the limit data.
                    iscSelectedCounter = iscSelected.Count ' set counter
                    If Not Istd2 Is Nothing Then
                        iscCounter += 1
                        ShowLimitValues(Istd2.AlphaName, Istd2.CompleteName)
                    End If
                Next
            End If
            ' Default limits are built only when the selection is missing or empty. A selection
            ' with no matching standards produces no default entries.
            If iscSelected Is Nothing OrElse iscSelected.Count = 0 Then
                DefaultLimitValues()
                DefaultKeyName = "D"
            End If
            ' The parameters of all shown standards are those the device's parameter packets fill.
            DeviceConfiguration.totalParametersselected = totalParameters
        Catch err As GasFlowAnalyzerException
            ' Each handler logs the same message with the stack trace, and Throw rethrows the
            ' original exception with its stack intact, so callers see the failure unchanged.
            LogError("20971::Exception while sending or receiving data.", err.StackTrace)
            Throw
        Catch err As System.Runtime.InteropServices.COMException
            LogError("20971::Exception while sending or receiving data.", err.StackTrace)
            Throw
        Catch err As Exception
            LogError("20971::Exception while sending or receiving data.", err.StackTrace)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Set Default Limit Values
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DefaultLimitValues()

        Dim limitKeyValuePairObj As KeyValuePair(Of Object, String)
        defaultFlag = True
        testGuideResultsListObj = New List(Of TestGuideResults)
        ' Both collections are emptied so the default table starts from nothing, and KeyCollection
        ' ends this method holding only the default key.
        ParamCollection.Clear()
        KeyCollection.Clear()
        ''Set high and low limit values when no parameter selected
        If TestID = PlugInConstants.FullBreadthParameterTestId Then
            ' Only checked parameters produce entries. High and Low are left as empty strings
            ' here, because CalculateLimitValue works on the presenter's HighValue and LowValue
            ' and neither is copied into the entry.
            For iParameterListIndex As Integer = 0 To configDataObj.FullBreathObject.ParameterSetting.ParameterList.Count - 1
                Dim iParameterFound As Boolean = False
                If configDataObj.FullBreathObject.ParameterSetting.ParameterList(iParameterListIndex).Checked = True Then
                    testGuideObj = New TestGuideResults
                    testGuideObj.ParameterName = configDataObj.FullBreathObject.ParameterSetting.ParameterList(iParameterListIndex).DisplayName
                    testGuideObj.Unit = configDataObj.FullBreathObject.ParameterSetting.ParameterList(iParameterListIndex).UnitSelected
                    testGuideObj.Setting = configDataObj.FullBreathObject.ParameterSetting.ParameterList(iParameterListIndex).Settings
                    testGuideObj.KeyName = configDataObj.FullBreathObject.ParameterSetting.ParameterList(iParameterListIndex).KeyName
                    testGuideObj.Current = Me.paramValue
                    testGuideObj.High = ""
                    testGuideObj.Low = ""

                    ' ParamCollection is keyed by KeyName, and the Contains guard keeps Add from
                    ' raising on a duplicate key, so a repeated key keeps its first entry. Keys of
                    ' a Visual Basic Collection compare without case, so "P1" and "p1" count as
                    ' one.
                    If Not ParamCollection.Contains(testGuideObj.KeyName) Then
                        ParamCollection.Add(testGuideObj.ParameterName, testGuideObj.KeyName)
                        testGuideResultsListObj.Add(testGuideObj)
                    End If



                    ' Both branches give the same rule, which is to add only when no entry already
                    ' shares the KeyName. For example, with keys A and B already present, a
                    ' checked parameter with key B sets iParameterFound and is skipped, while one
                    ' with key C is added.
                    If totalParameters.Count = 0 Then
                        totalParameters.Add(testGuideObj)
                    Else
                        For itotalParamIndex As Integer = 0 To totalParameters.Count - 1
                            If totalParameters.Item(itotalParamIndex).KeyName = testGuideObj.KeyName Then
                                iParameterFound = True
                            End If
                        Next

                        If Not iParameterFound Then
                            totalParameters.Add(testGuideObj)
                        End If
                    End If

                    ' The setting is compared with the translated "None" text, so the check
                    ' follows the current language. An empty operand is passed because no standard
                    ' supplies one in the default case.
                    If Not configDataObj.FullBreathObject.ParameterSetting.ParameterList(iParameterListIndex).Settings = commonClassObject.LanguageSet.Translate(Me.PlugInID, "20211::None") Then
                        CalculateLimitValue(Me.HighValue, "", configDataObj.FullBreathObject.ParameterSetting.ParameterList(iParameterListIndex).Settings)
                        CalculateLimitValue(Me.LowValue, "", configDataObj.FullBreathObject.ParameterSetting.ParameterList(iParameterListIndex).Settings)
                    End If
                End If
            Next
            ''Set high and low limit values when no parameter selected -- LeakTest
        ElseIf TestID = PlugInConstants.LeakTestId Then
            ' The leak test's entries sit one level deeper, under ParameterDetails, and otherwise
            ' go through the same steps as the full breath branch.
            For iParameterListIndex As Integer = 0 To configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails.Count - 1
                Dim iParameterFound As Boolean = False
                If configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iParameterListIndex).Checked = True Then
                    testGuideObj = New TestGuideResults
                    testGuideObj.ParameterName = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iParameterListIndex).DisplayName
                    testGuideObj.Unit = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iParameterListIndex).UnitSelected
                    testGuideObj.Setting = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iParameterListIndex).Settings
                    testGuideObj.KeyName = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iParameterListIndex).KeyName
                    testGuideObj.Current = Me.paramValue
                    testGuideObj.High = ""
                    testGuideObj.Low = ""
                    If Not ParamCollection.Contains(testGuideObj.KeyName) Then
                        ParamCollection.Add(testGuideObj.ParameterName, testGuideObj.KeyName)
                        testGuideResultsListObj.Add(testGuideObj)
                    End If
                    If totalParameters.Count = 0 Then
                        totalParameters.Add(testGuideObj)
                    Else
                        For itotalParamIndex As Integer = 0 To totalParameters.Count - 1
                            If totalParameters.Item(itotalParamIndex).KeyName = testGuideObj.KeyName Then
                                iParameterFound = True
                            End If
                        Next

                        If Not iParameterFound Then
                            totalParameters.Add(testGuideObj)
                        End If
                    End If


                    If Not configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iParameterListIndex).Settings = commonClassObject.LanguageSet.Translate(Me.PlugInID, "20211::None") Then
                        CalculateLimitValue(Me.HighValue, "", configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iParameterListIndex).Settings)
                        CalculateLimitValue(Me.LowValue, "", configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iParameterListIndex).Settings)
                    End If
                End If
            Next
            ''Set high and low limit values when no parameter selected --- ContinousFlowTestObject
        ElseIf TestID = PlugInConstants.ContinuosFlowTestId Then
            ' The continuous flow branch repeats the full breath steps on its own parameter list.
            For iParameterListIndex As Integer = 0 To configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList.Count - 1
                Dim iParameterFound As Boolean = False
                If configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iParameterListIndex).Checked = True Then
                    testGuideObj = New TestGuideResults
                    testGuideObj.ParameterName = configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iParameterListIndex).DisplayName
                    testGuideObj.Unit = configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iParameterListIndex).UnitSelected
                    testGuideObj.Setting = configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iParameterListIndex).Settings
                    testGuideObj.KeyName = configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iParameterListIndex).KeyName
                    testGuideObj.Current = Me.paramValue
                    testGuideObj.High = ""
                    testGuideObj.Low = ""
                    If Not ParamCollection.Contains(testGuideObj.KeyName) Then
                        ParamCollection.Add(testGuideObj.ParameterName, testGuideObj.KeyName)
                        testGuideResultsListObj.Add(testGuideObj)
                    End If

                    If totalParameters.Count = 0 Then
                        totalParameters.Add(testGuideObj)
                    Else
                        For itotalParamIndex As Integer = 0 To totalParameters.Count - 1
                            If totalParameters.Item(itotalParamIndex).KeyName = testGuideObj.KeyName Then
                                iParameterFound = True
                            End If
                        Next

                        If Not iParameterFound Then
                            totalParameters.Add(testGuideObj)
                        End If
                    End If


                    If Not configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iParameterListIndex).Settings = commonClassObject.LanguageSet.Translate(Me.PlugInID, "20211::None") Then
                        CalculateLimitValue(Me.HighValue, "", configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iParameterListIndex).Settings)
                        CalculateLimitValue(Me.LowValue, "", configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(iParameterListIndex).Settings)
                    End If
                End If
            Next
        End If


        ' The default table is stored under DefaultKeyName, which is the key that identifies it in
        ' LImitValuesList.
        KeyCollection.Add(DefaultKeyName)
        limitKeyValuePairObj = New KeyValuePair(Of Object, String)(testGuideResultsListObj, DefaultKeyName)
        LImitValuesList.Add(limitKeyValuePairObj)

    End Sub

    ''' <summary>
    ''' Set the limit values of a selected standard: each checked parameter takes the high and low
    ''' limits that the standard's limit with its key works out from the parameter's setting.
    ''' </summary>
    ''' <remarks>A parameter set to None, or whose limit has no operand, keeps empty limits.</remarks>
    Private Sub ShowLimitValues(ByVal alphaName As String, ByVal completeName As String)

        Dim limitKeyValuePairObj As KeyValuePair(Of Object, String)
        ' The standard is looked up again by name, and the caller has already checked that this
        ' lookup succeeds.
        Dim standardObject As AnsurTypeLib.IStandard = miscLimitsObj.Item(0, alphaName, completeName)
        ' Typed Object, so the three tests' parameter lists are read alike at run time.
        Dim parameterList As Object = Nothing
        Dim operand As String
        testGuideResultsListObj = New List(Of TestGuideResults)
        ' An unknown TestID leaves parameterList as Nothing, yet the standard still gets an empty
        ' table under its complete name below.
        If TestID = PlugInConstants.FullBreadthParameterTestId Then
            parameterList = configDataObj.FullBreathObject.ParameterSetting.ParameterList
        ElseIf TestID = PlugInConstants.LeakTestId Then
            parameterList = configDataObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails
        ElseIf TestID = PlugInConstants.ContinuosFlowTestId Then
            parameterList = configDataObj.ContinuousFlowTestObject.ParameterSetting.ParameterList
        End If
        If Not parameterList Is Nothing Then
            For iParameterListIndex As Integer = 0 To parameterList.Count - 1
                If parameterList(iParameterListIndex).Checked = True Then
                    testGuideObj = New TestGuideResults
                    testGuideObj.ParameterName = parameterList(iParameterListIndex).DisplayName
                    testGuideObj.Unit = parameterList(iParameterListIndex).UnitSelected
                    testGuideObj.Setting = parameterList(iParameterListIndex).Settings
                    testGuideObj.KeyName = parameterList(iParameterListIndex).KeyName
                    testGuideObj.Current = Me.paramValue
                    testGuideObj.High = ""
                    testGuideObj.Low = ""
                    ' Every limit of the standard is checked against the parameter. When several
                    ' limits share the key and pass, each one overwrites High and Low, so the last
                    ' one wins. `And` evaluates all three tests each time. Len of a Nothing string
                    ' is 0, so a missing operand counts as empty.
                    For Each limitItem As AnsurTypeLib.ILimit In standardObject.Limits
                        operand = limitItem.Operand(AnsurTypeLib.ELimitValueType.eLimitValueTypeActual)
                        If limitItem.Key = testGuideObj.KeyName And Len(operand) > 0 And Not testGuideObj.Setting = commonClassObject.LanguageSet.Translate(Me.PlugInID, "20211::None") Then
                            ' For a matching limit, High starts from the maximum argument and Low
                            ' from the actual argument. Each is then reworked by
                            ' CalculateLimitValue with the limit's operand and the parameter's
                            ' setting before it is copied into the entry. HighValue and LowValue
                            ' are shared fields and keep the last values after the loop.
                            Me.HighValue = limitItem.Argument(AnsurTypeLib.ELimitValueType.eLimitValueTypeMaximum)
                            Me.LowValue = limitItem.Argument(AnsurTypeLib.ELimitValueType.eLimitValueTypeActual)
                            CalculateLimitValue(Me.HighValue, operand, testGuideObj.Setting)
                            CalculateLimitValue(Me.LowValue, operand, testGuideObj.Setting)
                            testGuideObj.High = Me.HighValue
                            testGuideObj.Low = Me.LowValue
                        End If
                    Next
                    ' The entry is added only if this standard has not already listed the key. The
                    ' limit search above still runs for a skipped duplicate.
                    If Not ParamCollection.Contains(testGuideObj.KeyName) Then
                        ParamCollection.Add(testGuideObj.ParameterName, testGuideObj.KeyName)
                        testGuideResultsListObj.Add(testGuideObj)
                    End If
                    ' totalParameters keeps the first entry seen for each key across all
                    ' standards, so its limits are those worked out for the first standard that
                    ' listed the parameter.
                    If Not totalParameters.Exists(Function(total) total.KeyName = testGuideObj.KeyName) Then
                        totalParameters.Add(testGuideObj)
                    End If
                End If
            Next
        End If

        ' The standard's complete name is the key under which its table is stored in
        ' LImitValuesList.
        KeyCollection.Add(completeName)
        limitKeyValuePairObj = New KeyValuePair(Of Object, String)(testGuideResultsListObj, completeName)
        LImitValuesList.Add(limitKeyValuePairObj)

    End Sub

End Class
