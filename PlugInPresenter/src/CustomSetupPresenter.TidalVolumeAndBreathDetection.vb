' Fills the custom setup view with tidal volume, breath detection and parameter setting choices
' taken from the preference settings and from the full breath and continuous flow test interfaces.
' Each list goes to the view one item at a time as an ID and translated display name pair, with a
' flag marking the item to show as selected. The settings objects are held as Object, so their
' members are resolved at run time. Every method logs a failure with its stack trace and rethrows
' it, so callers still see the original exception.
Imports Common
Imports System.Runtime.InteropServices
Imports PlugInDTO

Partial Public Class CustomSetupPresenter

    ''' <summary>
    ''' Builds the VTPlus and VTMobile tidal volume lists, marking the entry whose ListValueID
    ''' equals SetValue. For example, with IDs 0, 1 and 2 and a SetValue of 1, only the second item
    ''' is sent with True. If no ID matches, every item is sent with False.
    ''' </summary>
    Public Sub LoadTidalVolume()
        Try
            Dim length = 0
            Dim selectedobj = Nothing

            'VTPlus
            length = Preference.VentilatorTestSettingsField.VTPlus.TidalVolume.ListValue.Length
            selectedobj = Preference.VentilatorTestSettingsField.VTPlus.TidalVolume

            For i As Integer = 0 To length - 1
                Dim x = selectedobj.ListValue(i)
                If x.ListValueID = selectedobj.SetValue Then
                    CustomSetupView.LoadFBPlusTidalVolumeItem(New KeyValuePair(Of Integer, String)(selectedobj.ListValue(i).ListValueID, Translate(selectedobj.ListValue(i).DisplayName)), True)
                Else
                    CustomSetupView.LoadFBPlusTidalVolumeItem(New KeyValuePair(Of Integer, String)(selectedobj.ListValue(i).ListValueID, Translate(selectedobj.ListValue(i).DisplayName)), False)
                End If

            Next

            'VTMobile
            length = Preference.VentilatorTestSettingsField.VTMobile.TidalVolume.ListValue.Length
            selectedobj = Preference.VentilatorTestSettingsField.VTMobile.TidalVolume
            For i As Integer = 0 To length - 1
                Dim x = selectedobj.ListValue(i)
                If x.ListValueID = selectedobj.SetValue Then
                    CustomSetupView.LoadFBMobileTidalVolumeItem(New KeyValuePair(Of Integer, String)(selectedobj.ListValue(i).ListValueID, Translate(selectedobj.ListValue(i).DisplayName)), True)
                Else
                    CustomSetupView.LoadFBMobileTidalVolumeItem(New KeyValuePair(Of Integer, String)(selectedobj.ListValue(i).ListValueID, Translate(selectedobj.ListValue(i).DisplayName)), False)
                End If
            Next

            'VT305
            length = Preference.VentilatorTestSettingsField.VT305.TidalVolume.ListValue.Length
            selectedobj = Preference.VentilatorTestSettingsField.VT305.TidalVolume
            ' VT305 gets only its first list entry, always sent as selected and with no ID. If
            ' that list is empty, the index throws and the general handler below logs and rethrows
            ' the error.
            Dim x1 = selectedobj.ListValue(0)
            CustomSetupView.LoadFBVT305TidalVolumeItem(Translate(x1.DisplayName), True)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            ' Throw with no argument rethrows the same exception object, so its original stack
            ' trace reaches the caller.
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
    ''' Fills the VTPlus breath detection list, choosing which entries appear and which is selected
    ''' from the view's TestId. It then calls BreathDetectionChanged so that dependent controls
    ''' match the loaded state.
    ''' </summary>
    Public Sub LoadBreathDetectionMode()
        Try

            Dim length = 0
            Dim selectedobj = Nothing
            Dim x = Nothing

            'VTPlus
            length = Preference.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue.Length
            selectedobj = Preference.VentilatorTestSettingsField.VTPlus.BreathDetectMode

            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then

                ' For the full breath parameter test, the last list entry is left out. With three
                ' entries, only indices 0 and 1 are sent, and the one matching SetValue is
                ' selected.
                For i As Integer = 0 To length - 2
                    x = selectedobj.ListValue(i)
                    If (x.ListValueID = selectedobj.SetValue) And Not (CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId) Then
                        CustomSetupView.LoadFBPlusBreathDetectionModeItem(New KeyValuePair(Of Integer, String)(selectedobj.ListValue(i).ListValueID, Translate(selectedobj.ListValue(i).DisplayName)), True)
                    Else
                        CustomSetupView.LoadFBPlusBreathDetectionModeItem(New KeyValuePair(Of Integer, String)(selectedobj.ListValue(i).ListValueID, Translate(selectedobj.ListValue(i).DisplayName)), False)
                    End If
                Next
            Else
                ' Any other test gets every entry. The entry with ID 0 is selected only for the
                ' continuous flow test; otherwise all entries are sent unselected.
                For i As Integer = 0 To length - 1
                    If (CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId) And selectedobj.ListValue(i).ListValueID = 0 Then
                        CustomSetupView.LoadFBPlusBreathDetectionModeItem(New KeyValuePair(Of Integer, String)(selectedobj.ListValue(i).ListValueID, Translate(selectedobj.ListValue(i).DisplayName)), True)
                    Else
                        CustomSetupView.LoadFBPlusBreathDetectionModeItem(New KeyValuePair(Of Integer, String)(selectedobj.ListValue(i).ListValueID, Translate(selectedobj.ListValue(i).DisplayName)), False)
                    End If
                Next
            End If

            BreathDetectionChanged()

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
    ''' Checks the full breath interface first. It then sets the four section labels from its
    ''' parameter setting and loads the predefined settings, parameter view, both data grids and
    ''' limits options, in that order.
    ''' </summary>
    Public Sub LoadFBParameterSettings()
        Try
            'Check control
            If FullBreathInterface Is Nothing Then
                ' The first handler below catches this exception, logs it and rethrows it, so a
                ' missing interface reaches the caller as a GasFlowAnalyzerException.
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If

            Dim paraSetting As Object = FullBreathInterface.ParameterSetting

            CustomSetupView.FBParameterSettingLabel = Translate(paraSetting.DisplayName)
            CustomSetupView.FBPredefinedSettingLabel = Translate(paraSetting.PredefinedSetting.DisplayName)
            CustomSetupView.FBParameterViewLabel = Translate(paraSetting.ParameterView.DisplayName)
            CustomSetupView.FBLimitsApplyLabel = Translate(paraSetting.LimitsApply.DisplayName)
            LoadPredefinedSetting()

            LoadParameterView()

            LoadFBDataGrid()
            LoadFBStandardDataGrid()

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
    ''' Continuous flow counterpart of the full breath loader. After the same interface check, it
    ''' sets only the parameter setting and limits labels, then loads its data grid and limits
    ''' options.
    ''' </summary>
    Public Sub LoadCFParameterSettings()
        Try
            'Check control
            If ContinuousFlowTestInterface Is Nothing Then
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If

            Dim paraSetting As Object = ContinuousFlowTestInterface.ParameterSetting
            ' The label text comes from the second item returned by GetListItem, not from
            ' ParameterSetting.
            CustomSetupView.LTParameterSettingLabel = Translate(ContinuousFlowTestInterface.GetListItem()(1).DisplayName)
            CustomSetupView.LTLimitsApplyLabel = Translate(ContinuousFlowTestInterface.ParameterSetting.LimitsApply.DisplayName)

            LoadCFDataGrid()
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


End Class
