' Collects live and recorded waveform samples and parameter calculations for a test result, and
' formats the test duration and limit name as text for printing. Initialize must run before the
' other methods. It stores the configuration, limit and parameter-list objects, creates the
' snapshot collections, builds the live ("S"-keyed) and recording ("R"-keyed) waveform objects,
' and sets up trending and the calculation set. After that, StoreMeasurements feeds each device
' sample into the live waveform object, and also into the recording object while recording is
' active. StoreCalculation feeds computed values into the calculation set and into the active
' trend. The waveform-creating methods replace the shared waveformDataObj or waveformRecordDataObj
' and hand the old object to the new one's Initialize.
Partial Public Class ResultPresenter
    Inherits AnsurWrapper.ResultData

#Region "Declaration"

    ''Result Config setting
    ''Limit Presneter Object

    ''varibales to keep track of recording

#End Region


#Region "Private Property"

    ''' <summary>
    ''' Returns the configured test duration as formatted time text, or the translated "Indefinite"
    ''' text when the Indefinite box is checked. The duration string is converted with CInt as
    ''' seconds, so "90" becomes SecondsToTimeString(90). A non-numeric duration makes CInt throw;
    ''' that error is logged and rethrown.
    ''' </summary>
    Private Function GetTestduration() As String
        Dim sTestDuration As String = Nothing
        Try

            ' The test objects are checked in a fixed order: full breath, then leak, then
            ' continuous flow. If more than one is set, the first one found decides the result.
            If configurationData.FullBreathObject IsNot Nothing Then
                If configurationData.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = True Then
                    Return commonclassobject.LanguageSet.Translate("VTPlus", "20509::Indefinite")
                Else
                    sTestDuration = configurationData.FullBreathObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue
                End If

            ElseIf configurationData.LeakTestObject IsNot Nothing Then
                If configurationData.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = True Then
                    Return commonclassobject.LanguageSet.Translate("VTPlus", "20509::Indefinite")
                Else
                    sTestDuration = configurationData.LeakTestObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue
                End If

            ElseIf configurationData.ContinuousFlowTestObject IsNot Nothing Then
                If configurationData.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked Then
                    Return commonclassobject.LanguageSet.Translate("VTPlus", "20509::Indefinite")
                Else
                    sTestDuration = configurationData.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue
                End If

            End If
            ' If no test object is configured, sTestDuration is still Nothing. VB converts a
            ' Nothing string to 0, so zero seconds is formatted.
            Return Common.BaseConverter.SecondsToTimeString(CInt(sTestDuration))
        Catch ex As Common.GasFlowAnalyzerException
            ' All three handlers log the same message and then rethrow with Throw, which keeps the
            ' original stack trace. The separate catch blocks differ only in the exception type
            ' they match.
            LogError("Exception when printing the Test Result.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Returns the DisplayName of the ApplyTo entry whose id equals LimitsApply.Value, taken from
    ''' the first configured test object in the same order as GetTestduration. The function returns
    ''' Nothing when no test object is configured, when ApplyTo is empty, or when no id matches.
    ''' </summary>
    Private Function GetLimits() As String
        Dim sLimits As String = Nothing
        Dim iCount As Integer
        Try

            If configurationData.FullBreathObject IsNot Nothing Then
                'Limit
                iCount = configurationData.FullBreathObject.ParameterSetting.LimitsApply.ApplyTo.Length
                ' Exit For stops at the first match. If two entries share an id, the earlier one
                ' in the array supplies the name.
                For index As Integer = 0 To iCount - 1
                    If configurationData.FullBreathObject.ParameterSetting.LimitsApply.Value = configurationData.FullBreathObject.ParameterSetting.LimitsApply.ApplyTo(index).id Then
                        sLimits = configurationData.FullBreathObject.ParameterSetting.LimitsApply.ApplyTo(index).DisplayName
                        Exit For
                    End If
                Next
            ElseIf configurationData.LeakTestObject IsNot Nothing Then
                'Limit
                iCount = configurationData.LeakTestObject.ParameterSetting.LimitsApply.ApplyTo.Length
                For index As Integer = 0 To iCount - 1
                    If configurationData.LeakTestObject.ParameterSetting.LimitsApply.Value = configurationData.LeakTestObject.ParameterSetting.LimitsApply.ApplyTo(index).id Then
                        sLimits = configurationData.LeakTestObject.ParameterSetting.LimitsApply.ApplyTo(index).DisplayName
                        Exit For
                    End If
                Next
            ElseIf configurationData.ContinuousFlowTestObject IsNot Nothing Then
                'Limit
                iCount = configurationData.ContinuousFlowTestObject.ParameterSetting.LimitsApply.ApplyTo.Length
                For index As Integer = 0 To iCount - 1
                    If configurationData.ContinuousFlowTestObject.ParameterSetting.LimitsApply.Value = configurationData.ContinuousFlowTestObject.ParameterSetting.LimitsApply.ApplyTo(index).id Then
                        sLimits = configurationData.ContinuousFlowTestObject.ParameterSetting.LimitsApply.ApplyTo(index).DisplayName
                        Exit For
                    End If
                Next
            End If

            Return sLimits
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try

    End Function

#End Region

#Region "Public Property"
    ''' <summary>
    ''' Only stores the given text in commentValue. The ByRef argument is never changed, so the
    ''' caller's string stays as it was.
    ''' </summary>
    Public Overrides Sub set_Comment(ByRef commentString As String)
        Try
            commentValue = commentString
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Error when updating the comments.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Error when updating the comments.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''Property to get an Instance of the Waveform Data after recording
    Public ReadOnly Property WaveformDataRecord() As Graph.BEWaveformData
        Get
            ' The object returned here is replaced each time CreateRecordMeasurements runs. A
            ' caller that kept an earlier reference still holds the previous recording.
            Return waveformRecordDataObj
        End Get
    End Property

    ''Property to get an Instance of the Waveform Data
    Public ReadOnly Property WaveFormData() As Graph.BEWaveformData
        Get
            ' The object returned here is replaced by CreateMeasurementTables and
            ' CreateSanpshotMeasurementTables, so callers should read this property again after
            ' either call.
            Return waveformDataObj
        End Get
    End Property

    ''Property to get an Instance of the Record Snapshot
    Public ReadOnly Property Snapshots() As Graph.BESnapshotColl
        Get
            ' Created fresh in Initialize, so calling Initialize again drops any snapshots already
            ' held here.
            Return snapShotsObj
        End Get
    End Property


    ''Property to get an Instance of the Coll. Snapshot
    Public ReadOnly Property SnapshotCollection() As Graph.BESnapshotColl
        Get
            ' A separate collection from Snapshots, also created anew in Initialize.
            Return snapShotsObj1
        End Get
    End Property


    Public ReadOnly Property RecordOption() As Graph.BERecordOptionData
        Get
            ' Returns the value by assigning to the property name. RecordOptionObj is created in
            ' Initialize, so this property is Nothing before then.
            RecordOption = RecordOptionObj
        End Get
    End Property

    Public ReadOnly Property Calculations() As Graph.BECalculationSet
        Get
            ' Holds the calculation set that StoreCalculation fills. It is created and initialized
            ' from the parameter list at the end of Initialize.
            Return parameterCalculationSet
        End Get
    End Property

#End Region

#Region "Public Function/procedures"
    ''Initalize the Measurement table and set the measurement dataObj
    Public Sub Initialize(ByVal configData As ConfigPresenter, ByVal objLimitData As LimitPresenter, ByVal cplList As Graph.BEParameterList)

        ' The order matters here. ParamsList and testElementId must be set before the waveform
        ' objects, the trend objects and the calculation set are built from them.
        Try

            mersStatus = AnsurTypeLib.EResultStatus.eUndefined
            configurationData = configData
            limitDataObj = objLimitData
            ParamsList = cplList
            ''To store snapshot result
            snapShotsObj = New Graph.BESnapshotColl()
            '' store the previous waveform data 
            snapshotObjtemp = New Graph.BESnapshotColl()
            'Storing current snapshot data created by the user in another snapshot object
            snapShotsObj1 = New Graph.BESnapshotColl()

            RecordOptionObj = New Graph.BERecordOptionData()

            ' testElementId selects the Select Case branch in StoreMeasurements. It decides which
            ' channels are stored for every sample.
            testElementId = cplList.TestID
            ' On the first call waveformDataObj is still Nothing, so the live object is
            ' initialized with no previous data.
            Call CreateMeasurementTables()

            ' Builds the recording waveform object. On a first call there is no earlier recording
            ' to pass on.
            Call CreateRecordMeasurements()
            'call Trend Measurement
            Call InitTrending()

            'Initilaize Graph.BECalculations
            parameterCalculationSet = New Graph.BECalculationSet()
            ' Initialized from the same parameter list as the trend values, so both calculation
            ' sets know the same keys.
            parameterCalculationSet.Initialize(ParamsList)


        Catch ex As Exception
            ' Rethrows unchanged without logging, unlike the other methods here.
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Creates the per-trend calculation set and an empty trend collection. When predefined trend
    ''' settings are active, it adds one trend labelled with the translation key, using its own
    ''' interval and 0, starts it, and locks the collection. StoreCalculation depends on trendData
    ''' existing, so this must run before it.
    ''' </summary>
    Private Sub InitTrending()

        Try

            'For trending purpose
            ccsCurrentTrendValues = New Graph.BECalculationSet()
            ccsCurrentTrendValues.Initialize(ParamsList)
            trendData = New Graph.BETrendCollection()


            ' With no predefined trend, trendData stays empty. StoreCalculation then finds no
            ' LastItem and only updates the overall calculation set.
            If (ParamsList.TrendPreDefinedSettings.Active) Then
                Dim newTrendObj As Graph.BETrendData = trendData.AddNew(Nothing, ParamsList)
                newTrendObj.StoreTrendData("20845::Predefined trend", newTrendObj.Interval, 0)
                newTrendObj.StartTrend()
                trendData.Locked = True
            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Replaces the live waveform object with one keyed "W" plus a running counter. For example, a
    ''' counter of 3 gives key "W3" and leaves the counter at 4. Unlike CreateMeasurementTables, it
    ''' neither copies graph settings nor publishes the new object to the full-screen view.
    ''' </summary>
    Public Sub CreateSanpshotMeasurementTables()
        Try
            'If Value is False then display full value
            'create new object for waveFormData

            skey = "W" & WaveFormCounter
            WaveFormCounter = WaveFormCounter + 1
            Dim previousWaveformData As Graph.BEWaveformData = waveformDataObj
            waveformDataObj = New Graph.BEWaveformData()
            ' The old object is passed in so the new one can be initialized from it. False is the
            ' stacked-display argument that CreateRecordMeasurements fills from
            ' StackedValueDisplay.
            waveformDataObj.Initialize(skey, ParamsList, previousWaveformData, False)

        Catch ex As System.Runtime.InteropServices.COMException
            ' Both handlers log the same message and rethrow the error.
            LogError("Exception while initilizing waveform.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while initilizing waveform.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try


    End Sub

    ''Creating the waveform data used for the live screen and snapshots
    Public Sub CreateMeasurementTables()
        ' Replaces the live waveform object with one keyed "S" plus snapSHCounter. The first call
        ' gives "S" followed by the counter's starting value, and each call raises the counter by
        ' one, so keys never repeat within this presenter.
        Try
            'create new object for waveFormData

            skey = "S" & snapSHCounter
            snapSHCounter = snapSHCounter + 1
            ' The old reference is kept before it is overwritten. Both Initialize and the settings
            ' copy below need it.
            Dim previousWaveformData As Graph.BEWaveformData = waveformDataObj
            waveformDataObj = New Graph.BEWaveformData()
            waveformDataObj.Initialize(skey, ParamsList, previousWaveformData, False)
            '' Pass the waveform object to the full screen class so that it can be used in printing

            '' A snapshot is triggered and waveformdata object is created once. And every time when the 
            '' draw method is called old data will be preserve in the waveformdataObj. Since a new waveformObj is created 
            '' after the data is lost. For this reason copying the data from the old object to new object it is important.

            If Graph.WaveformPipeline.isSnaphotClicked And Not PlugInView.TestResultView.okPressed Then
                ' Settings are carried over only when a snapshot was clicked and OK was not
                ' pressed. The VB And there evaluates both flags. On the first call there is no
                ' previous object, so nothing is copied.
                If Not (previousWaveformData Is Nothing) Then
                    ' Each channel is checked for Nothing on the old object, and only its Settings
                    ' are copied, not its data. The new object's matching channel is assumed to
                    ' exist after Initialize.
                    If Not (previousWaveformData.AirwayPressure Is Nothing) Then
                        waveformDataObj.AirwayPressure.Settings = previousWaveformData.AirwayPressure.Settings
                    End If
                    If Not (previousWaveformData.FlowTable Is Nothing) Then
                        waveformDataObj.FlowTable.Settings = previousWaveformData.FlowTable.Settings
                    End If
                    If Not (previousWaveformData.HighPressure Is Nothing) Then
                        waveformDataObj.HighPressure.Settings = previousWaveformData.HighPressure.Settings
                    End If
                    If Not (previousWaveformData.LowPressure Is Nothing) Then
                        waveformDataObj.LowPressure.Settings = previousWaveformData.LowPressure.Settings
                    End If
                    If Not (previousWaveformData.VolumeTable Is Nothing) Then
                        waveformDataObj.VolumeTable.Settings = previousWaveformData.VolumeTable.Settings
                    End If
                    If Not (previousWaveformData.OxygenTable Is Nothing) Then
                        waveformDataObj.OxygenTable.Settings = previousWaveformData.OxygenTable.Settings
                    End If

                    ' The two loop plots also take over the old graphPipelineObj, so their traces
                    ' continue across the replacement. ClearLoopPipeline is the method that drops
                    ' these pipelines.
                    If Not (previousWaveformData.FlowVolume Is Nothing) Then
                        waveformDataObj.FlowVolume.Settings = previousWaveformData.FlowVolume.Settings
                        waveformDataObj.FlowVolume.graphPipelineObj = previousWaveformData.FlowVolume.graphPipelineObj

                    End If

                    If Not (previousWaveformData.VolumeAirway Is Nothing) Then
                        waveformDataObj.VolumeAirway.Settings = previousWaveformData.VolumeAirway.Settings
                        waveformDataObj.VolumeAirway.graphPipelineObj = previousWaveformData.VolumeAirway.graphPipelineObj

                    End If

                    ''This code is added so that if any snapshot activitya has be made then the mirror copy of the waveform
                    ''DAta will have their data preserved when a snapshot is created.
                    If Not (previousWaveformData.waveFormAirwayPressureDataClone Is Nothing) Then
                        ' The print clones get the same settings carry-over as the live channels,
                        ' so printed snapshots keep the graph settings.
                        waveformDataObj.waveFormAirwayPressureDataClone.Settings = previousWaveformData.waveFormAirwayPressureDataClone.Settings
                    End If

                    If Not (previousWaveformData.waveFormDataClone Is Nothing) Then
                        waveformDataObj.waveFormDataClone.Settings = previousWaveformData.waveFormDataClone.Settings
                    End If

                    If Not (previousWaveformData.waveFormHighPressureDataClone Is Nothing) Then
                        waveformDataObj.waveFormHighPressureDataClone.Settings = previousWaveformData.waveFormHighPressureDataClone.Settings
                    End If

                    If Not (previousWaveformData.waveFormLowPressureDataClone Is Nothing) Then
                        waveformDataObj.waveFormLowPressureDataClone.Settings = previousWaveformData.waveFormLowPressureDataClone.Settings
                    End If

                    If Not (previousWaveformData.waveFormoxygenDataClone Is Nothing) Then
                        waveformDataObj.waveFormoxygenDataClone.Settings = previousWaveformData.waveFormoxygenDataClone.Settings
                    End If
                    If Not (previousWaveformData.waveFormVolumeDataClone Is Nothing) Then
                        waveformDataObj.waveFormVolumeDataClone.Settings = previousWaveformData.waveFormVolumeDataClone.Settings
                    End If

                End If
            End If

            ' Publishes the new object to the full-screen view's shared field for printing. It
            ' must come after the replacement, or that view would keep the old object.
            PlugInView.FullScreenViewMenuView.waveFormDataObj = waveformDataObj

        Catch ex As System.Runtime.InteropServices.COMException
            ' Logs the failure and rethrows.
            LogError("Exception while initilizing waveform.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while initilizing waveform.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Copies up to the last ten samples of each of the six time-based channels from a previous
    ''' waveform object into the current live one through StoreSnapshotResult. Channels that are
    ''' Nothing or empty are skipped. The loop plots and print clones are not copied. There is no
    ''' Try block, so errors reach the caller directly.
    ''' </summary>
    Public Sub AddLastDataAfterCreateSnapshot(ByVal cwdPreviousData As Graph.BEWaveformData)
        If (IsNothing(cwdPreviousData.AirwayPressure) = False AndAlso cwdPreviousData.AirwayPressure.Count > 0) Then
            ' The start index is clamped at zero. A Count of 25 copies indices 15 to 24, and a
            ' Count of 4 gives Max(0, -6) = 0, so indices 0 to 3 are copied.
            For i = Math.Max(0, cwdPreviousData.AirwayPressure.Count - 10) To cwdPreviousData.AirwayPressure.Count - 1
                waveformDataObj.AirwayPressure.StoreSnapshotResult(cwdPreviousData.AirwayPressure.dataValues(i), cwdPreviousData.AirwayPressure.dataXValues(i), cwdPreviousData.AirwayPressure.dataTimeValues(i))
            Next
        End If
        ' The same ten-sample tail copy is applied to the flow channel. The value, X value and
        ' time arrays are read at the same index, so they must be the same length.
        If (IsNothing(cwdPreviousData.FlowTable) = False AndAlso cwdPreviousData.FlowTable.Count > 0) Then
            For i = Math.Max(0, cwdPreviousData.FlowTable.Count - 10) To cwdPreviousData.FlowTable.Count - 1
                waveformDataObj.FlowTable.StoreSnapshotResult(cwdPreviousData.FlowTable.dataValues(i), cwdPreviousData.FlowTable.dataXValues(i), cwdPreviousData.FlowTable.dataTimeValues(i))
            Next
        End If
        If (IsNothing(cwdPreviousData.HighPressure) = False AndAlso cwdPreviousData.HighPressure.Count > 0) Then
            For i = Math.Max(0, cwdPreviousData.HighPressure.Count - 10) To cwdPreviousData.HighPressure.Count - 1
                waveformDataObj.HighPressure.StoreSnapshotResult(cwdPreviousData.HighPressure.dataValues(i), cwdPreviousData.HighPressure.dataXValues(i), cwdPreviousData.HighPressure.dataTimeValues(i))
            Next
        End If
        If (IsNothing(cwdPreviousData.LowPressure) = False AndAlso cwdPreviousData.LowPressure.Count > 0) Then
            For i = Math.Max(0, cwdPreviousData.LowPressure.Count - 10) To cwdPreviousData.LowPressure.Count - 1
                waveformDataObj.LowPressure.StoreSnapshotResult(cwdPreviousData.LowPressure.dataValues(i), cwdPreviousData.LowPressure.dataXValues(i), cwdPreviousData.LowPressure.dataTimeValues(i))
            Next
        End If
        If (IsNothing(cwdPreviousData.VolumeTable) = False AndAlso cwdPreviousData.VolumeTable.Count > 0) Then
            For i = Math.Max(0, cwdPreviousData.VolumeTable.Count - 10) To cwdPreviousData.VolumeTable.Count - 1
                waveformDataObj.VolumeTable.StoreSnapshotResult(cwdPreviousData.VolumeTable.dataValues(i), cwdPreviousData.VolumeTable.dataXValues(i), cwdPreviousData.VolumeTable.dataTimeValues(i))
            Next
        End If
        If (IsNothing(cwdPreviousData.OxygenTable) = False AndAlso cwdPreviousData.OxygenTable.Count > 0) Then
            For i = Math.Max(0, cwdPreviousData.OxygenTable.Count - 10) To cwdPreviousData.OxygenTable.Count - 1
                waveformDataObj.OxygenTable.StoreSnapshotResult(cwdPreviousData.OxygenTable.dataValues(i), cwdPreviousData.OxygenTable.dataXValues(i), cwdPreviousData.OxygenTable.dataTimeValues(i))
            Next
        End If
    End Sub
    ''Creating the waveform data received during recording
    Public Sub CreateRecordMeasurements()
        ' Replaces the recording object with one keyed "R" plus recordOptionSHCounter and raises
        ' the counter by one. The previous recording is passed to Initialize along with the
        ' current StackedValueDisplay flag.
        Try
            skey = "R" & recordOptionSHCounter
            recordOptionSHCounter = recordOptionSHCounter + 1
            Dim previousWaveformData As Graph.BEWaveformData = waveformRecordDataObj
            waveformRecordDataObj = New Graph.BEWaveformData()

            If previousWaveformData IsNot Nothing Then
                ' Sets the stacked flag on the old volume settings before they are handed to
                ' Initialize. The new recording then starts with the current stacked choice.
                If previousWaveformData.VolumeTable.Settings IsNot Nothing Then
                    previousWaveformData.VolumeTable.Settings.ShowStacked = StackedValueDisplay
                End If
            End If

            waveformRecordDataObj.Initialize(skey, ParamsList, previousWaveformData, StackedValueDisplay)

        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while initilizing waveform after Recording.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while initilizing waveform after Recording.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' On Error Resume Next makes any failing statement in this method be skipped, and execution
    ''' continues with the next one. For example, a channel that is Nothing for the current test
    ''' leaves that one store undone without stopping the rest.
    ''' </summary>
    Public Sub StoreMeasurements(ByVal iResult As DeviceAccess.GraphParameters)
        On Error Resume Next
        ''it will record the start time
        If PlugInView.FullScreenViewMenuView.IsRecordStart = True Then
            ' The recording object's stopped flag follows the view's start flag on every sample.
            ' Started is set to the opposite of that flag.
            waveformRecordDataObj.IsRecordStopped = False
            'Recording is started
            Started = False

        Else
            'Recording is stopped
            waveformRecordDataObj.IsRecordStopped = True
            Started = True
        End If

        ' Samples are added to the recording object only while recording is started and not
        ' stopped. The live storage further down runs on every call either way.
        If (PlugInView.FullScreenViewMenuView.IsRecordStart = True) And (PlugInView.FullScreenViewMenuView.IsRecordStopped = False) Then
            ''Select the case for the recording option
            Select Case testElementId
                'Full breathing
                Case Common.PlugInConstants.FullBreadthParameterTestId
                    'eCFRament for storing value for Flow, Airway Pressure, Volume and Oxygen
                    If PlugInView.FullScreenViewMenuView.IsRecordStartFirst Then
                        ' The first sample after recording starts stamps RecordStartTime once.
                        ' Clearing the view's flag keeps later samples from moving that start
                        ' time.
                        waveformRecordDataObj.RecordStartTime = ElapsedTime
                        PlugInView.FullScreenViewMenuView.IsRecordStartFirst = False
                    End If
                    waveformRecordDataObj.FlowTable.StoreResult(iResult.Flow, iResult.Counter, ElapsedTime)
                    waveformRecordDataObj.AirwayPressure.StoreResult(iResult.AirwayPressure, iResult.Counter, ElapsedTime)
                    waveformRecordDataObj.VolumeTable.StoreResult(iResult.Volume, iResult.Counter, ElapsedTime)
                    waveformRecordDataObj.LowPressure.StoreResult(iResult.LowPressure, iResult.Counter, ElapsedTime)
                    waveformRecordDataObj.HighPressure.StoreResult(iResult.HighPressure, iResult.Counter, ElapsedTime)
                    waveformRecordDataObj.OxygenTable.StoreResult(iResult.Oxygen, iResult.Counter, ElapsedTime)

                ' A leak test records only the pressure channel chosen by PressurePort: 0 is high
                ' pressure, 1 is low pressure and 2 is airway pressure. Any other port value
                ' records nothing.
                Case Common.PlugInConstants.LeakTestId
                    'eCFRament for Storing data while performing Leak test and measure input pessure
                    If (ParamsList.PressurePort = 0) Then
                        waveformRecordDataObj.HighPressure.StoreResult(iResult.HighPressure, iResult.Counter, ElapsedTime)
                    ElseIf (ParamsList.PressurePort = 1) Then
                        waveformRecordDataObj.LowPressure.StoreResult(iResult.LowPressure, iResult.Counter, ElapsedTime)
                    ElseIf (ParamsList.PressurePort = 2) Then
                        waveformRecordDataObj.AirwayPressure.StoreResult(iResult.AirwayPressure, iResult.Counter, ElapsedTime)
                    End If

                ' The literal ids 5000 and 9000 are handled the same way as the continuous flow
                ' test id, recording only flow and oxygen.
                Case Common.PlugInConstants.ContinuosFlowTestId, 5000, 9000
                    'eCFRament for storing flow value while performing CF test
                    If PlugInView.FullScreenViewMenuView.IsRecordStartFirst Then
                        waveformRecordDataObj.RecordStartTime = ElapsedTime
                        PlugInView.FullScreenViewMenuView.IsRecordStartFirst = False
                    End If
                    waveformRecordDataObj.FlowTable.StoreResult(iResult.Flow, iResult.Counter, ElapsedTime)
                    waveformRecordDataObj.OxygenTable.StoreResult(iResult.Oxygen, iResult.Counter, ElapsedTime)

            End Select
        End If

        'Add any data received to exempt waveform class object
        Select Case testElementId
            ' For full breath, every channel plus its print clone gets the sample. The two loop
            ' plots receive value pairs with no time.
            Case Common.PlugInConstants.FullBreadthParameterTestId
                'current elapsedtime variable counter ++
                With waveformDataObj
                    ' count and CurrentElapsedTime are updated only in the full breath and
                    ' continuous flow branches. A leak test leaves them unchanged.
                    count += 1
                    .CurrentElapsedTime = ElapsedTime
                    'Storing values in waveform object to display values in live screen
                    .FlowTable.StoreResult(iResult.Flow, iResult.Counter, ElapsedTime)
                    .AirwayPressure.StoreResult(iResult.AirwayPressure, iResult.Counter, ElapsedTime)
                    .VolumeTable.StoreResult(iResult.Volume, iResult.Counter, ElapsedTime)
                    .LowPressure.StoreResult(iResult.LowPressure, iResult.Counter, ElapsedTime)
                    .HighPressure.StoreResult(iResult.HighPressure, iResult.Counter, ElapsedTime)
                    ' Only the live oxygen call passes the extra True argument. The oxygen print
                    ' clone stores without it.
                    .OxygenTable.StoreResult(iResult.Oxygen, iResult.Counter, ElapsedTime, True)

                    'Easy way to clone waveformDat object
                    'Storing values in waveform object to display values in print screen
                    .waveFormDataClone.StoreResult(iResult.Flow, iResult.Counter, ElapsedTime)
                    .waveFormAirwayPressureDataClone.StoreResult(iResult.AirwayPressure, iResult.Counter, ElapsedTime)
                    .waveFormVolumeDataClone.StoreResult(iResult.Volume, iResult.Counter, ElapsedTime)
                    .waveFormLowPressureDataClone.StoreResult(iResult.LowPressure, iResult.Counter, ElapsedTime)
                    .waveFormHighPressureDataClone.StoreResult(iResult.HighPressure, iResult.Counter, ElapsedTime)
                    .waveFormoxygenDataClone.StoreResult(iResult.Oxygen, iResult.Counter, ElapsedTime)


                    ' The loop plots store flow against volume and volume against airway pressure
                    ' from the same sample.
                    .FlowVolume.StoreResult(iResult.Flow, iResult.Volume)
                    .VolumeAirway.StoreResult(iResult.Volume, iResult.AirwayPressure)

                End With

            ' As with recording, only the pressure channel selected by PressurePort is stored,
            ' together with its print clone.
            Case Common.PlugInConstants.LeakTestId
                With waveformDataObj
                    'Storing values in waveform object to display values in live screen
                    If ParamsList.PressurePort = 0 Then
                        .HighPressure.StoreResult(iResult.HighPressure, iResult.Counter, ElapsedTime)
                        ''Added For storing result in clone waveform object
                        .waveFormHighPressureDataClone.StoreResult(iResult.HighPressure, iResult.Counter, ElapsedTime)
                    ElseIf ParamsList.PressurePort = 1 Then
                        .LowPressure.StoreResult(iResult.LowPressure, iResult.Counter, ElapsedTime)
                        '' Added For storing result in clone waveform object
                        .waveFormLowPressureDataClone.StoreResult(iResult.LowPressure, iResult.Counter, ElapsedTime)

                    ElseIf ParamsList.PressurePort = 2 Then
                        .AirwayPressure.StoreResult(iResult.AirwayPressure, iResult.Counter, ElapsedTime)
                        ''Added For storing result in clone waveform object
                        .waveFormAirwayPressureDataClone.StoreResult(iResult.AirwayPressure, iResult.Counter, ElapsedTime)

                    End If

                End With

            ' The same extra ids are handled here as in the recording branch, so live and recorded
            ' data match for these tests.
            Case Common.PlugInConstants.ContinuosFlowTestId, 5000, 9000
                With waveformDataObj
                    ''current elapsedtime variable counter ++
                    count += 1
                    .CurrentElapsedTime = ElapsedTime

                    ''Storing values in waveform object to display values in live screen
                    .FlowTable.StoreResult(iResult.Flow, iResult.Counter, ElapsedTime)
                    .OxygenTable.StoreResult(iResult.Oxygen, iResult.Counter, ElapsedTime, True)

                    ''Added for storing result in flowtable
                    .waveFormoxygenDataClone.StoreResult(iResult.Oxygen, iResult.Counter, ElapsedTime)
                    .waveFormDataClone.StoreResult(iResult.Flow, iResult.Counter, ElapsedTime)

                End With

        End Select


        ' EndTime is updated after every sample for any test id, including ids that match no
        ' branch.
        waveformDataObj.EndTime = ElapsedTime

    End Sub

    ''' <summary>
    ''' Drops the loop-plot pipeline whose graph title matches. A title is built as two translated
    ''' names joined by " / ", so the caller's title must be built the same way. The literal "Both"
    ''' clears both pipelines, and any other title changes nothing.
    ''' </summary>
    Public Sub ClearLoopPipeline(ByVal Title As String)

        If Title = (commonclassobject.LanguageSet.Translate("VTPlus", "20260::Flow")) & " / " & (commonclassobject.LanguageSet.Translate("VTPlus", "20261::Volume")) Then
            waveformDataObj.FlowVolume.graphPipelineObj = Nothing
        End If

        If Title = (commonclassobject.LanguageSet.Translate("VTPlus", "20261::Volume")) & " / " & (commonclassobject.LanguageSet.Translate("VTPlus", "20262::AirwayPressure")) Then
            waveformDataObj.VolumeAirway.graphPipelineObj = Nothing
        End If

        If Title = "Both" Then
            waveformDataObj.FlowVolume.graphPipelineObj = Nothing
            waveformDataObj.VolumeAirway.graphPipelineObj = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Always stores the values in the overall calculation set. If the latest trend is active, it
    ''' also stores them in the current trend values and sets both breath-rate-changed flags. If the
    ''' latest trend is inactive, the trend values are reset and reinitialized, so the next active
    ''' trend starts empty. With no trend at all, only the overall set is updated.
    ''' </summary>
    Public Sub StoreCalculation(ByVal keyName As String, ByVal dValue() As Double, ByVal rDrawMin As Double, ByVal rDrawMax As Double, ByVal rDrawAvg As Double)
        Try
            ''Store Calculations data to the system 
            parameterCalculationSet.StoreResult(keyName, dValue, rDrawMin, rDrawMax, rDrawAvg)

            ' trendData is created in InitTrending, so this needs Initialize to have run. LastItem
            ' is the only trend that gets checked.
            Dim CurrentTrendObj As Graph.BETrendData = trendData.LastItem
            If CurrentTrendObj IsNot Nothing Then 'Checks if there are results at all
                If CurrentTrendObj.IsActive Then
                    ccsCurrentTrendValues.StoreResult(keyName, dValue, rDrawMin, rDrawMax, rDrawAvg)
                    CurrentTrendObj.BpmHasChanged = True
                    breathRateChanged = True
                Else
                    ccsCurrentTrendValues.ResetValues()
                    ccsCurrentTrendValues.Initialize(ParamsList)
                End If
            End If

        Catch ex As System.Runtime.InteropServices.COMException
            ' Logs the failure and rethrows.
            LogError("ResultPResenter-Exception while storing the calculation", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("ResultPResenter-Exception while storing the calculation", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try

    End Sub

#End Region

End Class
