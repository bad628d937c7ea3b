' Fills the custom setup view for whichever test is active (full breath, leak or continuous flow)
' and switches which settings panel is shown. The methods share the presenter's three test
' interfaces and CustomSetupView. Setting objects are read through late binding, so each member
' name is resolved at run time. LoadGasSettings and LoadingAutomaticSnapshotOptions push labels,
' lists and selections into the view, and ListSelectedIndexChange reacts to the user's choice in
' the settings list. Every method logs the failure with its stack trace and then rethrows it, so
' the caller still receives the exception.
Imports System.Runtime.InteropServices
Imports Common
Imports PlugInDTO
Imports PlugInBO
Imports DeviceAccess
Imports ansurCore

Partial Public Class CustomSetupPresenter

    ''' <summary>
    ''' Takes the gas label from the first interface that is set, checked in the order full breath,
    ''' leak, continuous flow. Later interfaces are ignored even if they are set too. If none is set
    ''' the label is left unchanged, but LoadControl(Preference) still runs.
    ''' </summary>
    Public Sub LoadGasSettings()
        Try
            ' FB
            If Not FullBreathInterface Is Nothing Then
                ' DisplayName is passed through Translate, so the view shows the localized text
                ' rather than the raw key.
                CustomSetupView.GasSettingLabel = Translate(FullBreathInterface.GasSetting.DisplayName)

                'Leak
            ElseIf Not LeakTestInterface Is Nothing Then
                CustomSetupView.GasSettingLabel = Translate(LeakTestInterface.GasSetting.DisplayName)

                'Continuous flow
            ElseIf Not ContinuousFlowTestInterface Is Nothing Then
                CustomSetupView.GasSettingLabel = Translate(ContinuousFlowTestInterface.GasSetting.DisplayName)
            End If

            'Degas seems not added. 
            CustomSetupView.LoadControl(Preference)
        Catch ex As GasFlowAnalyzerException
            ' The three handlers behave the same: log the same message, then rethrow. A bare Throw
            ' keeps the original stack trace, so callers see where the failure really came from.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Only the full breath test has these test-guide settings here. If FullBreathInterface is not
    ''' set, the method raises its own exception, which its own handler logs and rethrows.
    ''' </summary>
    Public Sub LoadFBTestGuideSettings()
        Try
            If Not FullBreathInterface Is Nothing Then
                ' Declared As Object, so SkipButton, NAButton and AutoAdvaneButton are looked up
                ' at run time. A member that does not exist raises a run-time exception, which the
                ' generic handler below catches, logs and rethrows.
                Dim testGuideSetting As Object = FullBreathInterface.TestGuideSetting
                'Label
                CustomSetupView.TestGuideLabel = Translate(testGuideSetting.DisplayName)

                'CheckBox
                CustomSetupView.SkipButtonLabel = Translate(testGuideSetting.SkipButton.DisplayName)
                ' Each checkbox caption comes from the DisplayName of the matching sub-setting and
                ' is translated before it reaches the view.
                CustomSetupView.NAButtonLabel = Translate(testGuideSetting.NAButton.DisplayName)
                ' The auto-advance caption is set through a method call on the view, while the
                ' other two captions are set as properties.
                CustomSetupView.SetAutoAdvanceLabel(Translate(testGuideSetting.AutoAdvaneButton.DisplayName))

                'Status
                CustomSetupView.SkipButtonChecked = testGuideSetting.SkipButton.Checked
                ' The checkbox states are copied from the stored settings, so the view opens
                ' showing the saved choices.
                CustomSetupView.NAButtonChecked = testGuideSetting.NAButton.Checked
                CustomSetupView.AutoAdvanceButtonChecked = testGuideSetting.AutoAdvaneButton.Checked
            Else
                ' Reached only when the full breath interface is missing. The message matches the
                ' log text used by the handlers.
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If

        Catch ex As GasFlowAnalyzerException
            ' Also catches the exception raised just above, so that case is logged once and then
            ' rethrown.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the branch by CustomSetupView.TestId, not by which interface is set. The interface
    ''' for that test must therefore exist, or the property chain throws and the handler logs and
    ''' rethrows. A TestId outside the three known tests leaves the view untouched.
    ''' </summary>
    Public Sub LoadingAutomaticSnapshotOptions()
        Try
            Dim itemCount As Integer
            ' Stays 0 when no option id equals the stored Value, so the first entry in the list is
            ' selected in that case.
            Dim selectedIndex As Integer = 0 'By default, no snapshot is selected
            Dim snapshotApplyToList = New List(Of Object)
            Dim snapshotApply As Object
            ' Each branch builds a list of pairs: the key is the option id and the value is its
            ' translated name. It also finds the position of the option whose id equals the stored
            ' Value.
            If CustomSetupView.TestId = EnumPlugInTestId.FullBreathTest Then
                'full breath
                itemCount = FullBreathInterface.GraphSettings.SnapShotSetting.SnapshotApply.SnapshotApply.Length
                snapshotApply = FullBreathInterface.GraphSettings.SnapShotSetting.SnapshotApply
                For i As Integer = 0 To itemCount - 1 Step +1
                    ' The loop does not stop at the first match, so if ids repeat the last one
                    ' wins. Example: ids {0, 1, 2} and Value 2 give selectedIndex 2. Value 5
                    ' matches nothing, so selectedIndex stays 0.
                    If snapshotApply.Value = snapshotApply.SnapshotApply(i).id Then
                        selectedIndex = i
                    End If

                    ' Items are added in array order, so a list position equals the array index
                    ' used for selectedIndex.
                    snapshotApplyToList.Add(New KeyValuePair(Of Integer, String)(snapshotApply.SnapshotApply(i).id, Translate(snapshotApply.SnapshotApply(i).DisplayName)))
                Next

                ' When the array is empty, the view list is not loaded and no selection is set.
                ' This avoids selecting index 0 in an empty list.
                If snapshotApplyToList.Count > 0 Then
                    CustomSetupView.LoadFBSnapshotApplyTo(snapshotApplyToList)
                    CustomSetupView.FBSnapshotApplyToSelectedIndex = selectedIndex
                End If

            ElseIf CustomSetupView.TestId = EnumPlugInTestId.LeakTest Then
                ' The leak branch uses the same matching and list building as full breath, but
                ' reads from LeakTestInterface.
                itemCount = LeakTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.SnapshotApply.Length
                snapshotApply = LeakTestInterface.GraphSettings.SnapShotSetting.SnapshotApply
                For i As Integer = 0 To itemCount - 1 Step +1
                    If snapshotApply.Value = snapshotApply.SnapshotApply(i).id Then
                        selectedIndex = i
                    End If

                    snapshotApplyToList.Add(New KeyValuePair(Of Integer, String)(snapshotApply.SnapshotApply(i).id, Translate(snapshotApply.SnapshotApply(i).DisplayName)))
                Next
                If snapshotApplyToList.Count > 0 Then
                    ' The leak options go to the LT snapshot control, while full breath uses its
                    ' own FB control.
                    CustomSetupView.LoadLTSnapshotApplyTo(snapshotApplyToList)
                    CustomSetupView.LTSnapshotApplyToSelectedIndex = selectedIndex
                End If

            ElseIf CustomSetupView.TestId = EnumPlugInTestId.ContinuousFlowTest Then
                ' The continuous flow branch reads its options from ContinuousFlowTestInterface.
                itemCount = ContinuousFlowTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.SnapshotApply.Length
                snapshotApply = ContinuousFlowTestInterface.GraphSettings.SnapShotSetting.SnapshotApply
                For i As Integer = 0 To itemCount - 1 Step +1
                    If snapshotApply.Value = snapshotApply.SnapshotApply(i).id Then
                        selectedIndex = i
                    End If

                    snapshotApplyToList.Add(New KeyValuePair(Of Integer, String)(snapshotApply.SnapshotApply(i).id, Translate(snapshotApply.SnapshotApply(i).DisplayName)))
                Next
                If snapshotApplyToList.Count > 0 Then
                    ' Continuous flow options are loaded into the LT snapshot control and its
                    ' selection index, the same ones the leak branch uses.
                    CustomSetupView.LoadLTSnapshotApplyTo(snapshotApplyToList)
                    CustomSetupView.LTSnapshotApplyToSelectedIndex = selectedIndex
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shows the one panel that matches the list position for the given test and hides the others.
    ''' It also sets the help text from that section of the test's interface. Leak offers positions
    ''' 0 to 3; full breath and continuous flow offer 0 to 4. A position outside these leaves the
    ''' view unchanged. An unknown testId raises an exception, which is logged and rethrown.
    ''' </summary>
    Public Sub ListSelectedIndexChange(ByVal testId As Long)
        Try
            ' testId comes in as a parameter, but the selected position is read from the view
            ' itself.
            If testId = EnumPlugInTestId.FullBreathTest Then
                ' Full breath positions: 0 test settings, 1 parameters, 2 graph, 3 gas, 4 test
                ' guide.
                Select Case CustomSetupView.ListSelectedIndex
                    Case 0
                        CustomSetupView.FBTestSettingVisible = True
                        ' Visibility changes even when the interface is missing. Only the help
                        ' text is skipped then, and it keeps its previous value.
                        If Not FullBreathInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(FullBreathInterface.TestSettings.HelpText)
                        End If
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.FBGraphSettingVisible = False
                        CustomSetupView.FBParameterSettingVisible = False
                        ' Full breath hides only FB panels, the gas panel and the test guide. LT
                        ' panels are not touched here.
                        CustomSetupView.GasSettingVisible = False
                    Case 1
                        CustomSetupView.FBParameterSettingVisible = True
                        If Not FullBreathInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(FullBreathInterface.ParameterSetting.HelpText)
                        End If
                        CustomSetupView.FBTestSettingVisible = False
                        CustomSetupView.FBGraphSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.GasSettingVisible = False
                    Case 2
                        CustomSetupView.FBGraphSettingVisible = True
                        If Not FullBreathInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(FullBreathInterface.GraphSettings.HelpText)
                        End If
                        CustomSetupView.FBTestSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.FBParameterSettingVisible = False
                        CustomSetupView.GasSettingVisible = False
                    Case 3
                        CustomSetupView.GasSettingVisible = True
                        If Not FullBreathInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(FullBreathInterface.GasSetting.HelpText)
                        End If
                        CustomSetupView.FBTestSettingVisible = False
                        CustomSetupView.FBGraphSettingVisible = False
                        CustomSetupView.FBParameterSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                    Case 4
                        CustomSetupView.TestGuideVisible = True
                        If Not FullBreathInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(FullBreathInterface.TestGuideSetting.HelpText)
                        End If
                        CustomSetupView.FBTestSettingVisible = False
                        CustomSetupView.FBGraphSettingVisible = False
                        CustomSetupView.FBParameterSettingVisible = False
                        CustomSetupView.GasSettingVisible = False
                End Select
            ElseIf testId = EnumPlugInTestId.LeakTest Then
                ' Leak positions: 0 test settings, 1 parameters, 2 graph, 3 test guide. There is
                ' no gas entry at this position.
                Select Case CustomSetupView.ListSelectedIndex
                    Case 0
                        CustomSetupView.LTTestSettingVisible = True
                        If Not LeakTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(LeakTestInterface.TestSettings.HelpText)
                        End If
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.LTParameterSettingVisible = False
                        ' Leak switches only the LT panels and the test guide. FB panels and the
                        ' gas panel keep whatever state they had before.
                        CustomSetupView.LTGraphSettingVisible = False
                    Case 1
                        CustomSetupView.LTParameterSettingVisible = True
                        If Not LeakTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(LeakTestInterface.ParameterSetting.HelpText)
                        End If
                        CustomSetupView.LTTestSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.LTGraphSettingVisible = False
                    Case 2
                        CustomSetupView.LTGraphSettingVisible = True
                        If Not LeakTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(LeakTestInterface.GraphSettings.HelpText)
                        End If
                        CustomSetupView.LTTestSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.LTParameterSettingVisible = False
                    Case 3
                        ' Position 3 means the test guide for leak, but the gas panel for the
                        ' other two tests.
                        CustomSetupView.TestGuideVisible = True
                        If Not LeakTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(LeakTestInterface.TestGuideSetting.HelpText)
                        End If
                        CustomSetupView.LTTestSettingVisible = False
                        CustomSetupView.LTParameterSettingVisible = False
                        CustomSetupView.LTGraphSettingVisible = False
                End Select
            ElseIf testId = EnumPlugInTestId.ContinuousFlowTest Then
                ' Continuous flow reuses panels from both families: position 0 shows the FB test
                ' settings panel, 1 and 2 show the LT parameter and graph panels, 3 gas, 4 test
                ' guide. Example: position 1 makes LTParameterSettingVisible True and takes help
                ' from ContinuousFlowTestInterface.ParameterSetting.
                Select Case CustomSetupView.ListSelectedIndex
                    Case 0
                        CustomSetupView.FBTestSettingVisible = True
                        If Not ContinuousFlowTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(ContinuousFlowTestInterface.TestSettings.HelpText)
                        End If
                        ' Because its panels come from both families, every case in this branch
                        ' hides both the FB and the LT panels it is not showing.
                        CustomSetupView.LTParameterSettingVisible = False
                        CustomSetupView.LTGraphSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.FBGraphSettingVisible = False
                        CustomSetupView.FBParameterSettingVisible = False
                        CustomSetupView.GasSettingVisible = False
                    Case 1
                        CustomSetupView.LTParameterSettingVisible = True
                        If Not ContinuousFlowTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(ContinuousFlowTestInterface.ParameterSetting.HelpText)
                        End If
                        CustomSetupView.FBTestSettingVisible = False
                        CustomSetupView.LTGraphSettingVisible = False
                        CustomSetupView.FBGraphSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.GasSettingVisible = False
                    Case 2
                        CustomSetupView.LTGraphSettingVisible = True
                        If Not ContinuousFlowTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(ContinuousFlowTestInterface.GraphSettings.HelpText)
                        End If
                        CustomSetupView.LTParameterSettingVisible = False
                        CustomSetupView.FBTestSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                        CustomSetupView.FBParameterSettingVisible = False
                        CustomSetupView.GasSettingVisible = False
                    Case 3
                        ' The gas panel is shared with full breath. Its help text comes from the
                        ' continuous flow gas setting.
                        CustomSetupView.GasSettingVisible = True
                        If Not ContinuousFlowTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(ContinuousFlowTestInterface.GasSetting.HelpText)
                        End If
                        CustomSetupView.LTParameterSettingVisible = False
                        CustomSetupView.LTGraphSettingVisible = False
                        CustomSetupView.FBTestSettingVisible = False
                        CustomSetupView.FBGraphSettingVisible = False
                        CustomSetupView.FBParameterSettingVisible = False
                        CustomSetupView.TestGuideVisible = False
                    Case 4
                        ' Continuous flow's test guide panel is the same control used by full
                        ' breath and leak.
                        CustomSetupView.TestGuideVisible = True
                        If Not ContinuousFlowTestInterface Is Nothing Then
                            CustomSetupView.HelpText = Translate(ContinuousFlowTestInterface.TestGuideSetting.HelpText)
                        End If
                        CustomSetupView.LTParameterSettingVisible = False
                        CustomSetupView.LTGraphSettingVisible = False
                        CustomSetupView.FBTestSettingVisible = False
                        CustomSetupView.FBGraphSettingVisible = False
                        CustomSetupView.FBParameterSettingVisible = False
                        CustomSetupView.GasSettingVisible = False
                End Select
            Else
                ' Any testId other than the three known tests ends up here, and the handler below
                ' logs it and rethrows.
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If
        Catch ex As GasFlowAnalyzerException
            ' Same handling as the other methods: the same log text for every exception type, then
            ' a rethrow that keeps the original stack.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

End Class
