' Fills the custom setup view's full breath and continuous flow controls from the parameter
' settings exposed by FullBreathInterface and ContinuousFlowTestInterface. Two methods fill the
' predefined setting and parameter view lists and select the entry whose ParamID matches the
' source's DefaultValue. The other two copy each source parameter into detail objects, bind them
' to a grid through a BindingSource and add a translated Unit combo column. Settings are read
' late-bound through Object variables, so member names are resolved at run time. Every method logs
' any exception with its stack trace and rethrows it.
Imports Common
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports PlugInDTO

Partial Public Class CustomSetupPresenter

#Region "Private Members"
#End Region

    ''' <summary>
    ''' Adds one translated item per predefined setting to the view, then selects the matching
    ''' default. When FullBreathInterface is Nothing the count stays 0, so nothing is added and the
    ''' selected index is left unchanged.
    ''' </summary>
    Public Sub LoadPredefinedSetting()
        Try
            Dim countPredefinedSettings As Integer
            Dim predefinedSettings As Object
            If Not FullBreathInterface Is Nothing Then
                ' The count comes from PrefTypeID.Length, and the loop reads the same array
                ' through the late-bound predefinedSettings object.
                countPredefinedSettings = FullBreathInterface.ParameterSetting.PredefinedSetting.PrefTypeID.Length
                predefinedSettings = FullBreathInterface.ParameterSetting.PredefinedSetting
            ElseIf Not ContinuousFlowTestInterface Is Nothing Then

            Else
                predefinedSettings = Nothing
            End If
            ' Stays 0 when no ParamID equals DefaultValue. If several match, the last one wins.
            ' Example: DefaultValue 3 with ParamIDs 1, 3, 5 gives selectedIndex 1.
            Dim selectedIndex As Integer = 0
            Dim defaultIndex As Object
            If countPredefinedSettings > 0 Then
                For i As Integer = 0 To countPredefinedSettings - 1
                    defaultIndex = predefinedSettings.DefaultValue
                    ' Comparison of an Object with an Integer is resolved at run time using VB's
                    ' loose equality rules.
                    If defaultIndex = predefinedSettings.PrefTypeID(i).ParamID Then
                        selectedIndex = i
                    End If
                    Dim prefTypeIDValue As Integer = predefinedSettings.PrefTypeID(i).ParamID
                    ' The key keeps the raw ParamID while only the display text is translated, so
                    ' callers can map the selection back to the setting.
                    Dim prefType As New KeyValuePair(Of Integer, String)(prefTypeIDValue, Translate(predefinedSettings.PrefTypeID(i).DisplayName))
                    CustomSetupView.LoadFBPredefinedSetting(prefType)
                Next
                ' Set only after every item is loaded, so the index refers to an existing entry.
                CustomSetupView.FBPredefinedSettingSelectedIndex = selectedIndex
            End If
        Catch ex As GasFlowAnalyzerException
            ' All three handlers log the same message with the stack trace. A bare Throw rethrows
            ' without resetting the original stack.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cEx As COMException
            LogError("Exception when loading the control.", cEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LoadPredefinedSetting, applied to ParameterType items from
    ''' FullBreathInterface. Nothing is loaded when that interface is Nothing.
    ''' </summary>
    Public Sub LoadParameterView()
        Try
            Dim countParameterView As Integer
            Dim parameterView As Object
            If Not FullBreathInterface Is Nothing Then
                countParameterView = FullBreathInterface.ParameterSetting.ParameterView.ParameterType.Length
                parameterView = FullBreathInterface.ParameterSetting.ParameterView
            Else
                parameterView = Nothing
            End If
            Dim selectedIndex As Integer = 0
            Dim defaultIndex As Object
            If countParameterView > 0 Then
                For i As Integer = 0 To countParameterView - 1
                    defaultIndex = parameterView.DefaultValue
                    ' Last matching ParamID decides the selection. It defaults to 0 when none
                    ' match.
                    If defaultIndex = parameterView.ParameterType(i).ParamID Then
                        selectedIndex = i
                    End If
                    Dim parameterViewValue As Integer = parameterView.ParameterType(i).ParamID
                    Dim parameterViewItem As New KeyValuePair(Of Integer, String)(parameterViewValue, Translate(parameterView.ParameterType(i).DisplayName))
                    CustomSetupView.LoadFBParameterView(parameterViewItem)
                Next
                ' Written after the loop so the view already holds countParameterView items.
                CustomSetupView.FBParameterViewSelectedIndex = selectedIndex
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cEx As COMException
            LogError("Exception when loading the control.", cEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Copies every full breath parameter into a FullBreathParameterDetails list and binds it to
    ''' the view's grid. FullBreathInterface is dereferenced directly here, so a Nothing interface
    ''' lands in the general Exception handler.
    ''' </summary>
    Public Sub LoadFBDataGrid()
        Try
            Dim fullBreathParameter As New List(Of FullBreathParameterDetails)
            Dim parameterDetails As FullBreathParameterDetails

            Dim unit As New DataGridViewComboBoxColumn
            Dim gridBindingSource As New BindingSource
            Dim sizeFB As Integer
            sizeFB = FullBreathInterface.ParameterSetting.ParameterList.Count
            ' Late-bound so Item(j) members resolve at run time. Each property copied below must
            ' exist on the source items.
            Dim gridParameters As Object = FullBreathInterface.ParameterSetting.ParameterList
            For j As Integer = 0 To sizeFB - 1
                parameterDetails = New FullBreathParameterDetails
                parameterDetails.ParamID = gridParameters.Item(j).ParamID
                parameterDetails.MapParamID = gridParameters.Item(j).MapParamID
                parameterDetails.Checked = gridParameters.Item(j).Checked
                parameterDetails.DisplayName = Translate(gridParameters.Item(j).DisplayName)
                parameterDetails.Settings = gridParameters.Item(j).Settings
                parameterDetails.KeyName = gridParameters.Item(j).KeyName
                parameterDetails.UnitID = gridParameters.Item(j).UnitID
                ' ByteValue is copied here, while the continuous flow copy in LoadCFDataGrid takes
                ' no such field.
                parameterDetails.ByteValue = gridParameters.Item(j).ByteValue
                parameterDetails.UnitSelectedID = gridParameters.Item(j).UnitSelectedID
                ' stackedVolumeIndex is only assigned on a match. Without an "SV" row it keeps
                ' whatever value it held before.
                If parameterDetails.KeyName = "SV" Then
                    'AR_022 : To identify the Stacked Volume parameter index in grid
                    stackedVolumeIndex = j
                End If
                ' Inserting at j appends, because j counts up from 0 and the list grows by one
                ' each pass.
                fullBreathParameter.Insert(j, parameterDetails)
            Next
            unit.HeaderText = Translate("20920 :: Unit")
            unit.Name = "Unit"
            gridBindingSource.DataSource = fullBreathParameter
            ' The list is handed over only after the loop, so the grid sees the full set in one
            ' binding.
            CustomSetupView.LoadFBDataGridItem(gridBindingSource)
            ' The Unit combo column is created empty here. Only its translated header and name are
            ' set before it is passed to the view.
            CustomSetupView.LoadFBDataGridColum(unit)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cEx As COMException
            LogError("Exception when loading the control.", cEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Fills the continuous flow grid, its two labels and the limits-apply options from
    ''' ContinuousFlowTestInterface.
    ''' </summary>
    Public Sub LoadCFDataGrid()
        Try
            If ContinuousFlowTestInterface Is Nothing Then
                ' Raised inside the Try, so it passes through the matching handler, is logged and
                ' is then rethrown to the caller.
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            End If

            Dim lisConfigurationtParameterDetail As New List(Of ContinuousFlowTestParameterSettingParameterDetails)
            Dim parameterSettingParameterDetail As ContinuousFlowTestParameterSettingParameterDetails
            Dim unit As New DataGridViewComboBoxColumn
            Dim gridBindingSource As New BindingSource
            ' Uses the second entry returned by GetListItem as the parameter setting label text.
            CustomSetupView.LTParameterSettingLabel = Translate(ContinuousFlowTestInterface.GetListItem()(1).DisplayName)
            CustomSetupView.LTLimitsApplyLabel = Translate(ContinuousFlowTestInterface.ParameterSetting.LimitsApply.DisplayName)
            Dim sizeCF As Integer
            sizeCF = ContinuousFlowTestInterface.ParameterSetting.ParameterList.Count
            Dim continuousFlowTestParameterList As Object = ContinuousFlowTestInterface.ParameterSetting.ParameterList
            For j As Integer = 0 To sizeCF - 1
                parameterSettingParameterDetail = New ContinuousFlowTestParameterSettingParameterDetails
                parameterSettingParameterDetail.ParamID = continuousFlowTestParameterList.Item(j).ParamID
                parameterSettingParameterDetail.MapParamID = continuousFlowTestParameterList.Item(j).MapParamID
                parameterSettingParameterDetail.Checked = continuousFlowTestParameterList.Item(j).Checked
                parameterSettingParameterDetail.DisplayName = Translate(continuousFlowTestParameterList.Item(j).DisplayName)
                parameterSettingParameterDetail.Settings = continuousFlowTestParameterList.Item(j).Settings
                parameterSettingParameterDetail.KeyName = continuousFlowTestParameterList.Item(j).KeyName
                parameterSettingParameterDetail.UnitID = continuousFlowTestParameterList.Item(j).UnitID
                parameterSettingParameterDetail.UnitSelectedID = continuousFlowTestParameterList.Item(j).UnitSelectedID
                ' Fields are copied the same way as in LoadFBDataGrid, but no stacked-volume index
                ' is recorded here.
                lisConfigurationtParameterDetail.Insert(j, parameterSettingParameterDetail)
            Next
            unit.HeaderText = Translate("20920 :: Unit")
            unit.Name = "Unit"
            gridBindingSource.DataSource = lisConfigurationtParameterDetail
            CustomSetupView.LoadLTDataGridItem(gridBindingSource)
            CustomSetupView.LoadLTDataGridColum(unit)
            ' Runs last, so it is reached only after the labels and grid have loaded without
            ' error.
            LoadingLimitsApplyOptions()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch cEx As COMException
            LogError("Exception when loading the control.", cEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
End Class
