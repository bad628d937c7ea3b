' Fills the test guide form with the current device's port, gas correction and zeroing settings,
' keeps a frame lag counter, and moves timing data and results between the form, the result object
' and the test setup. CurrentDeviceMaxMinSettings turns each configured set value into a
' translated display name by matching it against its option list, then passes four strings to the
' form in a single UpdateMaxMinSettings call. The form's events copy elapsed time and start and
' end times into resultObj, so resultObj must exist while those events can fire. UpdateResult
' either clears resultObj and the element's result, or registers this presenter with the test
' setup. Most methods log any exception and then rethrow it.
#Region "Imports"
Imports AnsurTypeLib
Imports System.Windows.Forms
Imports PlugInPresenter
Imports System.Runtime.InteropServices
Imports Common
Imports DeviceAccess
Imports PlugInView
#End Region

Partial Public Class TestElementPresenter
    Implements AnsurTypeLib.ITestElement

#Region "Fields"

#End Region
    'Resetting the Max Min properties  depending on test id
    Public Sub CurrentDeviceMaxMinSettings(ByVal currentDevice As String)

        ' Any exception in this method is logged and passed on to the caller, so a failed lookup leaves
        ' the screen settings as they were.
        Try
            ' CType throws if Configuration is not a ConfigPresenter; the handler below logs that
            ' and rethrows it. configDataObj is a field, and frmTestGuide_UpdateTimerData reads it
            ' as well.
            configDataObj = CType(Configuration, ConfigPresenter)
            ' All four strings start empty. A lookup that finds no matching list entry leaves its
            ' field as it was set here, and the form receives that value.
            Dim strFlowPort As String = String.Empty
            Dim strPressureport As String = String.Empty
            Dim strDefault As String = String.Empty
            Dim strAutoZero As String = String.Empty
            ' Only the exact strings "VT305" and "VT Plus" are handled. Any other device name, or
            ' a test ID other than the three checked, sends nothing to the form.
            If currentDevice = "VT305" Then
                If TestID = PlugInConstants.FullBreadthParameterTestId Then
                    ' Each lookup scans ListValue for the entry whose ListValueID equals SetValue
                    ' and translates its DisplayName in the "VTPlus" context. Loops without Exit
                    ' For run to the end, so with duplicate IDs the last match wins. Loops with
                    ' Exit For keep the first match. An empty list skips the loop.
                    For intFlowPortCount = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue.Length - 1
                        If configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(intFlowPortCount).ListValueID Then
                            strFlowPort = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(intFlowPortCount).DisplayName)
                        End If
                    Next
                    ' VT305 always shows the first zeroing mode entry, not its set value. An
                    ' empty list throws, and the outer handler logs and rethrows the exception.
                    strAutoZero = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.ZeroingMode.ListValue(0).DisplayName)
                    ' VT305 does no gas correction lookup, so the default field gets a single
                    ' space and the pressure port stays empty for this test.
                    strDefault = " "
                    strPressureport = ""
                    frmTestGuide.UpdateMaxMinSettings(strFlowPort, strPressureport, strDefault, strAutoZero, TestID)
                ElseIf TestID = PlugInConstants.LeakTestId Then
                    ' The pressure port is first seeded with the raw set value as text. If no list
                    ' entry has a matching ID, that untranslated text is what reaches the form. A
                    ' match replaces it with the translated display name.
                    strPressureport = CStr(configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue)
                    strFlowPort = CStr(configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue)
                    ' Exit For keeps the first entry whose ID matches the set value.
                    For intPressurePortCount = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue.Length - 1
                        If configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(intPressurePortCount).ListValueID Then
                            strPressureport = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(intPressurePortCount).DisplayName)
                            Exit For
                        End If
                    Next
                    For intFlowPortCount = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue.Length - 1
                        If configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(intFlowPortCount).ListValueID Then
                            strFlowPort = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(intFlowPortCount).DisplayName)
                            Exit For
                        End If
                    Next
                    ' This uses the same first-entry rule for zeroing mode as the full breath
                    ' branch.
                    strAutoZero = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.ZeroingMode.ListValue(0).DisplayName)
                    strFlowPort = ""
                    strDefault = " "
                    frmTestGuide.UpdateMaxMinSettings(strFlowPort, strPressureport, strDefault, strAutoZero, TestID)
                ElseIf TestID = PlugInConstants.ContinuosFlowTestId Then
                    ' For the VT305 continuous flow test the pressure port is never assigned, so
                    ' it stays at the empty string from initialization.
                    For intFlowPortCount = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue.Length - 1
                        If configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(intFlowPortCount).ListValueID Then
                            strFlowPort = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(intFlowPortCount).DisplayName)
                        End If
                    Next
                    strAutoZero = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VT305.ZeroingMode.ListValue(0).DisplayName)
                    strDefault = " "
                    frmTestGuide.UpdateMaxMinSettings(strFlowPort, strPressureport, strDefault, strAutoZero, TestID)
                End If
            ElseIf currentDevice = "VT Plus" Then
                ' For VT Plus the default field carries the translated gas correction mode, read
                ' from the VTPlusMobile gas settings. VT305 uses a space there instead.
                If TestID = PlugInConstants.FullBreadthParameterTestId Then
                    For intFlowPortCount = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                        If configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(intFlowPortCount).ListValueID Then
                            strFlowPort = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(intFlowPortCount).DisplayName)
                        End If
                    Next
                    For intGasDesignCount = 0 To configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
                        If configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(intGasDesignCount).ListValueID Then
                            strDefault = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(intGasDesignCount).DisplayName)
                        End If
                    Next
                    ' VT Plus passes the zeroing mode set value converted with CStr, not a
                    ' translated display name. VT305 uses the first list entry's translated name.
                    strAutoZero = CStr(configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue)
                    strPressureport = ""
                    frmTestGuide.UpdateMaxMinSettings(strFlowPort, strPressureport, strDefault, strAutoZero, TestID)
                ElseIf TestID = PlugInConstants.LeakTestId Then
                    ' The VT Plus leak test never assigns the flow port, so the form receives the
                    ' empty string from initialization for it.
                    For intPressurePortCount = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue.Length - 1
                        If configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(intPressurePortCount).ListValueID Then
                            strPressureport = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(intPressurePortCount).DisplayName)
                            Exit For
                        End If
                    Next
                    For intGasDesignCount = 0 To configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
                        If configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(intGasDesignCount).ListValueID Then
                            strDefault = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(intGasDesignCount).DisplayName)
                            Exit For
                        End If
                    Next
                    strAutoZero = CStr(configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue)
                    frmTestGuide.UpdateMaxMinSettings(strFlowPort, strPressureport, strDefault, strAutoZero, TestID)
                ElseIf TestID = PlugInConstants.ContinuosFlowTestId Then
                    ' Only the VT Plus continuous flow branch updates the form's NA and Skip
                    ' button flags. They are copied from the continuous flow test guide settings
                    ' before the port lookups run.
                    frmTestGuide.bNAButtonStatus = CBool(configDataObj.ContinuousFlowTestObject.TestGuideSetting.NAButton.Checked)
                    frmTestGuide.bSkipButtonStatus = CBool(configDataObj.ContinuousFlowTestObject.TestGuideSetting.SkipButton.Checked)
                    For intFlowPortCount = 0 To configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                        If configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(intFlowPortCount).ListValueID Then
                            strFlowPort = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(intFlowPortCount).DisplayName)
                        End If
                    Next
                    For intGasDesignCount = 0 To configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
                        If configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(intGasDesignCount).ListValueID Then
                            strDefault = commonClassObject.LanguageSet.Translate("VTPlus", configDataObj.PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(intGasDesignCount).DisplayName)
                        End If
                    Next
                    strAutoZero = CStr(configDataObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue)
                    strPressureport = ""
                    frmTestGuide.UpdateMaxMinSettings(strFlowPort, strPressureport, strDefault, strAutoZero, TestID)
                End If
            End If
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, so the
            ' caller sees where it actually failed.
            LogError("TestElementPresenter Exception - Updating the max min settings", ex.StackTrace)
            Throw
        End Try
    End Sub

#Region "AdjustFrameRate"
    ''' <summary>
    ''' This keeps frameLagCount within a band of plus or minus ten. Each sample above 1 counts up,
    ''' a sample of 0 counts down, and values of 1 or below 0 leave it unchanged.
    ''' </summary>
    Private Sub AdjustFrameRate(ByVal iCounter As Double)
        Try
            Dim Frameover As Long
            Dim iNumberofFrameOver As Integer
            iNumberofFrameOver = 10


            If True Then
                ' Assigning the Double to a Long rounds to the nearest whole number, with ties
                ' going to the even one. So 0.4 and 0.5 become 0 and count down, 1.4 becomes 1 and
                ' changes nothing, and 1.5 becomes 2 and counts up.
                Frameover = iCounter
                If Frameover > 1 Then
                    frameLagCount = frameLagCount + 1
                ElseIf Frameover = 0 Then
                    frameLagCount = frameLagCount - 1
                End If
                ' When the counter passes either bound it resets to zero instead of being clamped.
                ' For example, with the counter at 10, a sample of 2 makes it 11 and then 0. With
                ' the counter at -10, a sample of 0 makes it -11 and then 0.
                If frameLagCount > iNumberofFrameOver Then
                    frameLagCount = 0
                ElseIf frameLagCount < -iNumberofFrameOver Then
                    frameLagCount = 0
                End If
            End If
        Catch ex As COMException
            LogError("TestElementPresenter Exception- Adjusting the frame rate", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("TestElementPresenter Exception - Adjusting the frame rate", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "Update Result"
    ''' <summary>
    ''' To register the result object in the test setup of the active object
    ''' </summary>
    ''' <remarks></remarks>
    Sub UpdateResult()
        Try
            Dim result As ResultPresenter

            ' discardResults is checked first and wins over updateResultTrue. If both flags are
            ' False, nothing changes.
            If discardResults Then
                ' The form may not exist yet, so its graph is cleared only when it is present. The
                ' result references are cleared either way.
                If Not frmTestGuide Is Nothing Then frmTestGuide.ClearGraph()
                ' Once resultObj is Nothing, the elapsed time and timer data handlers below fail
                ' if the form raises its events again.
                resultObj = Nothing
                ansurTestElementObject.Result = Nothing
            ElseIf updateResultTrue Then
                'Register the result object in the test setup 
                result = ansurTestElementObject.Result

                If Not result Is Nothing Then
                    ' The service record is built from the element's filter before registration,
                    ' so the registered result already contains it.
                    result.CreateServiceRecord(ansurTestElementObject.Filter)
                    ' MTI data is stored and its id is attached to the result only for actions
                    ' other than service, and before Register runs.
                    If testSetUpObj.Action <> ETestAction.TEST_ACTION_SERVICE Then
                        result.LocalMtiId = StoreMtiData()
                    End If
                    ' Registration happens only when the element has a result. With no result, the
                    ' test setup does not learn about this presenter from this call.
                    testSetUpObj.Register(Me)
                End If
            End If
        Catch ex As COMException
            LogError("TestElementPresenter Exception- Updating the result", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("TestElementPresenter Exception - Updating the result", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The elapsed time is kept both on the presenter and on resultObj. resultObj must not be
    ''' Nothing when the form raises this event.
    ''' </summary>
    Private Sub frmTestGuide_UpdateElapsedTime(ByVal iElapsedTime As Integer) Handles frmTestGuide.UpdateElapsedTime
        ElapsedTime = iElapsedTime
        resultObj.ElapsedTime = iElapsedTime
    End Sub
    ''' <summary>
    ''' When the device configuration asks for default test guide values, the limits are shown again
    ''' for the element's limits and the selected standards. Nothing happens until a test setup
    ''' exists.
    ''' </summary>
    Private Sub deviceConfigurationObj_GetDefaultTestGuideValues() Handles deviceConfigurationObj.GetDefaultTestGuideValues
        If Not testSetUpObj Is Nothing Then
            ShowLimits(ansurTestElementObject.Limits, testSetUpObj.SelectedStandards)
        End If
    End Sub

    Private Sub frmTestGuide_UpdateTimerData(ByVal StartTime As String, ByVal TestProcedureEndTime As String, ByVal TestProcedureStartTime As String) Handles frmTestGuide.UpdateTimerData
        Try
            ' PlugInConstants.TestDurationStart is shared state. It is set only while it is
            ' Nothing, so later calls keep the first start time, and the result's procedure start
            ' time comes from it rather than from this call's arguments.
            If (PlugInConstants.TestDurationStart Is Nothing) Then
                PlugInConstants.TestDurationStart = StartTime

            End If
            resultObj.StartTime = StartTime
            resultObj.TestProcedureStartTime = PlugInConstants.TestDurationStart
            ' The end time is overwritten on every call, both on the result and in the shared
            ' PlugInConstants.TestDurationEnd.
            resultObj.TestProcedureEndTime = TestProcedureEndTime

            PlugInConstants.TestDurationEnd = TestProcedureEndTime

            ' The duration text joins the configured hours, minutes and seconds with colons and
            ' adds no padding. Numeric set values of 1, 5 and 0 give "1:5:0". Any other test ID
            ' leaves DurationValue unchanged.
            If TestID = PlugInConstants.FullBreadthParameterTestId Then
                resultObj.DurationValue = CStr(configDataObj.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue) & ":" & CStr(configDataObj.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue) & ":" & CStr(configDataObj.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue)
            ElseIf TestID = PlugInConstants.LeakTestId Then
                resultObj.DurationValue = CStr(configDataObj.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue) & ":" & CStr(configDataObj.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue) & ":" & CStr(configDataObj.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue)
            ElseIf TestID = PlugInConstants.ContinuosFlowTestId Then
                resultObj.DurationValue = CStr(configDataObj.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue) & ":" & CStr(configDataObj.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue) & ":" & CStr(configDataObj.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue)
            End If
        Catch ex As COMException
            LogError("Exception when stopping the test.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when stopping the test.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This translates in the context of this plug-in's PlugInID, whereas
    ''' CurrentDeviceMaxMinSettings always uses "VTPlus". It returns Nothing when commonClassObject
    ''' is not set, so callers must handle a missing translation.
    ''' </summary>
    Public Function Translate(ByVal text As String) As String
        Try
            If Not commonClassObject Is Nothing Then
                Return commonClassObject.LanguageSet.Translate(PlugInID, text)
            End If
            Return Nothing
        Catch ex As COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Function
End Class
