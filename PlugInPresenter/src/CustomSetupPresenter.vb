' Sets up the custom test screen for three kinds of test: full breath parameter, leak and
' continuous flow. The presenter holds the test entity and preferences for the chosen kind and
' pushes translated labels and stored values into an ICustomSetupView. LoadUserControl picks the
' kind from the view's TestId, stores the matching entity, then runs that test's load routines,
' grid saves and UpdateDuration in that order. The duration, trend and sampling properties keep a
' Long copy and write it through to whichever test entity is set. Every public routine logs
' failures with their stack trace and rethrows them unchanged.
Imports System.Collections.ObjectModel
Imports PlugInDTO
Imports Common
Imports System.ComponentModel
Imports DeviceAccess
Imports System.Runtime.InteropServices
Partial Public Class CustomSetupPresenter

    Private customSetupViewObject As ICustomSetupView
    Private dataServiceObject As PlugInBO.DataService
    Private commonObject As PlugInConstants
    Private leakTestBussinessEntity As PlugInDTO.ILeakTest
    Private fullBreathBussinessEntity As PlugInDTO.IFullBreathParameterTest
    Private continuousFlowTestEntity As PlugInDTO.IContinuousFlowTest
    Private preferenceEntity As PlugInDTO.IPreference
    ''' <summary>
    ''' Cached test duration, returned by TestDuration. LoadLTTestSettings fills it with a count of
    ''' seconds built from the hours, minutes and seconds fields.
    ''' </summary>
    Private totalTestDuration As Long
    Private fullBreathList As Collection(Of FullBreathParameterDetails)
    Private standardList As Collection(Of FullBreathStandardDetails)
    Private leakTestList As Collection(Of ParameterDetails)
    Private continuousflowtestList As Collection(Of ContinuousFlowTestParameterSettingParameterDetails)
    Private stackedVolumeIndex As Integer
    ''' <summary>
    ''' Cleared at the end of every LoadUserControl call that does not throw.
    ''' </summary>
    Private loadingXml As Boolean
    Private sliderChange As Boolean
    Private totalTrendDuration As Long
    Private totalSamplingDuration As Long
    ''' <summary>
    ''' The message and updating flags below back the six properties further down, but the names do
    ''' not line up one to one. displaySamplingMessage backs SamplingPeriodMessage, and
    ''' validSamplingMessage backs SamplingPeriodUpdating; the trend and duration pairs follow the
    ''' same pattern.
    ''' </summary>
    Private displaySamplingMessage As Boolean
    Private displayTrendMessage As Boolean
    Private displayDurationMessage As Boolean
    Private validDurationMessage As Boolean
    Private validSamplingMessage As Boolean
    Private validTrendMessage As Boolean
    Private predefinedSettingChange As Boolean
    Private commonclassobject As New PlugInConstants

    ''' <summary>
    ''' The setter updates the cache, then writes to only one entity: the first one that is not
    ''' Nothing, checked in the order full breath, leak, continuous flow. LoadUserControl never
    ''' clears the other two interfaces. So if a presenter that already loaded a full breath test
    ''' later loads a leak test, the value still goes to the full breath entity. If no entity is
    ''' set, only the cache changes.
    ''' </summary>
    Public Property TestDuration() As Long
        Get
            Return totalTestDuration
        End Get
        Set(ByVal value As Long)
            totalTestDuration = value
            If Not FullBreathInterface Is Nothing Then
                FullBreathInterface.TestSettings.ExecutionTime.TestDuration.TestDurationValue = value
            ElseIf Not LeakTestInterface Is Nothing Then
                LeakTestInterface.TestSettings.ExecutionTime.TestDuration.TestDurationValue = value
            ElseIf Not ContinuousFlowTestInterface Is Nothing Then
                ContinuousFlowTestInterface.TestSettings.ExecutionTime.TestDuration.TestDurationValue = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same write-through order as TestDuration, but targets the trend graph's
    ''' TrendPeriod.SetValue.
    ''' </summary>
    Public Property TrendTime() As Long
        Get
            Return totalTrendDuration
        End Get
        Set(ByVal value As Long)
            totalTrendDuration = value
            If Not FullBreathInterface Is Nothing Then
                FullBreathInterface.GraphSettings.TrendGraphSetting.TrendPeriod.SetValue = value
            ElseIf Not LeakTestInterface Is Nothing Then
                LeakTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.SetValue = value
            ElseIf Not ContinuousFlowTestInterface Is Nothing Then
                ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.TrendPeriod.SetValue = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same write-through order as TestDuration, but targets the trend graph's
    ''' SamplingPeriod.SetValue.
    ''' </summary>
    Public Property SamplingTime() As Long
        Get
            Return totalSamplingDuration
        End Get
        Set(ByVal value As Long)
            totalSamplingDuration = value
            If Not FullBreathInterface Is Nothing Then
                FullBreathInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.SetValue = value
            ElseIf Not LeakTestInterface Is Nothing Then
                LeakTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.SetValue = value
            ElseIf Not ContinuousFlowTestInterface Is Nothing Then
                ContinuousFlowTestInterface.GraphSettings.TrendGraphSetting.SamplingPeriod.SetValue = value
            End If
        End Set
    End Property
    Public Property SliderChanged() As Boolean
        Get
            Return sliderChange
        End Get
        Set(ByVal value As Boolean)
            sliderChange = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this or the other two test interfaces directly does not refresh the view.
    ''' LoadUserControl assigns them and then calls the load routines.
    ''' </summary>
    Public Property LeakTestInterface() As PlugInDTO.ILeakTest
        Get
            Return leakTestBussinessEntity
        End Get
        Set(ByVal value As PlugInDTO.ILeakTest)
            leakTestBussinessEntity = value
        End Set
    End Property
    Public Property ContinuousFlowTestInterface() As PlugInDTO.IContinuousFlowTest
        Get
            Return continuousFlowTestEntity
        End Get
        Set(ByVal value As PlugInDTO.IContinuousFlowTest)
            continuousFlowTestEntity = value
        End Set
    End Property
    Public Property FullBreathInterface() As PlugInDTO.IFullBreathParameterTest
        Get
            Return fullBreathBussinessEntity
        End Get
        Set(ByVal value As PlugInDTO.IFullBreathParameterTest)
            fullBreathBussinessEntity = value
        End Set
    End Property
    Public Property Preference() As PlugInDTO.IPreference
        Get
            Return preferenceEntity
        End Get
        Set(ByVal value As PlugInDTO.IPreference)
            preferenceEntity = value
        End Set
    End Property
    Public Property CustomSetupView() As ICustomSetupView
        Get
            Return customSetupViewObject
        End Get
        Set(ByVal value As ICustomSetupView)
            customSetupViewObject = value
        End Set
    End Property
    Public Property DataService() As PlugInBO.DataService
        Get
            Return dataServiceObject
        End Get
        Set(ByVal value As PlugInBO.DataService)
            dataServiceObject = value
        End Set
    End Property
    Public Property SamplingPeriodMessage() As Boolean
        Get
            Return displaySamplingMessage
        End Get
        Set(ByVal value As Boolean)
            displaySamplingMessage = value
        End Set
    End Property
    Public Property SamplingPeriodUpdating() As Boolean
        Get
            Return validSamplingMessage
        End Get
        Set(ByVal value As Boolean)
            validSamplingMessage = value
        End Set
    End Property
    Public Property TrendTimeMessage() As Boolean
        Get
            Return displayTrendMessage
        End Get
        Set(ByVal value As Boolean)
            displayTrendMessage = value
        End Set
    End Property
    Public Property TrendTimeUpdating() As Boolean
        Get
            Return validTrendMessage
        End Get
        Set(ByVal value As Boolean)
            validTrendMessage = value
        End Set
    End Property
    Public Property DurationMessage() As Boolean
        Get
            Return displayDurationMessage
        End Get
        Set(ByVal value As Boolean)
            displayDurationMessage = value
        End Set
    End Property
    Public Property DurationUpdating() As Boolean
        Get
            Return validDurationMessage
        End Get
        Set(ByVal value As Boolean)
            validDurationMessage = value
        End Set
    End Property
    Public Property PredefinedChanged() As Boolean
        Get
            Return predefinedSettingChange
        End Get
        Set(ByVal value As Boolean)
            predefinedSettingChange = value
        End Set
    End Property
    ''' <summary>
    ''' The view must be set before any other method is used, because LoadUserControl reads TestId
    ''' from it first. Each catch logs and then uses a bare Throw, so the caller sees the original
    ''' exception and its stack.
    ''' </summary>
    Public Sub New(ByVal customSetupInterface As ICustomSetupView)
        Try
            'To Create DataService and CustomSetupView instances
            Me.CustomSetupView = customSetupInterface
            ' The data service is taken from the shared DataServiceObject member rather than
            ' created here.
            DataService = PlugInBO.DataService.DataServiceObject
            commonObject = New PlugInConstants()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when creating new instance of the class.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when creating new instance of the class.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when creating new instance of the class.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Method that will check which test we should load and load that control
    ''' </summary>
    Public Sub LoadUserControl(ByVal testData As Object, ByVal preferenceData As PlugInDTO.IPreference)
        ' testData is typed as Object and is converted implicitly when it is assigned to the
        ' interface property. An object of the wrong type raises an error there, which the general
        ' Exception branch logs and rethrows. Passing Nothing leaves the property Nothing, which
        ' the checks below turn into a GasFlowAnalyzerException. If TestId matches none of the
        ' three constants, nothing is loaded, but loadingXml is still cleared.
        Try
            'Check which Test is trying to be shown
            If CustomSetupView.TestId = PlugInConstants.FullBreadthParameterTestId Then
                ' Preference is assigned before the load routines run because they read pressure
                ' port lists and labels from it.
                Preference = preferenceData
                FullBreathInterface = testData
                If FullBreathInterface Is Nothing Then
                    'Raises Exception,New Test Object not defined.
                    Throw New GasFlowAnalyzerException("Exception when loading the control.")
                Else
                    'Call routine to load FB Controls
                    LoadFBControls()
                    ' The grid saves run after the controls are loaded so they work on the rows
                    ' just placed in the view. UpdateDuration runs last, after the settings have
                    ' set TestDuration.
                    SaveFBDataGrid()
                    SaveFBStandardGrid()
                    UpdateDuration()
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.LeakTestId Then
                Preference = preferenceData
                LeakTestInterface = testData
                If LeakTestInterface Is Nothing Then
                    'Raises Exception,New Test Object not defined.
                    Throw New GasFlowAnalyzerException("Exception when loading the control.")
                Else
                    'Call routine to load LT Controls
                    LoadLTControls()
                    SaveLTDataGrid()
                    UpdateDuration()
                End If
            ElseIf CustomSetupView.TestId = PlugInConstants.ContinuosFlowTestId Then
                Preference = preferenceData
                ContinuousFlowTestInterface = testData
                If ContinuousFlowTestInterface Is Nothing Then
                    'Raises Exception,New Test Object not defined.
                    Throw New GasFlowAnalyzerException("Exception when loading the control.")
                Else
                    'Call routine to load CF Controls
                    LoadCFControls()

                    SaveCFDataGrid()
                    UpdateDuration()
                End If

            End If
            ' This line is not reached when any branch throws, so loadingXml keeps its previous
            ' value on failure.
            loadingXml = False
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Method called to load Leak Test's user control
    ''' </summary>
    Public Sub LoadLTControls()
        Try
            If LeakTestInterface Is Nothing Then
                'Raises Exception,New Test Object not defined.
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            Else
                ' Loading happens only when the view's list is empty. A second call on a view that
                ' is already populated does nothing: no list items are added, and no settings tabs
                ' are loaded or refreshed.
                If CustomSetupView.ListItemCount = 0 Then
                    For iLoop As Integer = 0 To LeakTestInterface.GetListItem.Length - 1
                        ' Each list item is added with its numeric ID as the key and its
                        ' translated display name as the text.
                        CustomSetupView.LoadListItem(New KeyValuePair(Of Integer, String)(LeakTestInterface.GetListItem(iLoop).ID, Translate(LeakTestInterface.GetListItem(iLoop).DisplayName)))
                    Next
                    ' The first item is selected only when at least one was added. With an empty
                    ' entity list the index is left alone, but the settings tabs still load.
                    If CustomSetupView.ListItemCount > 0 Then
                        CustomSetupView.ListSelectedIndex = 0
                    End If
                    'Call UI for Test Settings
                    LoadLTTestSettings()
                    'Call UI for Parameter Settings
                    LoadLTParameterSettings()
                    ' The graph, test guide and gas settings load after the test and parameter
                    ' settings, in the order listed.
                    LoadLTGraphSettings()
                    'Load test guides
                    LoadLTTestGuideSettings()
                    LoadGasSettings()

                End If

            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Method used to load Leak Test Settings tab 
    ''' </summary>
    Public Sub LoadLTTestSettings()
        Try
            Dim iLoop As Integer = 0
            Dim pressurePortListCount As Integer

            If LeakTestInterface Is Nothing Then
                'Raises Exception,New Test Object not defined.
                Throw New GasFlowAnalyzerException("Exception when loading the control.")
            Else
                CustomSetupView.LTGeneralTestSettingLabel = Translate(LeakTestInterface.TestSettings.DisplayName)
                CustomSetupView.LTExecutionTimeLabel = Translate(LeakTestInterface.TestSettings.ExecutionTime.DisplayName)
                CustomSetupView.LTTestDurationLabel = Translate(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.DisplayName)
                CustomSetupView.LTTestExecutionHoursLabel = Translate(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.DisplayName)
                CustomSetupView.LTTestExecutionMinuteLabel = Translate(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.DisplayName)
                CustomSetupView.LTTestExecutionSecondsLabel = Translate(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.DisplayName)
                CustomSetupView.LTIndefiniteLabel = Translate(LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Indefinite.DisplayName)
                CustomSetupView.LTDeviceSettingLabel = Translate(LeakTestInterface.TestSettings.DeviceSetting.DisplayName)
                CustomSetupView.LTVT305PressureSettingLabel = Translate(LeakTestInterface.TestSettings.DeviceSetting.DisplayName)
                ' Both pressure port labels come from Preference, not from the leak test entity,
                ' so Preference must already be set. LoadUserControl sets it before calling here.
                CustomSetupView.LTPressurePortLabel = Translate(Preference.VentilatorTestSettingsField.VTPlus.PressurePort.DisplayName)
                CustomSetupView.VT305LTPressurePortLabel = Translate(Preference.VentilatorTestSettingsField.VT305.PressurePort.DisplayName)

                ' The hours, minutes and seconds are written to the view and then read back from
                ' it below. The computed duration therefore uses whatever values the view ends up
                ' holding.
                CustomSetupView.LTTestExecutionHoursValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Hours.SetValue
                CustomSetupView.LTTestExecutionMinuteValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue
                CustomSetupView.LTTestExecutionSecondsValue = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue
                CustomSetupView.LTIndefiniteChecked = LeakTestInterface.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked
                ' When the indefinite box is checked, IndefiniteClick runs and no duration is
                ' computed here. TestDuration then keeps its previous value.
                If CustomSetupView.LTIndefiniteChecked = True Then
                    IndefiniteClick()
                End If
                If CustomSetupView.LTIndefiniteChecked = False Then
                    ' The duration is converted to seconds. For example, 1 hour, 30 minutes and 15
                    ' seconds gives 3600 + 1800 + 15 = 5415. The setter then writes this value to
                    ' the first test entity that is set.
                    TestDuration = (CustomSetupView.LTTestExecutionHoursValue * 60 * 60) + (CustomSetupView.LTTestExecutionMinuteValue * 60) + (CustomSetupView.LTTestExecutionSecondsValue)
                End If

                ' Each pressure port option is passed to the view with a flag that is True only
                ' when its ListValueID equals the preference's SetValue. If no ID matches, no
                ' option is flagged; if several match, each of them is flagged.
                pressurePortListCount = Preference.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue.Length

                With Preference.VentilatorTestSettingsField.VTPlus.PressurePort
                    For iLoop = 0 To pressurePortListCount - 1
                        If .ListValue(iLoop).ListValueID = .SetValue Then
                            CustomSetupView.LoadLTPressurePortItem(New KeyValuePair(Of Integer, String)(.ListValue(iLoop).ListValueID, Translate(.ListValue(iLoop).DisplayName)), True)
                        Else
                            CustomSetupView.LoadLTPressurePortItem(New KeyValuePair(Of Integer, String)(.ListValue(iLoop).ListValueID, Translate(.ListValue(iLoop).DisplayName)), False)
                        End If

                    Next
                End With

                ' The same matching is repeated for the VT305 port list, which has its own count
                ' and its own loader on the view.
                pressurePortListCount = Preference.VentilatorTestSettingsField.VT305.PressurePort.ListValue.Length

                With Preference.VentilatorTestSettingsField.VT305.PressurePort
                    For iLoop = 0 To pressurePortListCount - 1
                        If .ListValue(iLoop).ListValueID = .SetValue Then
                            CustomSetupView.LoadVT305LTPressurePortItem(New KeyValuePair(Of Integer, String)(.ListValue(iLoop).ListValueID, Translate(.ListValue(iLoop).DisplayName)), True)
                        Else
                            CustomSetupView.LoadVT305LTPressurePortItem(New KeyValuePair(Of Integer, String)(.ListValue(iLoop).ListValueID, Translate(.ListValue(iLoop).DisplayName)), False)
                        End If
                    Next

                End With


            End If
        Catch ex As GasFlowAnalyzerException
            ' The catches match the other loaders: they log the stack trace and rethrow, so
            ' LoadLTControls and LoadUserControl log the same failure again on its way out.
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

End Class
