' Holds one waveform capture (live, snapshot or recording) as six BEGraphData tables for flow,
' airway pressure, low pressure, high pressure, volume and oxygen, a clone of each, and two
' BEGraphLoopData loops. It forwards truncate, display, print, timer and snapshot or record setup
' calls to those objects. The tables that take part are chosen by iTestElement and, for the leak
' test, by ParamDefList.PressurePort; Initialize sets both, so it must run before the other
' dispatching methods. Load and Save map the set to a Snapshot or Record XML element whose
' MeasurementTable children are routed by their Key attribute. The shared SelectedGraph field
' picks which clone Display redraws, and Display toggles the shared
' WaveformPipeline.isDataCloneCalled flag around each table's Display call.
Option Explicit On
Imports Common
Imports System.Xml
Imports System.Globalization
Imports System.IO
Imports AnsurTypeLib
Imports System.Runtime.InteropServices

Public Class BEWaveformData
    Implements IGraphDataParent

#Region "Flow Graph Selected Option"
    'Flow graph- global param for selecting flow,volume,oxygen
    Public Shared SelectedGraph As String
    ''' <summary>
    ''' Created on demand in Load and InitSnapshot; InitSnapshot uses its LanguageSet to translate
    ''' the auto-snapshot suffix.
    ''' </summary>
    Private commonClassObject As Common.PlugInConstants
    'The below variables have been added to show the detect in the flow volume loop
    Public Shared UCGraphBottomType As GraphType
    Public Shared UCGraphTopType As GraphType
    Public Shared UCGraphMiddleType As GraphType

#End Region


#Region "Member variables"

#Region "Global Params and Varaibles"
    ''' <summary>
    ''' Capture state: Live from the constructor, SnapShot after InitSnapshot or after loading a
    ''' Snapshot element, and RecordOPtion after InitRecordOption or after loading a Record element.
    ''' ParentType and Title_Prefixed read it.
    ''' </summary>
    Public Enum WaveformDataState
        Live
        SnapShot
        RecordOPtion
    End Enum
    Private commentValue As String
    Private keyValue As String
    Private titleValue As String
    Private isTruncatedPreviousValue As Boolean
    ''' <summary>
    ''' Seconds value from which StartTime, Length and both title strings are derived. It is set by
    ''' InitSnapshot, InitRecordOption, Load (from CreationTime) and the continuous-flow branch of
    ''' Truncate, and Save writes it back as CreationTime.
    ''' </summary>
    Private endTimeValue As Long
    Private startTimeValue As Long
    Private coverterType As Common.IConverter
    Private waveFormState As WaveformDataState
    Private lowPressureTable As BEGraphData
    Private highPressureTable As BEGraphData
    Private oxygenTableData As BEGraphData
    Private airwayPressureTable As BEGraphData
    Private flowTableData As BEGraphData
    Private volumeTableData As BEGraphData
    ''' <summary>
    ''' Flow clone. In Initialize every clone table copies its waveform settings from the previous
    ''' waveform's flow clone, not from its own counterpart.
    ''' </summary>
    Private cloneWaveFormData As BEGraphData
    Private cloneWaveFormFlowData As BEGraphData
    Private cloneWaveFormVolumeData As BEGraphData
    Private cloneWaveFormLowPressureData As BEGraphData
    Private cloneWaveFormHighPressureData As BEGraphData
    Private cloneWaveFormOxygenData As BEGraphData
    Private cloneWaveFormAirwayPressureData As BEGraphData
    ''' <summary>
    ''' Flow-volume and volume-airway loops. Initialize sets them up only in the full-breadth
    ''' branch, and Display draws them after the clone tables.
    ''' </summary>
    Private loopFlowVolumeData As BEGraphLoopData
    Private loopVolumeAirwayData As BEGraphLoopData
    ''' <summary>
    ''' Test id copied from cpdList.TestID in Initialize. The dispatching methods compare it with
    ''' the full-breadth, leak and continuous-flow ids; when it matches none of them, no table is
    ''' touched.
    ''' </summary>
    Public iTestElement As Integer
    ''' <summary>
    ''' Parameter list given to Initialize and passed on to each table. In the leak test its
    ''' PressurePort picks the single pressure table used: 0 for high, 1 for low and 2 for airway.
    ''' </summary>
    Public ParamDefList As BEParameterList
    ''' <summary>
    ''' Filled only from a Record element's Key attribute in Load and exposed as KeyRecord. Save
    ''' writes a Record's Key from keyValue instead.
    ''' </summary>
    Private keyRecordValue As String
    Private graphDatavaluesObj As BEGraphData
    Private elapsedTime As Integer
    Private recordStartTimeValue As Long
    Private snapShotStartTimeValue As Long
#End Region

Public IsRecordStopped As Boolean = True

#End Region

#Region "Property Procedures"

    Public Property IsTruncatedPrevious() As Boolean
        Get
            Return isTruncatedPreviousValue
        End Get
        Set(ByVal value As Boolean)
            isTruncatedPreviousValue = value
        End Set
    End Property

    Public Property CurrentElapsedTime() As Integer
        Get
            Return elapsedTime
        End Get
        Set(ByVal value As Integer)
            elapsedTime = value
        End Set
    End Property

    ''' <summary>
    ''' Derived from EndTime as a window of at most 60 seconds ending there. For example, EndTime
    ''' 150 gives 90, and EndTime 45 gives 0.
    ''' </summary>
    Public Property StartTime() As Long
        Get
            If endTimeValue < 60 Then
                Return 0
            Else
                Return endTimeValue - 60
            End If

        End Get
        Set(ByVal value As Long)
            startTimeValue = value
        End Set
    End Property

    Public Property EndTime() As Long
        Get
            Return endTimeValue
        End Get
        Set(ByVal value As Long)
            endTimeValue = value
        End Set
    End Property

    Public Property RecordStartTime() As Long
        Get
            Return recordStartTimeValue
        End Get
        Set(ByVal value As Long)
            recordStartTimeValue = value
        End Set
    End Property

    Public Property SnapshotStartTime() As Long
        Get
            Return snapShotStartTimeValue
        End Get
        Set(ByVal value As Long)
            snapShotStartTimeValue = value
        End Set
    End Property


    ''' <summary>
    ''' Because StartTime trails EndTime by at most 60, this is never more than 60. EndTime 150
    ''' gives 150 - 90 = 60, and EndTime 45 gives 45 - 0 = 45.
    ''' </summary>
    Public ReadOnly Property Length() As Long
        Get
            Return EndTime - StartTime
        End Get
    End Property

#Region "Global"
    ''' <summary>
    ''' Flow clone that Display redraws when SelectedGraph equals the flow table's title or is
    ''' Nothing.
    ''' </summary>
    Public Property waveFormDataClone() As BEGraphData
        Get
            Return cloneWaveFormData
        End Get
        Set(ByVal value As BEGraphData)
            cloneWaveFormData = value
        End Set
    End Property
#End Region

#Region "All Mode"


    Public Property FlowTable() As BEGraphData
        Get
            Return flowTableData
        End Get
        Set(ByVal value As BEGraphData)
            flowTableData = value
        End Set
    End Property

    Public Property HighPressure() As BEGraphData
        Get
            Return highPressureTable
        End Get
        Set(ByVal value As BEGraphData)
            highPressureTable = value
        End Set
    End Property

    Public Property LowPressure() As BEGraphData
        Get
            Return lowPressureTable
        End Get
        Set(ByVal value As BEGraphData)
            lowPressureTable = value
        End Set
    End Property

    Public Property OxygenTable() As BEGraphData
        Get
            Return oxygenTableData
        End Get
        Set(ByVal value As BEGraphData)
            oxygenTableData = value
        End Set
    End Property

    Public Property AirwayPressure() As BEGraphData
        Get
            Return airwayPressureTable
        End Get
        Set(ByVal value As BEGraphData)
            airwayPressureTable = value
        End Set
    End Property

    Public Property VolumeTable() As BEGraphData
        Get
            Return volumeTableData
        End Get
        Set(ByVal value As BEGraphData)
            volumeTableData = value
        End Set
    End Property

#End Region

#Region "FV"

    Public Property FlowVolume() As BEGraphLoopData
        Get
            Return loopFlowVolumeData
        End Get
        Set(ByVal value As BEGraphLoopData)
            loopFlowVolumeData = value
        End Set
    End Property

#End Region

#Region "VA"

    Public Property VolumeAirway() As BEGraphLoopData
        Get
            Return loopVolumeAirwayData
        End Get
        Set(ByVal value As BEGraphLoopData)
            loopVolumeAirwayData = value
        End Set
    End Property
#End Region
#Region "Missing Code"
    ''' <summary>
    ''' Each of these clone properties backs a copy table. Display redraws it, with
    ''' WaveformPipeline.isDataCloneCalled set True, when SelectedGraph equals the title of the
    ''' matching main table.
    ''' </summary>
    Public Property waveFormVolumeDataClone() As BEGraphData
        Get
            Return cloneWaveFormVolumeData
        End Get
        Set(ByVal value As BEGraphData)
            cloneWaveFormVolumeData = value
        End Set
    End Property
    Public Property waveFormoxygenDataClone() As BEGraphData
        Get
            Return cloneWaveFormOxygenData
        End Get
        Set(ByVal value As BEGraphData)
            cloneWaveFormOxygenData = value
        End Set
    End Property
    Public Property waveFormHighPressureDataClone() As BEGraphData
        Get
            Return cloneWaveFormHighPressureData
        End Get
        Set(ByVal value As BEGraphData)
            cloneWaveFormHighPressureData = value
        End Set
    End Property

    Public Property waveFormLowPressureDataClone() As BEGraphData
        Get
            Return cloneWaveFormLowPressureData
        End Get
        Set(ByVal value As BEGraphData)
            cloneWaveFormLowPressureData = value
        End Set
    End Property


    Public Property waveFormAirwayPressureDataClone() As BEGraphData
        Get
            Return cloneWaveFormAirwayPressureData
        End Get
        Set(ByVal value As BEGraphData)
            cloneWaveFormAirwayPressureData = value
        End Set
    End Property
#End Region


''' <summary>
''' Set through _Comment or from a Comment element in Load; Save writes it only when it is
''' non-empty.
''' </summary>
Public ReadOnly Property Comment() As String Implements IGraphDataParent.Comment
    Get
        Return commentValue
    End Get
End Property

''' <summary>
''' Takes an Object and converts it with CStr; a value with no string conversion throws
''' InvalidCastException.
''' </summary>
Public WriteOnly Property _Comment() As Object
    Set(ByVal value As Object)
        commentValue = CStr(value)
    End Set
End Property

''' <summary>
''' Non-empty only in the SnapShot state, where it wraps Title in brackets after the 20825 prefix
''' and the Snapshot label. In the Live or RecordOPtion state it returns an empty string.
''' </summary>
Public ReadOnly Property Title_Prefixed() As String
    Get
        If waveFormState = WaveformDataState.SnapShot Then
            Return ("[" & 20825 & "::" & "Snapshot: " & "" & Title & "]")
        Else
            Return ("")
        End If
    End Get
End Property

Public ReadOnly Property KeyRecord() As String Implements IGraphDataParent.KeyRecord
    Get
        Return keyRecordValue
    End Get
End Property

Public Property Key() As String Implements IGraphDataParent.Key
    Get
        Return keyValue
    End Get
    Set(ByVal value As String)
        keyValue = value
    End Set
End Property

''' <summary>
''' Maps the capture state one-to-one to a GraphType, so InitSnapshot, InitRecordOption and Load all
''' change what callers see here.
''' </summary>
Public ReadOnly Property ParentType() As GraphType Implements IGraphDataParent.ParentType
    Get
        Dim graphType As GraphType

        Select Case waveFormState
            Case WaveformDataState.Live
                graphType = GraphType.WaveformGraph
            Case WaveformDataState.SnapShot
                graphType = GraphType.SnapshotGraph
            Case WaveformDataState.RecordOPtion
                graphType = GraphType.RecordOption
        End Select

        Return graphType

    End Get
End Property

''' <summary>
''' Built as a start-to-end time range by InitSnapshot and InitRecordOption, or read from a Title
''' element in Load.
''' </summary>
Public ReadOnly Property Title() As String Implements IGraphDataParent.Title
    Get
        Return titleValue
    End Get
End Property

Public WriteOnly Property _Title() As Object
    Set(ByVal value As Object)
        titleValue = CStr(value)
    End Set
End Property

#End Region

#Region "Public Procedures"


''' <summary>
''' Truncates only the tables the current test uses: all six for full breadth, the one PressurePort
''' table for the leak test, and flow plus oxygen for continuous flow. Clones and loops are not
''' truncated.
''' </summary>
Public Sub Truncate()
    If iTestElement = PlugInConstants.FullBreadthParameterTestId Then
        flowTableData.Truncate()
        airwayPressureTable.Truncate()
        LowPressure.Truncate()
        HighPressure.Truncate()
        VolumeTable.Truncate()
        OxygenTable.Truncate()
    ElseIf iTestElement = PlugInConstants.LeakTestId Then
        ' PressurePort values other than 0, 1 and 2 leave every table untouched.
        If ParamDefList.PressurePort = 0 Then
            HighPressure.Truncate()
        ElseIf ParamDefList.PressurePort = 1 Then
            LowPressure.Truncate()
        ElseIf ParamDefList.PressurePort = 2 Then
            AirwayPressure.Truncate()
        End If
    ElseIf iTestElement = PlugInConstants.ContinuosFlowTestId Then
        flowTableData.Truncate()
        OxygenTable.Truncate()
        ' When the flow table has Settings, EndTime moves to StartTime plus the flow table's last
        ' time value. StartTime is read before the assignment, so it still comes from the old
        ' EndTime. For example, EndTime 150 gives StartTime 90, and a last time value of 40 makes
        ' EndTime 130.
        If Not IsNothing(flowTableData.Settings) Then
            Me.endTimeValue = Me.StartTime + Me.flowTableData.dataTimeValues(Me.flowTableData.dataTimeValues.Count - 1)
        End If
    End If
End Sub

''' <summary>
''' Redraws the current test's tables, passing every display option to each table. Main tables draw
''' with the shared isDataCloneCalled flag False, and the clone that matches SelectedGraph draws
''' with it True. The loops receive only a name and brDetect.
''' </summary>
Public Sub Display(Optional ByVal showpreviousData As Boolean = False, Optional ByVal flowZero As Boolean = False, Optional ByVal o2Calibration As Boolean = False, Optional ByVal xAxisTime As Double = 0, Optional ByVal brDetect As Boolean = False)
    If iTestElement = PlugInConstants.FullBreadthParameterTestId Then
        ' Cleared first so the six main tables draw as non-clone tables.
        WaveformPipeline.isDataCloneCalled = False
        FlowTable.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        airwayPressureTable.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        LowPressure.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        HighPressure.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        VolumeTable.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        OxygenTable.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        ' Parsed as ((SelectedGraph = FlowTable.Title) = True) Or (SelectedGraph Is Nothing), so
        ' the flow clone is the default when no graph has been selected.
        If SelectedGraph = FlowTable.Title = True Or SelectedGraph Is Nothing Then
            WaveformPipeline.isDataCloneCalled = True
            waveFormDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        End If
        ' Each later check compares SelectedGraph with one main table's title, so only the clones
        ' whose table title equals it are redrawn.
        If SelectedGraph = airwayPressureTable.Title = True Then
            WaveformPipeline.isDataCloneCalled = True
            waveFormAirwayPressureDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        End If
        If SelectedGraph = LowPressure.Title = True Then
            WaveformPipeline.isDataCloneCalled = True
            waveFormLowPressureDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        End If
        If SelectedGraph = HighPressure.Title = True Then
            WaveformPipeline.isDataCloneCalled = True
            waveFormHighPressureDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        End If
        If SelectedGraph = VolumeTable.Title = True Then
            WaveformPipeline.isDataCloneCalled = True
            waveFormVolumeDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)

        End If
        If SelectedGraph = OxygenTable.Title = True Then
            WaveformPipeline.isDataCloneCalled = True
            waveFormoxygenDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        End If
        ' Cleared again before the loops draw, so they never see the flag set. The loops get no
        ' time or calibration options.
        WaveformPipeline.isDataCloneCalled = False
        VolumeAirway.Display("VolumeAirway", brDetect)
        FlowVolume.Display("FlowVolume", brDetect)
    ElseIf iTestElement = PlugInConstants.LeakTestId Then

        ' The leak test draws only the PressurePort table and its clone. Here the flag is True
        ' while the main table draws and False while its clone draws.
        If ParamDefList.PressurePort = 0 Then

            WaveformPipeline.isDataCloneCalled = True
            HighPressure.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
            WaveformPipeline.isDataCloneCalled = False
            waveFormHighPressureDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)

        ElseIf ParamDefList.PressurePort = 1 Then
            WaveformPipeline.isDataCloneCalled = True
            LowPressure.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
            WaveformPipeline.isDataCloneCalled = False
            waveFormLowPressureDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        ElseIf ParamDefList.PressurePort = 2 Then
            WaveformPipeline.isDataCloneCalled = True
            airwayPressureTable.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
            WaveformPipeline.isDataCloneCalled = False
            waveFormAirwayPressureDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        End If
    ElseIf iTestElement = PlugInConstants.ContinuosFlowTestId Then
        ' Continuous flow uses the same selection pattern as full breadth, restricted to flow and
        ' oxygen, and draws only the flow-volume loop.
        WaveformPipeline.isDataCloneCalled = False
        FlowTable.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        OxygenTable.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        If SelectedGraph = FlowTable.Title = True Or SelectedGraph Is Nothing Then
            WaveformPipeline.isDataCloneCalled = True
            waveFormDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        End If
        If SelectedGraph = OxygenTable.Title = True Then
            WaveformPipeline.isDataCloneCalled = True
            waveFormoxygenDataClone.Display(showpreviousData, flowZero, o2Calibration, xAxisTime)
        End If
        WaveformPipeline.isDataCloneCalled = False
        FlowVolume.Display("FlowVolume", brDetect)
    End If
    ' Leaves the shared flag cleared on every path, including a test id that matches no branch.
    WaveformPipeline.isDataCloneCalled = False
End Sub

''' <summary>
''' Closes the timer of each main table whose Key is set. Clone tables and loops are not touched.
''' </summary>
Public Sub CloseRecordTimer()
    If Not LowPressure.Key Is Nothing Then
        LowPressure.CloseTimer()
    End If
    If Not HighPressure.Key Is Nothing Then
        HighPressure.CloseTimer()
    End If
    If Not VolumeTable.Key Is Nothing Then
        VolumeTable.CloseTimer()
    End If
    If Not AirwayPressure.Key Is Nothing Then
        AirwayPressure.CloseTimer()
    End If
    If Not OxygenTable.Key Is Nothing Then
        OxygenTable.CloseTimer()
    End If
    If Not FlowTable.Key Is Nothing Then
        FlowTable.CloseTimer()
    End If

    
End Sub

''' <summary>
''' Must run before Truncate, Display, InitSnapshot and InitRecordOption, because they read the
''' iTestElement and ParamDefList set here. Each table is initialized with its measurement key, this
''' object as parent and, when given, the matching table of cwdPrevious. Waveform settings are then
''' copied from cwdPrevious in a second pass.
''' </summary>
Public Sub Initialize(ByVal Key As String, ByVal cpdList As BEParameterList, Optional ByVal cwdPrevious As BEWaveformData = Nothing, Optional ByVal stackedValue As Boolean = False)
    Try
        keyValue = Key
        ParamDefList = cpdList
        ' A Nothing cpdList fails here, after keyValue is set but before any table is initialized.
        iTestElement = cpdList.TestID 'This iTestElement value will be available from the global set up object
        If iTestElement = PlugInConstants.FullBreadthParameterTestId Then
            If Not cwdPrevious Is Nothing Then
                flowTableData.Initialize("FLOW", ParamDefList, Me, iTestElement, False, cwdPrevious.FlowTable)
                waveFormDataClone.Initialize("FLOW", ParamDefList, Me, iTestElement, False, cwdPrevious.waveFormDataClone)
                waveFormAirwayPressureDataClone.Initialize("AIRPRESS", ParamDefList, Me, iTestElement, False, cwdPrevious.waveFormAirwayPressureDataClone)
                waveFormHighPressureDataClone.Initialize("HIGHPRESS", ParamDefList, Me, iTestElement, False, cwdPrevious.waveFormHighPressureDataClone)
                waveFormLowPressureDataClone.Initialize("LOWPRESS", ParamDefList, Me, iTestElement, False, cwdPrevious.waveFormLowPressureDataClone)
                waveFormVolumeDataClone.Initialize("VOL", ParamDefList, Me, iTestElement, False, cwdPrevious.waveFormVolumeDataClone)
                waveFormoxygenDataClone.Initialize("OXY", ParamDefList, Me, iTestElement, False, cwdPrevious.waveFormoxygenDataClone)
                airwayPressureTable.Initialize("AIRPRESS", ParamDefList, Me, iTestElement, False, cwdPrevious.airwayPressureTable)
                LowPressure.Initialize("LOWPRESS", ParamDefList, Me, iTestElement, False, cwdPrevious.lowPressureTable)
                HighPressure.Initialize("HIGHPRESS", ParamDefList, Me, iTestElement, False, cwdPrevious.highPressureTable)
                ' Only the volume table receives stackedValue; every other table is initialized
                ' with False.
                VolumeTable.Initialize("VOL", ParamDefList, Me, iTestElement, stackedValue, cwdPrevious.volumeTableData)
                OxygenTable.Initialize("OXY", ParamDefList, Me, iTestElement, False, cwdPrevious.OxygenTable)
            Else
                flowTableData.Initialize("FLOW", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormDataClone.Initialize("FLOW", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormAirwayPressureDataClone.Initialize("AIRPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormHighPressureDataClone.Initialize("HIGHPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormLowPressureDataClone.Initialize("LOWPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormVolumeDataClone.Initialize("VOL", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormoxygenDataClone.Initialize("OXY", ParamDefList, Me, iTestElement, False, Nothing)
                airwayPressureTable.Initialize("AIRPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                LowPressure.Initialize("LOWPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                HighPressure.Initialize("HIGHPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                VolumeTable.Initialize("VOL", ParamDefList, Me, iTestElement, stackedValue, Nothing)
                OxygenTable.Initialize("OXY", ParamDefList, Me, iTestElement, False, Nothing)
            End If
            ' Settings are copied only after every table has been initialized. Main tables copy
            ' from their own counterparts in cwdPrevious, while every clone copies from
            ' cwdPrevious's flow clone.
            If Not cwdPrevious Is Nothing Then
                flowTableData.CopyWaveformSettings(cwdPrevious.FlowTable)
                airwayPressureTable.CopyWaveformSettings(cwdPrevious.AirwayPressure)
                lowPressureTable.CopyWaveformSettings(cwdPrevious.LowPressure)
                highPressureTable.CopyWaveformSettings(cwdPrevious.HighPressure)
                volumeTableData.CopyWaveformSettings(cwdPrevious.VolumeTable)
                oxygenTableData.CopyWaveformSettings(cwdPrevious.OxygenTable)
                cloneWaveFormData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                cloneWaveFormAirwayPressureData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                cloneWaveFormHighPressureData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                cloneWaveFormLowPressureData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                cloneWaveFormOxygenData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                cloneWaveFormVolumeData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
            End If

            ' Loops are set up from key pairs, FLOW against VOL and VOL against AIRPRESS, in this
            ' branch only.
            loopFlowVolumeData.Initialize("FLOW", "VOL", Me, ParamDefList)
            loopVolumeAirwayData.Initialize("VOL", "AIRPRESS", Me, ParamDefList)
        ElseIf iTestElement = PlugInConstants.LeakTestId Then
            ' The leak test initializes only the PressurePort table and its clone, always without
            ' a previous table, and then copies their settings if cwdPrevious is given. All other
            ' tables are left uninitialized.
            If ParamDefList.PressurePort = 0 Then
                highPressureTable.Initialize("HIGHPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormHighPressureDataClone.Initialize("HIGHPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                If Not cwdPrevious Is Nothing Then
                    highPressureTable.CopyWaveformSettings(cwdPrevious.HighPressure)
                    cloneWaveFormHighPressureData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                End If
            ElseIf ParamDefList.PressurePort = 1 Then
                lowPressureTable.Initialize("LOWPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormLowPressureDataClone.Initialize("LOWPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                If Not cwdPrevious Is Nothing Then
                    lowPressureTable.CopyWaveformSettings(cwdPrevious.LowPressure)
                    cloneWaveFormLowPressureData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                End If
            ElseIf ParamDefList.PressurePort = 2 Then
                airwayPressureTable.Initialize("AIRPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormAirwayPressureDataClone.Initialize("AIRPRESS", ParamDefList, Me, iTestElement, False, Nothing)
                If Not cwdPrevious Is Nothing Then
                    airwayPressureTable.CopyWaveformSettings(cwdPrevious.AirwayPressure)
                    cloneWaveFormAirwayPressureData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                End If

            End If
        ElseIf iTestElement = PlugInConstants.ContinuosFlowTestId Then
            ' Continuous flow sets up only flow, oxygen and their two clones, with the same
            ' previous-table and settings-copy steps as full breadth.
            If Not cwdPrevious Is Nothing Then
                flowTableData.Initialize("FLOW", ParamDefList, Me, iTestElement, False, cwdPrevious.FlowTable)
                waveFormDataClone.Initialize("FLOW", ParamDefList, Me, iTestElement, False, cwdPrevious.waveFormDataClone)
                waveFormoxygenDataClone.Initialize("OXY", ParamDefList, Me, iTestElement, False, cwdPrevious.waveFormoxygenDataClone)
                OxygenTable.Initialize("OXY", ParamDefList, Me, iTestElement, False, cwdPrevious.OxygenTable)
            Else
                flowTableData.Initialize("FLOW", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormDataClone.Initialize("FLOW", ParamDefList, Me, iTestElement, False, Nothing)
                waveFormoxygenDataClone.Initialize("OXY", ParamDefList, Me, iTestElement, False, Nothing)
                OxygenTable.Initialize("OXY", ParamDefList, Me, iTestElement, False, Nothing)
            End If
            If Not cwdPrevious Is Nothing Then
                flowTableData.CopyWaveformSettings(cwdPrevious.FlowTable)
                OxygenTable.CopyWaveformSettings(cwdPrevious.OxygenTable)
                cloneWaveFormData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
                cloneWaveFormOxygenData.CopyWaveformSettings(cwdPrevious.cloneWaveFormData)
            End If
        End If
    Catch ex As Exception
        ' Rethrows unchanged, so callers see the original exception and stack; tables initialized
        ' before the failure stay initialized.
        Throw
    End Try
End Sub


''' <summary>
''' Prints each main table whose Key is set, in the order flow, airway, volume, low, high, oxygen,
''' each with this waveform's title. Each condition reads as (Key Is Nothing) = False.
''' </summary>
Public Sub PrintSnapshot(ByRef csp As Object, ByRef iarReport As AnsurTypeLib.IAnsurReport)
    If FlowTable.Key Is Nothing = False Then

        FlowTable.PrintWaveform(csp, titleValue, iarReport)

    End If

    If AirwayPressure.Key Is Nothing = False Then
        AirwayPressure.PrintWaveform(csp, titleValue, iarReport)
    End If

    If VolumeTable.Key Is Nothing = False Then
        VolumeTable.PrintWaveform(csp, titleValue, iarReport)
    End If


    If LowPressure.Key Is Nothing = False Then
        LowPressure.PrintWaveform(csp, titleValue, iarReport)
    End If

    If HighPressure.Key Is Nothing = False Then
        HighPressure.PrintWaveform(csp, titleValue, iarReport)
    End If

    If OxygenTable.Key Is Nothing = False Then
        OxygenTable.PrintWaveform(csp, titleValue, iarReport)
    End If

End Sub


#Region "to load the groups from XML file"
''' <summary>
''' Creates every table, clone and loop up front, so the properties are not Nothing before
''' Initialize or Load runs. The state starts as Live.
''' </summary>
Sub New()
    flowTableData = New BEGraphData
    airwayPressureTable = New BEGraphData
    volumeTableData = New BEGraphData
    LowPressure = New BEGraphData
    HighPressure = New BEGraphData
    OxygenTable = New BEGraphData
    cloneWaveFormData = New BEGraphData
    cloneWaveFormHighPressureData = New BEGraphData
    cloneWaveFormLowPressureData = New BEGraphData
    cloneWaveFormAirwayPressureData = New BEGraphData
    cloneWaveFormOxygenData = New BEGraphData
    cloneWaveFormVolumeData = New BEGraphData
    waveFormState = WaveformDataState.Live
    loopFlowVolumeData = New BEGraphLoopData
    loopVolumeAirwayData = New BEGraphLoopData

End Sub

''' <summary>
''' Reads a Snapshot or Record element back into this object and sets the state to match. Each
''' MeasurementTable child goes to the table named by its Key attribute, together with the tag Save
''' used for that element. Any other root tag leaves the state and tables unchanged, and any failure
''' is logged and rethrown.
''' </summary>
Public Sub Load(ByVal xmlElement As AnsurTypeLib.IXmlElement)
    Try
        Dim nodeList As IXmlNodeList = Nothing
        Dim elementNode As IXmlElement
        Dim node As BEGraphData = Nothing
        commonClassObject = New PlugInConstants
        ' The root tag decides the state before any child element is read.
        If xmlElement.tagName = "Snapshot" Then
            waveFormState = WaveformDataState.SnapShot
            Dim snapshotElement As IXmlElement
            snapshotElement = xmlElement
            ' A Snapshot's key goes into keyValue, whereas a Record's key goes into keyRecordValue
            ' below.
            keyValue = snapshotElement.getAttribute("Key")
            nodeList = snapshotElement.childNodes
            For i As Integer = 0 To nodeList.length - 1
                elementNode = CType(nodeList.item(i), IXmlElement)
                Select Case elementNode.tagName
                    Case "Title"
                        titleValue = elementNode.Text()
                    Case "Comment"
                        commentValue = elementNode.Text()
                    Case "CreationTime"
                        ' An empty or missing CreationTime keeps the current EndTime. Otherwise
                        ' CInt converts it, so non-numeric text throws InvalidCastException, a
                        ' value beyond the Integer range throws OverflowException, and the
                        ' handlers below log either one.
                        If (String.IsNullOrEmpty(elementNode.Text()) = False) Then
                            endTimeValue = CInt(elementNode.Text)
                        End If
                    Case "MeasurementTable"

                        ' These keys are the same measurement keys that Initialize assigns to each
                        ' table. Child tags other than Title, Comment, CreationTime and
                        ' MeasurementTable are ignored.
                        Select Case elementNode.getAttribute("Key")
                            Case "FLOW"
                                node = FlowTable
                            Case "AIRPRESS"
                                node = airwayPressureTable
                            Case "HIGHPRESS"
                                node = highPressureTable
                            Case "LOWPRESS"
                                node = lowPressureTable
                            Case "VOL"
                                node = volumeTableData
                            Case "OXY"
                                node = oxygenTableData
                        End Select
                        If (Not node Is Nothing) Then
                            ' The tag passed down, Snapshots here and Recordings below, is the
                            ' same tag Save receives when it builds this kind of element.
                            node.Load(elementNode, "Snapshots")
                        End If
                End Select
            Next
            snapshotElement = Nothing
        ElseIf xmlElement.tagName = "Record" Then
            waveFormState = WaveformDataState.RecordOPtion
            Dim recordElement As IXmlElement
            recordElement = xmlElement
            keyRecordValue = recordElement.getAttribute("Key")
            nodeList = recordElement.childNodes
            For i As Integer = 0 To nodeList.length - 1
                elementNode = CType(nodeList.item(i), IXmlElement)
                Select Case elementNode.tagName
                    Case "Title"
                        titleValue = elementNode.Text()
                    Case "Comment"
                        commentValue = elementNode.Text()
                    Case "CreationTime"
                        If (String.IsNullOrEmpty(elementNode.Text()) = False) Then
                            endTimeValue = CInt(elementNode.Text)
                        End If
                    Case "MeasurementTable"
                        Select Case elementNode.getAttribute("Key")
                            Case "FLOW"
                                node = FlowTable
                            Case "AIRPRESS"
                                node = airwayPressureTable
                            Case "HIGHPRESS"
                                node = highPressureTable
                            Case "LOWPRESS"
                                node = lowPressureTable
                            Case "VOL"
                                node = volumeTableData
                            Case "OXY"
                                node = oxygenTableData
                        End Select
                        If (Not node Is Nothing) Then
                            node.Load(elementNode, "Recordings")
                        End If

                End Select
            Next
            recordElement = Nothing
        End If
    Catch ex As GasFlowAnalyzerException
        ' Each handler logs the stack trace and rethrows; the three clauses do the same work.
        LogError("Exception when loading XML file.", ex.StackTrace)
        Throw
    Catch ex As COMException
        LogError("Exception when loading XML file.", ex.StackTrace)
        Throw
    Catch ex As Exception
        LogError("Exception when loading XML file.", ex.StackTrace)
        Throw
    End Try
End Sub
''' <summary>
''' MemberwiseClone copies the fields shallowly, so the copy shares every table, clone and loop
''' object with the original, and a change made through either one shows in both.
''' </summary>
Public Function Clone() As BEWaveformData
    Return DirectCast(MemberwiseClone(), BEWaveformData)
End Function
#End Region
#Region "saves templates"
''' <summary>
''' Builds a Snapshot element for the tag Snapshots, or a Record element for Recordings. The element
''' holds Key, an optional Title and Comment, CreationTime from EndTime, and one child for each main
''' table whose Key is set. Clones and loops are not saved, and Load reads the result back.
''' </summary>
Public Function Save(ByVal ixdOwner As AnsurTypeLib.IXmlDocument, ByVal tag As String) As AnsurTypeLib.IXmlElement
    Try
        Dim ixeChild As IXmlElement
        Dim strTemp As String
        Dim graphDataElement As IXmlElement
        Dim xmlElement As IXmlElement
        If tag = "Snapshots" Then

            ixeChild = ixdOwner.createElement("Snapshot")
            If Not ixeChild Is Nothing Then
                xmlElement = ixeChild
                xmlElement.setAttribute("Key", keyValue)
                ' Len returns 0 for Nothing or empty text, which converts to False, so empty
                ' titles and comments are not written.
                If Len(titleValue) Then
                    xmlElement.AppendTextElement("Title", titleValue)
                End If
                If Len(commentValue) Then
                    xmlElement.AppendTextElement("Comment", commentValue)
                End If
                ' Always written, even when zero; Load reads it back into EndTime.
                xmlElement.AppendTextElement("CreationTime", endTimeValue.ToString)
                ' Tables are appended in the order flow, airway, volume, low, high, oxygen, and a
                ' table whose Save returns Nothing is skipped.
                If Not FlowTable.Key Is Nothing Then
                    graphDataElement = FlowTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not airwayPressureTable.Key Is Nothing Then
                    graphDataElement = airwayPressureTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not VolumeTable.Key Is Nothing Then
                    graphDataElement = VolumeTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not lowPressureTable.Key Is Nothing Then
                    graphDataElement = lowPressureTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not highPressureTable.Key Is Nothing Then
                    graphDataElement = highPressureTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not oxygenTableData.Key Is Nothing Then
                    graphDataElement = oxygenTableData.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
            End If
            Return ixeChild

        ElseIf tag = "Recordings" Then

            ixeChild = ixdOwner.createElement("Record")
            If Not ixeChild Is Nothing Then
                xmlElement = ixeChild
                ' A Record also takes its Key attribute from Key, that is keyValue; the value is
                ' read and assigned back unchanged.
                strTemp = Me.Key
                xmlElement.setAttribute("Key", strTemp)
                Me.Key = strTemp
                If Len(titleValue) Then
                    xmlElement.AppendTextElement("Title", titleValue)
                End If
                If Len(commentValue) Then
                    xmlElement.AppendTextElement("Comment", commentValue)
                End If
                xmlElement.AppendTextElement("CreationTime", endTimeValue.ToString)

                If Not FlowTable.Key Is Nothing Then
                    graphDataElement = FlowTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not airwayPressureTable.Key Is Nothing Then
                    graphDataElement = airwayPressureTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not VolumeTable.Key Is Nothing Then
                    graphDataElement = VolumeTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not lowPressureTable.Key Is Nothing Then
                    graphDataElement = lowPressureTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not highPressureTable.Key Is Nothing Then
                    graphDataElement = highPressureTable.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
                If Not oxygenTableData.Key Is Nothing Then
                    graphDataElement = oxygenTableData.Save(ixdOwner)
                    If (Not graphDataElement Is Nothing) Then
                        xmlElement.appendChild(graphDataElement)
                    End If
                End If
            End If
            Return ixeChild

        End If
        ' Reached only for tags other than Snapshots and Recordings.
        Return Nothing
    Catch ex As GasFlowAnalyzerException
        LogError("Exception when saving the template.", ex.StackTrace)
        Throw
    Catch ex As COMException
        LogError("Exception when saving the template.", ex.StackTrace)
        Throw
    Catch ex As Exception
        LogError("Exception when saving the template.", ex.StackTrace)
        Throw
    End Try
End Function
#End Region

''' <summary>
''' Turns this waveform into a snapshot running from currentX to iSecondsElapsed. EndTime is set
''' first because the title reads it, then the current test's tables are marked from currentX, and
''' the state changes to SnapShot last.
''' </summary>
Public Sub InitSnapshot(ByVal iSecondsElapsed As Long, ByVal currentX As Long, ByVal isAutoTrue As Boolean)
    endTimeValue = iSecondsElapsed
    ' CInt throws OverflowException for second counts beyond the Integer range. For currentX 90
    ' and iSecondsElapsed 150, the title is the time string of 90, then " - ", then the time
    ' string of 150.
    titleValue = BaseConverter.SecondsToTimeString(CInt(currentX)) & " - " & BaseConverter.SecondsToTimeString(CInt(EndTime))
    If commonClassObject Is Nothing Then
        commonClassObject = New PlugInConstants
    End If
    ' Auto snapshots get the translated label appended in parentheses after the time range.
    If isAutoTrue And Not String.IsNullOrEmpty(titleValue) Then

        titleValue = titleValue & " (" & commonClassObject.LanguageSet.Translate("VTPlus", "20344::Auto") & ")"

    End If
    ' The tables are chosen the same way as in Truncate: all six, the PressurePort table, or flow
    ' and oxygen.
    If iTestElement = PlugInConstants.FullBreadthParameterTestId Then
        flowTableData.InitSnapshot(currentX)
        airwayPressureTable.InitSnapshot(currentX)
        VolumeTable.InitSnapshot(currentX)
        LowPressure.InitSnapshot(currentX)
        HighPressure.InitSnapshot(currentX)
        OxygenTable.InitSnapshot(currentX)

    ElseIf iTestElement = PlugInConstants.LeakTestId Then
        If ParamDefList.PressurePort = 0 Then
            HighPressure.InitSnapshot(currentX)
        ElseIf ParamDefList.PressurePort = 1 Then
            LowPressure.InitSnapshot(currentX)
        ElseIf ParamDefList.PressurePort = 2 Then
            airwayPressureTable.InitSnapshot(currentX)
        End If
    ElseIf iTestElement = PlugInConstants.ContinuosFlowTestId Then
        flowTableData.InitSnapshot(currentX)
        OxygenTable.InitSnapshot(currentX)
    End If
    ' From here on, ParentType returns SnapshotGraph and Title_Prefixed returns the bracketed
    ' title.
    waveFormState = WaveformDataState.SnapShot
End Sub
''' <summary>
''' Works like InitSnapshot but adds no auto suffix and ends in the RecordOPtion state. In the leak
''' test it calls every main table whose Key is set, instead of choosing one by PressurePort.
''' </summary>
Public Sub InitRecordOption(ByVal iSecondsElapsed As Long, ByVal currentX As Long)
    endTimeValue = iSecondsElapsed
    titleValue = BaseConverter.SecondsToTimeString(CInt(currentX)) & " - " & BaseConverter.SecondsToTimeString(CInt(EndTime))

    If iTestElement = PlugInConstants.FullBreadthParameterTestId Then
        flowTableData.InitRecordOption(currentX)
        airwayPressureTable.InitRecordOption(currentX)
        VolumeTable.InitRecordOption(currentX)
        LowPressure.InitRecordOption(currentX)
        HighPressure.InitRecordOption(currentX)
        OxygenTable.InitRecordOption(currentX)

    ElseIf iTestElement = PlugInConstants.LeakTestId Then
        If Not flowTableData.Key Is Nothing Then
            flowTableData.InitRecordOption(currentX)
        End If
        If Not flowTableData.Key Is Nothing Then
            flowTableData.InitRecordOption(currentX)
        End If
        If Not airwayPressureTable.Key Is Nothing Then
            airwayPressureTable.InitRecordOption(currentX)
        End If
        If Not LowPressure.Key Is Nothing Then
            LowPressure.InitRecordOption(currentX)
        End If
        If Not HighPressure.Key Is Nothing Then
            HighPressure.InitRecordOption(currentX)
        End If
        If Not VolumeTable.Key Is Nothing Then
            VolumeTable.InitRecordOption(currentX)
        End If
        If Not OxygenTable.Key Is Nothing Then
            OxygenTable.InitRecordOption(currentX)
        End If
    ElseIf iTestElement = PlugInConstants.ContinuosFlowTestId Then
        flowTableData.InitRecordOption(currentX)
        OxygenTable.InitRecordOption(currentX)
    End If
    ' From here on, ParentType returns RecordOption and Title_Prefixed returns an empty string.
    waveFormState = WaveformDataState.RecordOPtion
End Sub
#End Region

#Region "output the message and write in the logfile"
''' <summary>
''' writes the text and exception details into log file
''' </summary>
''' <param name="text">text as string</param>
''' <param name="exception">string type exception details which is ment to be written in log file</param>
''' <seealso cref="LogClass.LogMessages"/>
Sub LogError(ByVal text As String, ByVal exception As String)
    Try
        ' Appends the current time, formatted for the current culture, and the given detail text
        ' to the message, then logs it as LogOnly.
        Common.LogClass.LogMessages(Me, text & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exception, Common.EnumMessageType.LogOnly)
    Catch ex As Exception
        ' If logging itself fails, the failure is written to the trace output and rethrown. The
        ' Load and Save handlers then propagate this logging exception instead of the one they
        ' caught.
        System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
        Throw
    End Try
End Sub
#End Region
End Class
