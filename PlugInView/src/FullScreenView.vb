' Hosts three stacked graph views beside a menu control and keeps them in step with the menu's
' list of trends, snapshots and record options. Menu events come in through the UCxfvmMenu
' handlers. A selected item is drawn in whichever graph is active (activeGraphIndex), and itemBM
' remembers the bookmark shown in each graph so the same item is not drawn twice unless
' overrideEqualityCheck is set. Delete, stop and truncate requests are stored in queryInfo,
' confirmed through a dialog, and then carried out by UcxqryQuery_YesClicked.
' InitializeUserControls creates the translation helper that most handlers depend on, so it has to
' run before Initialize and before any menu event. The snapshot counters and flags are Shared, so
' every instance of this control sees the same values.
Imports Graph
Imports DeviceAccess


Public Class FullScreenView
    Inherits UserControl

    ''' <summary>
    ''' Raised from the key-press handler and forwarded from the menu's own ExitFullScreen event.
    ''' </summary>
    Public Event ExitFullScreen()
    ''' <summary>
    ''' Raised by UCxfvmMenu_CreateSnapshot after the snapshot limit check has passed; the value
    ''' passed is that handler's local currentX, which it leaves at 0.
    ''' </summary>
    Public Event CreateSnapshot(ByVal iCurrentX As Integer)
    ''' <summary>
    ''' Forwarded unchanged from the menu's BeforeStartRecordOption event.
    ''' </summary>
    Public Event BeforeStartRecordOPtion()
    ''' <summary>
    ''' Raised by UCxfvmMenu_RecordOption with a local x that is left at 0 and the menu's trigger
    ''' text, such as "Reset".
    ''' </summary>
    Public Event StartRecordOPtion(ByVal iCurrentX As Long, ByVal triggeredFrom As String)
    Public Event DisplayRecordData(ByVal WaveFormdataRecord As BERecordOptionData)
    ''' <summary>
    ''' Raised just before a selected item replaces the active graph's pipeline. It carries the
    ''' title of the data that graph showed until then.
    ''' </summary>
    Public Event ClearLoopPipeline(ByVal title As String)

#Region "Enum"

    ''' <summary>
    ''' Step direction for StepFrameRate. The value is added directly to the current frame rate, so
    ''' Down lowers the rate by one and Up raises it by one.
    ''' </summary>
    Enum EStepAction
        Down = -1
        Up = 1
    End Enum

    ''' <summary>
    ''' Action waiting for the user's confirmation. It is stored in queryInfo and dispatched by
    ''' UcxqryQuery_YesClicked; None means that nothing is pending.
    ''' </summary>
    Enum EQueryAction
        None = 0
        Delete = 1
        StopTrend = 2
        Truncate = 3
        StopRecord = 4
    End Enum

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Gap the resize handler leaves between the menu and the right edge, between the graphs and
    ''' the menu, and below the menu.
    ''' </summary>
    Private Const MarginUnit As Integer = 15

    'Screen dimensions
    Private Const MenuWidth As Integer = 400

    ''' <summary>
    ''' Indexes of the three stacked graphs. They index itemBM and are the values held in
    ''' activeGraphIndex.
    ''' </summary>
    Private Const GraphIndexTop As Integer = 0
    Private Const GraphIndexMiddle As Integer = 1
    Private Const GraphIndexBottom As Integer = 2

    Private Const CaptionDelimiter As String = " - "

    Private Const FrameRateMin As Integer = 1
    Private Const FrameRateMax As Integer = 50

    ''' <summary>
    ''' Created in InitializeUserControls. Every translated string in this control goes through its
    ''' LanguageSet, so it must exist before any menu handler runs, and before any focus handler
    ''' runs after Initialize.
    ''' </summary>
    Private commonClassObj As Common.PlugInConstants

    ''' <summary>
    ''' Test run time in seconds, read by AutoSnap, by the trend dialog and by TrendTimer_Tick. It
    ''' is set from outside through ElapsedTime and copied from the test element when a trend is
    ''' started.
    ''' </summary>
    Private timeElapsedValue As Integer

    ''' <summary>
    ''' Which graph (0 top, 1 middle, 2 bottom) receives the next item chosen in the menu. It is
    ''' moved by the focus handlers, by ActiveGraphIdx and by the snapshot and record display
    ''' helpers.
    ''' </summary>
    Private activeGraphIndex As Integer
    Private graphDataObj As New BEGraphData
    ''' <summary>
    ''' Menu bookmark of the item drawn in each graph, indexed by the GraphIndex constants. StopTest
    ''' sets all three to 0. UCxfvmMenu_ItemSelected compares every new selection against all three
    ''' entries.
    ''' </summary>
    Private itemBM(2) As Integer
    ''' <summary>
    ''' Stays False until Initialize finishes. Until then the focus handlers only move the highlight
    ''' and do not touch the menu or the translation helper.
    ''' </summary>
    Private afterInit As Boolean

    ''' <summary>
    ''' Owner form, given by Initialize or DisplayResults. ItemSelected uses it for the running-test
    ''' check and as the owner of its message, and DisplayNewSnapshot uses it to resync the
    ''' waveform.
    ''' </summary>
    Private testElement As AnsurTypeLib.ITestElement
    Private frmTestGuideScreen As TestGuideScreen

    ''' <summary>
    ''' Trend, snapshot and record collections taken from the test element's result in Initialize.
    ''' The delete, stop and truncate actions work on these same objects.
    ''' </summary>
    Public trendCollection As BETrendCollection
    ''' <summary>
    ''' Held as Object, so members such as Count, Item and AutoSnapCount are resolved at run time.
    ''' It is cast to BESnapshotColl where the snapshot counts change.
    ''' </summary>
    Private snapshotCollection As Object 'BESnapshotColl
    Private recordOPtionCollection As BERecordOptionData


    ''' <summary>
    ''' When True, UCxfvmMenu_ItemSelected draws a selection even when a graph already shows it.
    ''' DisplayNewSnapshot sets it for its replayed clicks, and the Before/AfterItemClick pair swaps
    ''' it around each menu click.
    ''' </summary>
    Private overrideEqualityCheck As Boolean
    ''' <summary>
    ''' Set in DeleteDataSet for the leak, full breadth and continuous flow tests. While it is True,
    ''' ItemSelected drops a repeated selection silently instead of showing the already-viewing
    ''' message; it stays set until the next DeleteDataSet.
    ''' </summary>
    Private isDeleted As Boolean

#Region "QueryInfoStruct"

    ''' <summary>
    ''' Kind, graph type and key of the item that the pending confirmation refers to. The menu
    ''' handlers fill it before the dialog opens, and ResetQueryInfo clears it.
    ''' </summary>
    Private Structure TQueryInfo
        Public QueryAction As EQueryAction
        Public TargetType As GraphType
        Public TargetKey As String
    End Structure

#End Region
    Private queryInfo As TQueryInfo

    ''' <summary>
    ''' Standard last passed to SelectStandard. UCxfvmMenu_ItemSelected applies it again to every
    ''' trend item that is selected later.
    ''' </summary>
    Private standard As AnsurTypeLib.IStandard
#Region "Long/Integer Declarations"

    ''' <summary>
    ''' Suffix for new trend keys. It is only ever incremented, so keys such as Trend1 and Trend2
    ''' are not reused after a trend is deleted.
    ''' </summary>
    Private trendKeyIndex As Integer
    ''' <summary>
    ''' Holds overrideEqualityCheck while a menu click runs with the menu's own override value.
    ''' </summary>
    Private tempValue As Boolean
    ''' <summary>
    ''' Test id read from the test element in Initialize. It decides which graphs StepFrameRate,
    ''' DeleteDataSet and StartNewTrend act on, and it is still 0 while the constructor runs.
    ''' </summary>
    Private iTestElementID As Integer
#End Region

    ''' <summary>
    ''' Indexes passed to UCxfvmMenu.Item for the trend start, stop and delete buttons.
    ''' </summary>
    Private Const CmdIndexTrendStart As Long = 0
    Private Const CmdIndexTrendStop As Long = 1
    Private Const CmdIndexTrendDelete As Long = 2

    ''' <summary>
    ''' Indexes for the snapshot buttons. They share the values 0 to 2 with the trend indexes and
    ''' are passed to the same UCxfvmMenu.Item.
    ''' </summary>
    Private Const CmdIndexSnapshotCreate As Long = 0
    Private Const CmdIndexSnapshotTruncate As Long = 1
    Private Const CmdIndexSnapshotDelete As Long = 2

    ''' <summary>
    ''' Parameter list given to Initialize. It is used to create new trends and supplies the trend
    ''' dialog's preset count and interval.
    ''' </summary>
    Private ParamListobj As BEParameterList
    Private RecordOptionObj As BERecordOptionData
    Dim waveformDataObject As BEWaveformData
    Private trendTimeElapsed As Integer
    ''' <summary>
    ''' When True, StartNewTrend starts TrendTimer so that the trend stops itself once the elapsed
    ''' time reaches a multiple of trendDuration.
    ''' </summary>
    Private trendTimePeriodEnabled As Boolean
    ''' <summary>
    ''' Trend length read by TrendTimer_Tick. It starts as Initialize's trendTime and grows by the
    ''' elapsed time each time a trend starts.
    ''' </summary>
    Private trendDuration As Integer
    ''' <summary>
    ''' Passed to each new pipeline in ItemSelected.
    ''' </summary>
    Private stackedVolumeDisplayed As Boolean
    ''' <summary>
    ''' Late-bound source of default limits. When it is set, StartNewTrend copies its high and low
    ''' limits into each new trend's parameters.
    ''' </summary>
    Public TestGuideResultObj As Object
    Public selectedItemBM As Integer
    Private isAutomaticTrend As Boolean
    ''' <summary>
    ''' Limits target passed on to ResultViewForm in Initialize and to every pipeline created in
    ''' ItemSelected.
    ''' </summary>
    Public limitsAppliedTo As String
    ''' <summary>
    ''' When True, UCxfvmMenu_CreateSnapshot raises the event but does not redisplay the graphs or
    ''' start menu editing.
    ''' </summary>
    Public IsSnapShotExists As Boolean
    ''' <summary>
    ''' Shared by all instances: the elapsed time at the last automatic snapshot, which AutoSnap
    ''' compares against. StopTest clears it.
    ''' </summary>
    Public Shared snapElapseValue As Integer
    ''' <summary>
    ''' Shared count of snapshots. It is raised when a snapshot is created and lowered when one is
    ''' deleted, and the manual limit of 50 is checked against it.
    ''' </summary>
    Public Shared snapShotCounter As Integer
    ''' <summary>
    ''' Shared flag that AutoSnap sets while automatic snapshots are running. It makes
    ''' UCxfvmMenu_CreateSnapshot check the automatic limit instead of the manual one.
    ''' </summary>
    Public Shared isAutoTrue As Boolean
    ''' <summary>
    ''' Graph types recorded just before CreateSnapshot is raised, so they describe the three graphs
    ''' at the moment of the snapshot.
    ''' </summary>
    Public Shared UCGraphBottomType As GraphType
    Public Shared UCGraphTopType As GraphType
    Public Shared UCGraphMiddleType As GraphType
    Private autoSnapTakenCount As Integer

#End Region

#Region "Properties"

    ''' <summary>
    ''' Lets the owner choose which graph receives the next menu selection, without moving focus or
    ''' the highlight.
    ''' </summary>
    Public WriteOnly Property ActiveGraphIdx() As Integer
        Set(ByVal value As Integer)
            activeGraphIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Sets overrideEqualityCheck directly. The value stays set until code here or the caller
    ''' clears it.
    ''' </summary>
    Public WriteOnly Property OverrideEqualityChk() As Boolean
        Set(ByVal value As Boolean)
            overrideEqualityCheck = value
        End Set
    End Property

    Public Property ElapsedTime() As Integer
        Get
            Return Me.timeElapsedValue
        End Get
        Set(ByVal value As Integer)
            Me.timeElapsedValue = value
        End Set
    End Property

    ''' <summary>
    ''' Read by UCxfvmMenu_StartTrend. When it is True and the trend button was not pressed, the
    ''' trend dialog is confirmed in code.
    ''' </summary>
    Public Property IsAutomaticTrendEnabled() As Boolean
        Get
            Return Me.isAutomaticTrend
        End Get
        Set(ByVal value As Boolean)
            Me.isAutomaticTrend = value
        End Set
    End Property

    ''' <summary>
    ''' Loads a stored result into the menu by adding each trend, snapshot and record option in
    ''' collection order. The result is handled as Object, so Trends, Snapshots and RecordOption
    ''' bind at run time. The collections are 1-based, which is why the loops run from 1 to Count.
    ''' </summary>
    Public Sub DisplayResults(ByVal ird As AnsurTypeLib.IResultData, ByVal frmOwner As TestGuideScreen)

        Try
            frmTestGuideScreen = frmOwner
            Dim result As Object = ird

            ' An empty collection adds nothing. A collection that is Nothing makes the late-bound
            ' Count call throw, and the exception is logged and rethrown.
            If result.Trends.Count > 0 Then
                For i As Integer = 1 To result.Trends.Count
                    UCxfvmMenu.AddTrend(result.Trends.item(i), "DisplayResult")
                Next
            End If
            If result.Snapshots.Count > 0 Then
                For i As Integer = 1 To result.Snapshots.Count
                    UCxfvmMenu.AddSnapshot(CType(result.Snapshots, BESnapshotColl).snapShots(i))
                Next
            End If
            ' RecordOPtion and RecordOption are the same member, because Visual Basic names ignore
            ' case.
            If result.RecordOPtion.Count > 0 Then
                For i As Integer = 1 To result.RecordOption.Count
                    UCxfvmMenu.AddRecordOption(CType(result.RecordOption, BERecordOptionData).RecordOption(i))
                Next
            End If
        Catch exGas As Common.GasFlowAnalyzerException
            ' Each typed catch logs the message followed by the stack trace and rethrows with a
            ' bare Throw, which keeps the original stack. The same pattern repeats through this
            ' class.
            LogError("Exception while displaying results", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while displaying results", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while displaying results", ex.StackTrace)
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Changes the update frame rate of the graphs by one step. For the full breadth and continuous
    ''' flow tests, the new rate is worked out once from the first graph whose GraphType is 0, and
    ''' that rate is copied to the other type-0 graphs. For the leak test only the top graph
    ''' changes. Example: top at 10 and middle at 14, stepped Up, both become 11.
    ''' </summary>
    Public Sub StepFrameRate(ByVal esa As EStepAction)
        Dim frameRateCalcURt As Integer

        Try
            If Me.iTestElementID = Common.PlugInConstants.FullBreadthParameterTestId Or Me.iTestElementID = Common.PlugInConstants.ContinuosFlowTestId Then
                With UcGraphsTop
                    If .GraphData.GraphType = 0 Then
                        frameRateCalcURt = CalcFrameRate(.UpdateFrameRate, CInt(esa))
                        .UpdateFrameRate = frameRateCalcURt
                    End If
                End With


                With UcGraphsMiddle
                    If .GraphData.GraphType = 0 Then
                        ' CalcFrameRate never returns less than 1, so 0 here means that no graph
                        ' above produced a rate, and this graph steps from its own rate.
                        If frameRateCalcURt = 0 Then
                            frameRateCalcURt = CalcFrameRate(.UpdateFrameRate, CInt(esa))
                        End If

                        .UpdateFrameRate = frameRateCalcURt
                    End If
                End With

                With UcGraphsBottom
                    If .GraphData.GraphType = 0 Then
                        If frameRateCalcURt = 0 Then
                            frameRateCalcURt = CalcFrameRate(.UpdateFrameRate, CInt(esa))
                        End If
                        .UpdateFrameRate = frameRateCalcURt
                    End If
                End With
            ElseIf iTestElementID = Common.PlugInConstants.LeakTestId Then
                With UcGraphsTop
                    If .GraphData.GraphType = 0 Then
                        frameRateCalcURt = CalcFrameRate(.UpdateFrameRate, CInt(esa))
                        .UpdateFrameRate = frameRateCalcURt
                    End If
                    ' The test id is sent to the top graph again, whatever its graph type.
                    Me.UcGraphsTop.TestIDExecuting = iTestElementID

                End With

            End If
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while StepFrameRate", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while StepFrameRate", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while StepFrameRate", ex.StackTrace)
            Throw
        End Try

    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Adds a snapshot to the menu and then calls BeginEdit on the menu's info. The waveform is
    ''' passed ByRef but is not reassigned here, so the caller's reference is unchanged.
    ''' </summary>
    Public Sub AddSnapshot(ByRef cwdWaveformData As BEWaveformData)

        Try
            UCxfvmMenu.AddSnapshot(cwdWaveformData)
            UCxfvmMenu.MenuInfo.BeginEdit()
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while adding the snapshot option", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while adding the snapshot option", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the snapshot option", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds a record option, then makes the top graph active and highlighted through its focus
    ''' handler, and only then starts editing the menu info.
    ''' </summary>
    Public Sub AddRecordOPtion(ByRef cwdWaveformData As BEWaveformData)

        Try
            UCxfvmMenu.AddRecordOption(cwdWaveformData)

            UcGraphsTop_GotFocus(Nothing, New EventArgs)
            UCxfvmMenu.MenuInfo.BeginEdit()
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while adding the record option", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while adding the record option", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the record option", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Creates the translation helper and loads each child control, with the graphs first. It has
    ''' to run before Initialize, because the focus, delete and menu handlers translate text through
    ''' commonClassObj.
    ''' </summary>
    Public Sub InitializeUserControls()
        Try
            commonClassObj = New Common.PlugInConstants
            UcGraphsTop.LoadUsercontrols()
            UcGraphsTop.LoadNoItemText()
            UcGraphsMiddle.LoadUsercontrols()
            UcGraphsMiddle.LoadNoItemText()
            UcGraphsBottom.LoadUsercontrols()
            UcGraphsBottom.LoadNoItemText()
            UCxfvmMenu.LoadUsercontrols()
            UcxstStartTrend.LoadUsercontrols()
            UcxqryQuery.LoadUsercontrols()
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while initialising the user control", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while initialising the user control", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while initialising the user control", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the view for a test element. It clears old pipelines and trends, takes over the
    ''' result's collections and the trend settings, and initializes the menu with the result only
    ''' when showLiveData is True. It ends by setting afterInit and activating the middle graph, so
    ''' the first menu selection lands there.
    ''' </summary>
    Public Sub Initialize(ByVal iteOwner As AnsurTypeLib.ITestElement, ByVal frmOwner As TestGuideScreen, ByVal showLiveData As Boolean _
                                     , ByVal cpList As BEParameterList, Optional ByVal trendTimeEnabled As Boolean = False, Optional ByVal trendTime As Integer = 0 _
                                     , Optional ByVal stackedVolumeDisplay As Boolean = False _
                                     , Optional ByVal snapShotCount As Integer = 0 _
                                     , Optional ByVal preDefinedTest As String = "", Optional ByVal limitsApplyTo As String = "")

        Try
            UCxfvmMenu.BackColor = Color.Black
            Me.BackColor = Color.Black
            UcGraphsBottom.BackColor = Color.Black
            UcGraphsTop.BackColor = Color.Black
            UcGraphsMiddle.BackColor = Color.Black

            ' Graphs that have no pipeline yet are skipped. The others lose their pipeline data
            ' and any trend before new data arrives.
            If Not UcGraphsTop.gphPipeline Is Nothing Then
                UcGraphsTop.gphPipeline.Clear()
                UcGraphsTop.clearTrend()
            End If
            If Not UcGraphsMiddle.gphPipeline Is Nothing Then
                UcGraphsMiddle.gphPipeline.Clear()
                UcGraphsMiddle.clearTrend()
            End If
            If Not UcGraphsBottom.gphPipeline Is Nothing Then
                UcGraphsBottom.gphPipeline.Clear()
                UcGraphsBottom.clearTrend()
            End If

            ' The default "" is not Nothing, so an omitted argument still overwrites
            ' limitsAppliedTo. Only an explicit Nothing keeps the old value.
            If Not limitsApplyTo Is Nothing Then
                Me.limitsAppliedTo = limitsApplyTo
                ResultViewForm.LimitsApplied = Me.limitsAppliedTo
            End If

            Me.testElement = iteOwner
            iTestElementID = Me.testElement.TestID()
            Me.ParamListobj = cpList

            ' The result is read late-bound. When it is Nothing, the three collections keep
            ' whatever they held before.
            Dim result As Object = Me.testElement.Result
            If Not result Is Nothing Then

                Me.trendCollection = result.Trends
                Me.snapshotCollection = result.Snapshots
                Me.recordOPtionCollection = result.RecordOption

            End If

            frmTestGuideScreen = frmOwner

            Me.trendTimePeriodEnabled = trendTimeEnabled
            Me.trendDuration = trendTime
            Me.stackedVolumeDisplayed = stackedVolumeDisplay

            If showLiveData Then
                UCxfvmMenu.Initialize(result, Me.ParamListobj, preDefinedTest, limitsApplyTo)
            End If
            Me.UcGraphsTop.TestIDExecuting = iTestElementID
            Me.UcGraphsMiddle.TestIDExecuting = iTestElementID
            Me.UcGraphsBottom.TestIDExecuting = iTestElementID
            ' For the leak and continuous flow tests, the middle and bottom graphs are given their
            ' no-item text again after their pipelines were cleared.
            If iTestElementID = Common.PlugInConstants.LeakTestId Or iTestElementID = Common.PlugInConstants.ContinuosFlowTestId Then
                Me.UcGraphsMiddle.LoadNoItemText()
                Me.UcGraphsBottom.LoadNoItemText()
            End If
            ' Set before the click so that the focus handler it triggers also syncs the menu's
            ' active item.
            afterInit = True
            UcGraphsMiddle_GraphAreaClicked()
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while initialising the FullScreenView", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while initialising the FullScreenView", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while initialising the FullScreenView", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Passes the waveform to the menu's CloneWaveFormRecordData. This control keeps no reference
    ''' to it.
    ''' </summary>
    Public Sub InitialWaverecordData(ByVal waveFormRecObj As BEWaveformData)
        Try
            UCxfvmMenu.CloneWaveFormRecordData(waveFormRecObj)
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while InitialWaverecordData", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while InitialWaverecordData", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while InitialWaverecordData", ex.StackTrace)
            Throw
        End Try
    End Sub

    Public Sub StartTest(Optional ByVal trendGraph As Boolean = True)
        Try
            UCxfvmMenu.StartTest(Me, trendGraph)
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while StartTest", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while StartTest", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while StartTest", ex.StackTrace)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' After the menu stops the test, all three graph bookmarks return to 0 and the shared
    ''' automatic snapshot time is cleared, so AutoSnap's next interval is measured from an elapsed
    ''' time of 0.
    ''' </summary>
    Public Sub StopTest()
        Try
            UCxfvmMenu.StopTest()
            itemBM(0) = 0
            itemBM(1) = 0
            itemBM(2) = 0
            FullScreenView.snapElapseValue = 0
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while Stoping the test", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Stoping the test", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Stoping the test", ex.StackTrace)
            Throw
        End Try
    End Sub

    Public Sub UpdateWaveformReferences(ByRef cwdWaveformData As BEWaveformData)
        Try
            UCxfvmMenu.UpdateWaveformReferences(cwdWaveformData)
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while UpdateWaveformReferences", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while UpdateWaveformReferences", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while UpdateWaveformReferences", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Logs under the same message text as UpdateWaveformReferences, so log entries from the two
    ''' methods read alike.
    ''' </summary>
    Public Sub UpdateSnapshotReferences(ByRef cwdWaveformData As BEWaveformData)
        Try
            UCxfvmMenu.UpdateSnapshotReferences(cwdWaveformData)
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while UpdateWaveformReferences", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while UpdateWaveformReferences", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while UpdateWaveformReferences", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "Accessor Procedures"

    ''' <summary>
    ''' Stores the chosen standard and applies it to every graph currently showing trend data;
    ''' graphs of other types are left alone. The standard is also handed to ResultViewForm, and
    ''' UCxfvmMenu_ItemSelected applies it to each trend selected later.
    ''' </summary>
    Public Sub SelectStandard(ByVal istSelected As AnsurTypeLib.IStandard)
        Dim td As BETrendParameter
        Dim gdData As IGraphData

        Try
            Me.standard = istSelected

            gdData = UcGraphsTop.GraphData
            If Not gdData Is Nothing Then
                If gdData.GraphType = GraphType.Trend Then
                    td = CType(gdData, BETrendParameter)
                    td.SelectStandard(Me.standard)
                End If
            End If

            gdData = UcGraphsMiddle.GraphData
            If Not gdData Is Nothing Then
                If gdData.GraphType = GraphType.Trend Then
                    td = CType(gdData, BETrendParameter)
                    td.SelectStandard(Me.standard)
                End If
            End If

            gdData = UcGraphsBottom.GraphData
            If Not gdData Is Nothing Then
                If gdData.GraphType = GraphType.Trend Then
                    td = CType(gdData, BETrendParameter)
                    td.SelectStandard(Me.standard)
                End If
            End If

            ResultViewForm.standard = standard

        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while SelectStandard", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while SelectStandard", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while SelectStandard", ex.StackTrace)
            Throw
        End Try
    End Sub

#End Region

#Region "Private Methods"
    ' Calculate the frame rate; Ensure that it does not exceed the predefined values (max and min)
    Private Function CalcFrameRate(ByVal ratevalue As Integer, ByVal stepvalue As Integer) As Integer
        ' Example: a rate of 30 stepped Up gives 31, which is clamped to 30; a rate of 1 stepped
        ' Down gives 0, which is clamped to 1. The bounds used here are 1 and 30.
        Try
            ratevalue = ratevalue + stepvalue
            If ratevalue < 1 Then
                ratevalue = 1
            ElseIf ratevalue > 30 Then
                ratevalue = 30
            End If
            Return ratevalue
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while CalcFrameRate", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while CalcFrameRate", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while CalcFrameRate", ex.StackTrace)
            Throw
        End Try
    End Function

    'Truncate the snapshot
    Private Sub TruncateSnapshot()
        ' Truncates the snapshot named by queryInfo.TargetKey and then pushes the changed waveform
        ' to the menu through UpdateSnapshotReferences. An empty collection does nothing.
        Dim cwdWaveformData As BEWaveformData

        Try
            If snapshotCollection.Count > 0 Then
                cwdWaveformData = snapshotCollection.Item(queryInfo.TargetKey)

                If Not cwdWaveformData Is Nothing Then
                    cwdWaveformData.Truncate()
                End If

                If Not cwdWaveformData Is Nothing Then
                    UpdateSnapshotReferences(cwdWaveformData)
                End If

            End If
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while Truncating the Snapshot", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Truncating the Snapshot", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Truncating the Snapshot", ex.StackTrace)
            Throw
        End Try

    End Sub

    'Stop the trend
    Private Sub StopTrend()
        ' Stops the most recent trend if it is still running and resets the trend buttons: start
        ' enabled, stop and delete disabled. TrendTimer is stopped in every case, even when no
        ' trend is active.
        Dim td As BETrendData

        Try
            td = Me.trendCollection.LastItem
            If Not td Is Nothing Then
                If td.IsActive Then
                    td.StopTrend()
                    UCxfvmMenu.Item(CmdIndexTrendStart).Enabled = True
                    UCxfvmMenu.Item(CmdIndexTrendDelete).Enabled = False
                    UCxfvmMenu.Item(CmdIndexTrendStop).Enabled = False
                End If
            End If
            TrendTimer.Stop()
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while StopTrend", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while StopTrend", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while StopTrend", ex.StackTrace)
            Throw
        End Try
    End Sub

    'Stop the Record
    Private Sub StopRecord()
        ' Stops recording when the record named by queryInfo.TargetKey exists and the record
        ' collection reports itself active. The stop call goes to the collection, not to the item
        ' that was looked up.
        Dim cdata As BEWaveformData

        Try
            cdata = recordOPtionCollection.LastItem
            cdata = recordOPtionCollection.Item(Me.queryInfo.TargetKey)

            If Not cdata Is Nothing Then
                If recordOPtionCollection.IsActive Then
                    recordOPtionCollection.StopRecord()
                End If
            End If
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while Stoping the Record", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Stoping the Record", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Stoping the Record", ex.StackTrace)
            Throw
        End Try
    End Sub

    'Delete the Data Set 
    Private Sub DeleteDataSet()
        ' Carries out a confirmed delete. The item is removed from its collection and from the
        ' menu, the menu header is dropped once that collection is empty, and the matching delete
        ' button is disabled. Afterwards the query is cleared and, depending on the test, graphs
        ' that no longer show live data are made active again through a replayed highlight.
        Dim index As Integer
        Try
            index = UCxfvmMenu.LocateSelectedItem()
            ' Only a pending Delete removes anything; otherwise only the focus handling below
            ' runs.
            If Me.queryInfo.QueryAction = EQueryAction.Delete Then
                Select Case Me.queryInfo.TargetType
                    Case GraphType.Snapshot
                        snapshotCollection.Remove(Me.queryInfo.TargetKey)

                        ' The deleted title is checked for the translated Auto label. Automatic
                        ' snapshots lower AutoSnapCount and other snapshots lower SnapCount, and
                        ' the shared snapShotCounter drops by one in either case, so the limit of
                        ' 50 frees a slot.
                        If Graph.BESnapshotColl.CurrentDeletedTitle.Contains(commonClassObj.LanguageSet.Translate("VTPlus", "20344::Auto")) Then
                            Dim bscList As BESnapshotColl = snapshotCollection
                            bscList.AutoSnapCount = bscList.AutoSnapCount - 1
                            snapShotCounter -= 1
                        Else
                            Dim bscList As BESnapshotColl = snapshotCollection
                            bscList.SnapCount = bscList.SnapCount - 1
                            snapShotCounter -= 1
                        End If

                        UCxfvmMenu.RemoveSnapshot(Me.queryInfo.TargetKey)
                        If snapshotCollection.Count = 0 Then UCxfvmMenu.RemoveHeader(GraphType.Snapshot)
                        Me.UCxfvmMenu.Item(CmdIndexSnapshotDelete).Enabled = False
                    Case GraphType.Trend
                        trendCollection.Remove(Me.queryInfo.TargetKey)
                        UCxfvmMenu.RemoveTrend(Me.queryInfo.TargetKey)
                        If trendCollection.Count = 0 Then UCxfvmMenu.RemoveHeader(GraphType.Trend)
                        Me.UCxfvmMenu.Item(CmdIndexTrendDelete).Enabled = False
                    Case GraphType.RecordOption
                        recordOPtionCollection.Remove(Me.queryInfo.TargetKey)
                        UCxfvmMenu.RemoveRecordOption(Me.queryInfo.TargetKey)
                        If recordOPtionCollection.Count = 0 Then UCxfvmMenu.RemoveHeader(GraphType.RecordOption)
                        UCxfvmMenu.btnRecordDelete.Enabled = False
                End Select
            End If

            ' isDeleted is cleared first and set again only for the three known tests. This keeps
            ' ItemSelected from showing its already-viewing message for the replayed selections
            ' below.
            ResetQueryInfo()
            isDeleted = False
            If Me.iTestElementID = Common.PlugInConstants.LeakTestId Then
                isDeleted = True
                ' For the leak test only the top graph is checked, and it is made active again
                ' when it no longer shows live data.
                If Not UcGraphsTop.GraphData.GraphType = GraphType.Graph Then
                    Me.ActiveGraphIdx = 0
                    UCxfvmMenu.SelectHighLightedItem(1)

                End If

            ElseIf Me.iTestElementID = Common.PlugInConstants.FullBreadthParameterTestId Then
                isDeleted = True

                ' The graphs are checked from bottom to top, so when several lack live data, the
                ' top graph is the one left active.
                If Not UcGraphsBottom.GraphData.GraphType = GraphType.Graph Then
                    Me.ActiveGraphIdx = 2
                    UCxfvmMenu.SelectHighLightedItem(3)

                End If
                If Not UcGraphsMiddle.GraphData.GraphType = GraphType.Graph Then
                    Me.ActiveGraphIdx = 1
                    UCxfvmMenu.SelectHighLightedItem(2)

                End If
                If Not UcGraphsTop.GraphData.GraphType = GraphType.Graph Then
                    Me.ActiveGraphIdx = 0
                    UCxfvmMenu.SelectHighLightedItem(1)

                End If

            ElseIf Me.iTestElementID = Common.PlugInConstants.ContinuosFlowTestId Then
                isDeleted = True
                ' Only the bottom graph's data is checked for Nothing; the middle and top graphs
                ' must hold data at this point.
                If Not UcGraphsBottom.GraphData Is Nothing Then
                    If Not UcGraphsBottom.GraphData.GraphType = GraphType.Graph Then
                        Me.ActiveGraphIdx = 1
                        UCxfvmMenu.SelectHighLightedItem(2)

                    End If
                End If
                If Not UcGraphsMiddle.GraphData.GraphType = GraphType.Graph Then
                    Me.ActiveGraphIdx = 1
                    UCxfvmMenu.SelectHighLightedItem(1)


                End If
                If Not UcGraphsTop.GraphData.GraphType = GraphType.Graph Then
                    Me.ActiveGraphIdx = 0
                    UCxfvmMenu.SelectHighLightedItem(1)

                End If


            End If

        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while Deleting Data Set", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Deleting Data Set", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Deleting Data Set", ex.StackTrace)
            Throw
        End Try
    End Sub

    'Reset the query information values
    Private Sub ResetQueryInfo()
        ' Returns queryInfo to its idle state, with no action, no key and TargetType set to 0.
        Try
            Me.queryInfo.QueryAction = EQueryAction.None
            Me.queryInfo.TargetKey = Nothing
            Me.queryInfo.TargetType = 0
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while ResetQueryInfo", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while ResetQueryInfo", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while ResetQueryInfo", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Links the active graph with the graph below it when both show the same graph type from the
    ''' same parent object, each becoming the other's sync master. The same type from different
    ''' parents unlinks both graphs. Nothing changes when either graph or its data is missing, or
    ''' when the types differ.
    ''' </summary>
    Private Sub SynchGraphs(ByVal igdSelectedData As IGraphData, ByVal xgActiveGraph As GraphView _
                                       , ByVal xgInActiveGraph As GraphView)
        Dim td1 As Object
        Dim td2 As Object
        Try
            If Not igdSelectedData Is Nothing AndAlso Not xgInActiveGraph Is Nothing Then
                If Not xgInActiveGraph.GraphData Is Nothing Then
                    ' The Not with <> reads as equal, so only matching graph types go on.
                    If Not igdSelectedData.GraphType <> xgInActiveGraph.GraphData.GraphType Then

                        td1 = igdSelectedData
                        td2 = xgInActiveGraph.GraphData

                        If Not (td1 Is Nothing) And Not (td2 Is Nothing) Then
                            ' Parent is compared by reference, so two data sets are linked only
                            ' when they come from the same parent instance.
                            If td1.Parent Is td2.Parent Then
                                xgActiveGraph.SetSyncMaster(xgInActiveGraph)
                                xgInActiveGraph.SetSyncMaster(xgActiveGraph)
                            Else
                                xgActiveGraph.SetSyncMaster(Nothing)
                                xgInActiveGraph.SetSyncMaster(Nothing)
                            End If
                        End If
                    End If
                End If
            End If
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while SynchGraphs", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while SynchGraphs", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while SynchGraphs", ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Makes the given graph active. When the graph shows neither trend nor loop data, it finds
    ''' that data's menu bookmark by title and parent key and selects the bookmark in the menu.
    ''' </summary>
    Private Sub InitSnapshotDisplay(ByVal xgrGraph As GraphView)
        Dim idx As Integer
        Dim title As String
        Dim bem As BEGraphData

        Try
            ' Graphs are matched by reference. A graph that is none of the three leaves
            ' activeGraphIndex unchanged.
            If xgrGraph Is UcGraphsTop Then
                activeGraphIndex = GraphIndexTop
            ElseIf xgrGraph Is UcGraphsMiddle Then
                activeGraphIndex = GraphIndexMiddle
            ElseIf xgrGraph Is UcGraphsBottom Then
                activeGraphIndex = GraphIndexBottom
            End If
            With xgrGraph
                If Not .GraphData Is Nothing Then
                    If Not .GraphData.GraphType = GraphType.Trend And Not .GraphData.GraphType = GraphType.Loop Then
                        bem = .GraphData
                        title = bem.Title
                        idx = UCxfvmMenu.GetSnapshotBookmark(title, bem.Parent.Key)
                        UCxfvmMenu.SelectItemByBM(idx)
                    End If
                End If
            End With
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while InitSnapshotDisplay", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while InitSnapshotDisplay", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while InitSnapshotDisplay", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes every graph after a snapshot is created. It re-selects each titled graph's own
    ''' item, moves focus through all three graphs, and then replays a menu click for each graph
    ''' whose pipeline is WaveformPipeline with GraphType 0 or 2. overrideEqualityCheck is held True
    ''' throughout so those replayed selections are not rejected as already shown. The owner form
    ''' then resyncs its waveform.
    ''' </summary>
    Private Sub DisplayNewSnapshot()
        Dim idx As Integer
        Try
            ' The active index is captured first, because InitSnapshotDisplay and the focus
            ' handlers below change it.
            idx = Me.activeGraphIndex
            Dim result As Object = testElement.Result
            ' Set before the re-selections, so graphs can be redrawn with items they already show.
            overrideEqualityCheck = True
            If Not UcGraphsTop.GraphData Is Nothing AndAlso Not UcGraphsTop.GraphData.Title Is Nothing Then
                InitSnapshotDisplay(UcGraphsTop)
            End If
            If Not UcGraphsMiddle.GraphData Is Nothing AndAlso Not UcGraphsMiddle.GraphData.Title Is Nothing Then
                InitSnapshotDisplay(UcGraphsMiddle)
            End If
            If Not UcGraphsBottom.GraphData Is Nothing AndAlso Not UcGraphsBottom.GraphData.Title Is Nothing Then
                InitSnapshotDisplay(UcGraphsBottom)
            End If
            ' Each focus handler moves the highlight and syncs the menu's active item for its own
            ' graph. Calling all three refreshes each graph's bookmark in turn.
            Dim sender As Object = Nothing
            UcGraphsTop_GotFocus(sender, New System.EventArgs())
            UcGraphsMiddle_GotFocus(sender, New System.EventArgs())
            UcGraphsBottom_GotFocus(sender, New System.EventArgs()) ' reset focus

            If idx = GraphIndexBottom Then
                UcGraphsTop_GotFocus(sender, New System.EventArgs())
            ElseIf idx = GraphIndexMiddle Then ' reset focus
                UcGraphsMiddle_GotFocus(sender, New System.EventArgs())
            ElseIf idx = GraphIndexTop Then
                UcGraphsBottom_GotFocus(sender, New System.EventArgs()) ' reset focus

            End If
            ' The test id is read from the result's parameter list here, not from iTestElementID.
            ' For leak tests, list item 1 is replayed for every qualifying graph.
            If result.ParamsList.testid = Common.PlugInConstants.LeakTestId Then
                If (Not UcGraphsTop.GraphData Is Nothing) Then
                    If (Not UcGraphsTop.gphPipeline Is Nothing) Then
                        If (UcGraphsTop.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsTop.GraphData.GraphType = 0) Or (UcGraphsTop.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsTop.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 0
                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                        End If

                    End If

                End If
                If (Not UcGraphsMiddle.GraphData Is Nothing) Then
                    If (Not UcGraphsMiddle.gphPipeline Is Nothing) Then
                        If (UcGraphsMiddle.gphPipeline.PipelineName = "WaveformPipeline" AndAlso UcGraphsMiddle.GraphData.GraphType = 0) Or (UcGraphsMiddle.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsMiddle.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 1
                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                        End If

                    End If

                End If

                If (Not UcGraphsBottom.GraphData Is Nothing) Then
                    If (Not UcGraphsBottom.gphPipeline Is Nothing) Then
                        If (UcGraphsBottom.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsBottom.GraphData.GraphType = 0) Or (UcGraphsBottom.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsBottom.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 2
                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                        End If

                    End If

                End If
            ElseIf result.ParamsList.testid = Common.PlugInConstants.FullBreadthParameterTestId Then
                If (Not UcGraphsTop.GraphData Is Nothing) Then
                    If (Not UcGraphsTop.gphPipeline Is Nothing) Then
                        If (UcGraphsTop.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsTop.GraphData.GraphType = 0) Or (UcGraphsTop.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsTop.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 0
                            If Not UcGraphsTop.GraphData Is Nothing Then
                                ' Titles are compared with translated text, so they match in
                                ' whatever language is loaded. Each title maps to its own item
                                ' number in the replayed click, in the menu's order (1 flow, 2
                                ' airway, 3 volume, 4 low, 5 high pressure, 6 oxygen).
                                If UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20262::AirwayPressure") Then
                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                                ElseIf Not UcGraphsTop.GraphData Is Nothing Then
                                    If UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                                        UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                                    ElseIf Not UcGraphsTop.GraphData Is Nothing Then
                                        If UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") Then
                                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                                        ElseIf Not UcGraphsTop.GraphData Is Nothing Then
                                            If UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20264::HighPressure") Then
                                                UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(5, 1))
                                            ElseIf Not UcGraphsTop.GraphData Is Nothing Then
                                                If UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20263::LowPressure") Then
                                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(4, 1))
                                                ElseIf Not UcGraphsTop.GraphData Is Nothing Then
                                                    If UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20265::Oxygen") Then
                                                        UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(6, 1))
                                                    End If

                                                End If
                                            End If

                                        End If
                                    End If

                                End If
                            End If
                        End If

                    End If

                End If

                ' The middle and bottom graphs use the same title-to-item mapping as the top
                ' graph.
                If (Not UcGraphsMiddle.GraphData Is Nothing) Then
                    If (Not UcGraphsMiddle.gphPipeline Is Nothing) Then
                        If (UcGraphsMiddle.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsMiddle.GraphData.GraphType = 0) Or (UcGraphsMiddle.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsMiddle.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 1
                            If Not UcGraphsMiddle.GraphData Is Nothing Then
                                If UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20262::AirwayPressure") Then
                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                                ElseIf Not UcGraphsMiddle.GraphData Is Nothing Then
                                    If UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                                        UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                                    ElseIf Not UcGraphsMiddle.GraphData Is Nothing Then
                                        If UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") Then
                                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                                        ElseIf Not UcGraphsMiddle.GraphData Is Nothing Then
                                            If UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20264::HighPressure") Then
                                                UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(5, 1))
                                            ElseIf Not UcGraphsMiddle.GraphData Is Nothing Then
                                                If UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20263::LowPressure") Then
                                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(4, 1))
                                                ElseIf Not UcGraphsMiddle.GraphData Is Nothing Then
                                                    If UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20265::Oxygen") Then
                                                        UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(6, 1))
                                                    End If

                                                End If
                                            End If

                                        End If
                                    End If

                                End If
                            End If
                        End If


                    End If

                End If

                If (Not UcGraphsBottom.GraphData Is Nothing) Then
                    If (Not UcGraphsBottom.gphPipeline Is Nothing) Then
                        If (UcGraphsBottom.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsBottom.GraphData.GraphType = 0) Or (UcGraphsBottom.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsBottom.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 2
                            If Not UcGraphsBottom.GraphData Is Nothing Then

                                If UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20262::AirwayPressure") Then
                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                                ElseIf Not UcGraphsBottom.GraphData Is Nothing Then
                                    If UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                                        UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                                    Else
                                        If Not UcGraphsBottom.GraphData Is Nothing AndAlso Not UcGraphsBottom.GraphData Is Nothing Then
                                            If UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") Then
                                                UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                                            ElseIf Not UcGraphsBottom.GraphData Is Nothing Then
                                                If UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20264::HighPressure") Then
                                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(5, 1))
                                                ElseIf Not UcGraphsBottom.GraphData Is Nothing Then
                                                    If UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20263::LowPressure") Then
                                                        UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(4, 1))
                                                    ElseIf Not UcGraphsBottom.GraphData Is Nothing Then
                                                        If UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20265::Oxygen") Then
                                                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(6, 1))
                                                        End If

                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            ElseIf result.ParamsList.testid = Common.PlugInConstants.ContinuosFlowTestId Then
                ' Continuous flow graphs map Flow to item 1 and Oxygen to item 2. Any other title
                ' replays nothing.
                If (Not UcGraphsTop.GraphData Is Nothing) Then
                    If (Not UcGraphsTop.gphPipeline Is Nothing) Then
                        If (UcGraphsTop.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsTop.GraphData.GraphType = 0) Or (UcGraphsTop.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsTop.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 0
                            If Not UcGraphsTop.GraphData Is Nothing Then
                                If UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                                Else
                                    If Not UcGraphsTop.GraphData Is Nothing Then
                                        If UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20265::Oxygen") Then
                                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                                        End If

                                    End If
                                End If

                            End If
                        End If
                    End If

                End If

                If (Not UcGraphsMiddle.GraphData Is Nothing) Then
                    If (Not UcGraphsMiddle.gphPipeline Is Nothing) Then
                        If (UcGraphsMiddle.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsMiddle.GraphData.GraphType = 0) Or (UcGraphsMiddle.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsMiddle.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 1
                            If Not UcGraphsMiddle.GraphData Is Nothing Then
                                If UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                                Else
                                    If Not UcGraphsMiddle.GraphData Is Nothing Then
                                        If UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20265::Oxygen") Then
                                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                                        End If

                                    End If
                                End If

                            End If
                        End If


                    End If

                End If

                If (Not UcGraphsBottom.GraphData Is Nothing) Then
                    If (Not UcGraphsBottom.gphPipeline Is Nothing) Then
                        If (UcGraphsBottom.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsBottom.GraphData.GraphType = 0) Or (UcGraphsBottom.gphPipeline.PipelineName = "WaveformPipeline" And UcGraphsBottom.GraphData.GraphType = 2) Then
                            Me.activeGraphIndex = 2
                            If Not UcGraphsBottom.GraphData Is Nothing Then
                                If UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                                Else
                                    If Not UcGraphsBottom.GraphData Is Nothing Then
                                        If UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20265::Oxygen") Then
                                            UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                                        End If

                                    End If
                                End If

                            End If
                        End If


                    End If

                End If
            End If
            ' Cleared only on the normal path. If an exception escapes above, this line is skipped
            ' and the override stays set.
            overrideEqualityCheck = False

            frmTestGuideScreen.SyncWaveForm(frmTestGuideScreen.Result, False)
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while displaying the new snapshot option", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while displaying the new snapshot option", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while displaying the new snapshot option", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as InitSnapshotDisplay, but looks up the bookmark among the record
    ''' options.
    ''' </summary>
    Private Sub InitRecordOption(ByVal xgrGraph As GraphView)
        Dim idx As Long
        Dim title As String
        Dim bem As BEGraphData
        Try
            If xgrGraph Is UcGraphsTop Then
                activeGraphIndex = GraphIndexTop
            ElseIf xgrGraph Is UcGraphsMiddle Then
                activeGraphIndex = GraphIndexMiddle
            ElseIf xgrGraph Is UcGraphsBottom Then
                activeGraphIndex = GraphIndexBottom
            End If
            With xgrGraph
                If Not xgrGraph.GraphData Is Nothing Then
                    If Not .GraphData.GraphType = GraphType.Trend And Not .GraphData.GraphType = GraphType.Loop Then
                        bem = .GraphData
                        title = bem.Title
                        idx = UCxfvmMenu.GetRecordOptionBookmark(title, bem.Parent.Key)
                        UCxfvmMenu.SelectItemByBM(idx)
                    End If
                End If
            End With
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while InitRecordOption", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while InitRecordOption", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while InitRecordOption", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Unlike StopTrend, this leaves the delete button enabled and does not touch TrendTimer. A
    ''' collection that is not Nothing must still return an item from LastItem, because IsActive is
    ''' read without a check.
    ''' </summary>
    Private Sub StopCurrentTrend()

        Dim trendItem As BETrendData
        Try
            If Not trendCollection Is Nothing Then
                trendItem = trendCollection.LastItem
                If trendItem.IsActive Then
                    trendItem.StopTrend()
                    UCxfvmMenu.Item(CmdIndexTrendStart).Enabled = True
                    UCxfvmMenu.Item(CmdIndexTrendDelete).Enabled = True
                    UCxfvmMenu.Item(CmdIndexTrendStop).Enabled = False
                End If
                trendItem = Nothing
            End If
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while StopCurrentTrend", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while StopCurrentTrend", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while StopCurrentTrend", ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Re-resolves the bookmark of the item shown in graph idx. Its menu text is looked up again
    ''' under the given snapshot key, and the new bookmark is stored and made the menu's active
    ''' item.
    ''' </summary>
    Private Sub UpdateActiveListItem(ByVal idx As Integer, ByVal sSnapshotKey As String)
        Dim itemIndex As Integer

        Try
            itemIndex = UCxfvmMenu.GetSnapshotBookmark(UCxfvmMenu.GetItemText(itemBM(idx)), sSnapshotKey)
            itemBM(idx) = itemIndex
            UCxfvmMenu.SetActiveItem(itemIndex)

        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while UpdateActiveListItem", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while UpdateActiveListItem", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while UpdateActiveListItem", ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Does the same as UpdateActiveListItem, but looks the text up among the record options.
    ''' </summary>
    Private Sub UpdateActiveListRecordItem(ByVal idx As Integer, ByVal sRecordItem As String)
        Dim itemIndex As Integer

        Try
            itemIndex = UCxfvmMenu.GetRecordOptionBookmark(UCxfvmMenu.GetItemText(itemBM(idx)), sRecordItem)
            itemBM(idx) = itemIndex
            UCxfvmMenu.SetActiveItem(itemIndex)

        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while UpdateActiveListRecordItem", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while UpdateActiveListRecordItem", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while UpdateActiveListRecordItem", ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Appends the stack trace directly after the message, with no separator, and writes it through
    ''' the shared log class at Error level unless another type is given. If logging itself fails,
    ''' the failure is traced and rethrown, and this new exception replaces the one the caller was
    ''' about to rethrow.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = Common.EnumMessageType.Error)
        Try
            Dim strBuilder As New System.Text.StringBuilder()
            strBuilder.Append(text)
            strBuilder.Append(exception)
            Common.LogClass.LogMessages(Me, strBuilder.ToString(), messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region
#Region "Constructor/Destructor"
    ''' <summary>
    ''' Each graph starts as its own sync master, which SynchGraphs later replaces. The top graph's
    ''' focus handler runs before afterInit is set, so it only moves the highlight. The graphs
    ''' receive test id 0 here and the real id in Initialize.
    ''' </summary>
    Public Sub New()
        Try
            'For initialization of all the items added  in form editor window
            InitializeComponent()
            UcGraphsTop.SetSyncMaster(UcGraphsTop)
            UcGraphsMiddle.SetSyncMaster(UcGraphsMiddle)
            UcGraphsBottom.SetSyncMaster(UcGraphsBottom)

            UcGraphsTop_GotFocus(Me, New System.EventArgs())

            waveformDataObject = New BEWaveformData
            Me.UcGraphsTop.TestIDExecuting = iTestElementID
            Me.UcGraphsMiddle.TestIDExecuting = iTestElementID

            Me.UcGraphsBottom.TestIDExecuting = iTestElementID
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception in NEW", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception in NEW", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception in NEW", ex.StackTrace)
            Throw
        End Try

    End Sub
#End Region

#Region "Event Handlers"

#Region "UserControl-Events"

    ''' <summary>
    ''' Any key leaves full screen, since the If True makes the key itself irrelevant. When the
    ''' menu's selected parent is a record option, its record timer is closed as well.
    ''' </summary>
    Private Sub UCFullScreen_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress

        Dim RecordData As BEWaveformData
        If True Then
            RaiseEvent ExitFullScreen()
            If Not UCxfvmMenu.gdpSelectedParent Is Nothing Then
                If UCxfvmMenu.gdpSelectedParent.ParentType = GraphType.RecordOption Then
                    ' The cast relies on the ParentType check above.
                    RecordData = CType(UCxfvmMenu.gdpSelectedParent, BEWaveformData)
                    RecordData.CloseRecordTimer()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' The top graph is highlighted and made active when the control loads.
    ''' </summary>
    Private Sub UCFullScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UcGraphsTop_GotFocus(sender, e)

    End Sub

    'to resize UI controls within the UserControl
    Private Sub UCFullScreen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Lays out the controls. The two dialogs are centred, the menu takes a fixed strip of
        ' MenuWidth at the right, and the three graphs split the remaining height into thirds.
        ' Example: a control of 1415 by 605 gives pageHeight 600, menu left 1000, graph width 985,
        ' graph height 195, and graph tops 0, 200 and 400.
        Dim pageWidth As Integer
        Dim pageHeight As Integer
        Dim totalWidth As Integer
        Try
            pageWidth = Me.Width
            pageHeight = Me.Height - 5

            With UcxstStartTrend
                ' The / operator produces a Double that is rounded back to Integer on assignment,
                ' and halves round to the nearest even number, so 1415 / 2 gives 708.
                .Left = pageWidth / 2 - .Width / 2
                .Top = pageHeight / 2 - .Height / 2
            End With

            With UcxqryQuery
                .Left = pageWidth / 2 - .Width / 2
                .Top = pageHeight / 2 - .Height / 2
            End With

            With UCxfvmMenu
                .Left = pageWidth - MenuWidth - MarginUnit
                .Top = 0
                .Width = MenuWidth
                .Height = Me.Height - MarginUnit
            End With

            totalWidth = UCxfvmMenu.Left - MarginUnit

            With UcGraphsTop
                .Left = 5
                .Top = 0
                .Width = totalWidth
                .Height = pageHeight / 3 - 5
            End With

            With UcGraphsMiddle
                .Left = 5
                .Top = pageHeight / 3 + 5 - 5
                .Width = totalWidth
                .Height = pageHeight / 3 - 5
            End With

            With UcGraphsBottom
                .Left = 5
                .Top = pageHeight / 3 + 5 + (pageHeight / 3 + 5) - 10
                .Width = totalWidth
                .Height = pageHeight / 3 - 5

            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

#Region "FullScreenViewMenuView-Events"

    ''' <summary>
    ''' Restores the override value that BeforeItemClick saved.
    ''' </summary>
    Private Sub UCxfvmMenu_AfterItemClick() Handles UCxfvmMenu.AfterItemClick
        Me.overrideEqualityCheck = tempValue
    End Sub

    ''' <summary>
    ''' Before a menu click, the current override is saved in tempValue and replaced by the menu's
    ''' value, and AfterItemClick restores it. The two calls must come in pairs, because a second
    ''' BeforeItemClick would overwrite the saved value.
    ''' </summary>
    Private Sub UCxfvmMenu_BeforeItemClick(ByVal fOverride As Boolean) Handles UCxfvmMenu.BeforeItemClick
        tempValue = Me.overrideEqualityCheck
        Me.overrideEqualityCheck = fOverride
    End Sub

    ''' <summary>
    ''' Handles a snapshot request from the menu or from AutoSnap. It enforces the snapshot limit,
    ''' records each graph's type in the shared fields, counts the snapshot and raises
    ''' CreateSnapshot. Unless IsSnapShotExists is set, it then refreshes the graphs through
    ''' DisplayNewSnapshot and starts menu editing.
    ''' </summary>
    Private Sub UCxfvmMenu_CreateSnapshot() Handles UCxfvmMenu.CreateSnapshot
        Dim currentX As Integer
        Try

            'for restinging the snapshots to 50.
            If Not FullScreenView.isAutoTrue Then
                If FullScreenView.snapShotCounter > 49 Then
                    MsgBox(commonClassObj.LanguageSet.Translate("VTPlus", "20303 :: Maximum Snapshot Created"), vbOKOnly, commonClassObj.LanguageSet.Translate("20341::VT Gas Flow Analyzer", "20001::VTPlus"))
                    Exit Sub
                End If
            Else
                If snapshotCollection.AutoSnapCount > 49 Then
                    Exit Sub
                End If
            End If


            ' A type is recorded only when its graph has data. Otherwise the shared field keeps
            ' the type from the previous snapshot.
            If Not UcGraphsBottom.GraphData Is Nothing Then
                FullScreenView.UCGraphBottomType = UcGraphsBottom.GraphData.GraphType
            End If
            If Not UcGraphsTop.GraphData Is Nothing Then
                FullScreenView.UCGraphTopType = UcGraphsTop.GraphData.GraphType
            End If
            If Not UcGraphsMiddle.GraphData Is Nothing Then
                FullScreenView.UCGraphMiddleType = UcGraphsMiddle.GraphData.GraphType
            End If

            Common.PlugInConstants.IsAutomaticSnapshot = False
            ' The counter is raised before the event, so a handler of CreateSnapshot already sees
            ' the new total.
            FullScreenView.snapShotCounter += 1

            RaiseEvent CreateSnapshot(currentX)
            ' While the trend start button is disabled, creating a snapshot enables the stop
            ' button.
            If UCxfvmMenu.Item(CmdIndexTrendStart).Enabled = False Then
                UCxfvmMenu.Item(CmdIndexTrendStop).Enabled = True
            End If
            If IsSnapShotExists = False Then
                DisplayNewSnapshot()
                UCxfvmMenu.BeginEdit()
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Confirms a delete with a modal message box instead of the UcxqryQuery dialog, then calls
    ''' that dialog's own Yes or No handler, so both paths run the same code. Live graph data
    ''' (GraphType.Graph) cannot be deleted and is ignored.
    ''' </summary>
    Private Sub UCxfvmMenu_DeleteGraphDataParent(ByVal igdp As Graph.IGraphDataParent) Handles UCxfvmMenu.DeleteGraphDataParent
        Dim msg As String
        Dim confirmCaption As String
        Try
            msg = ""
            confirmCaption = ""

            If Not igdp Is Nothing Then
                If Not igdp.ParentType = GraphType.Graph Then
                    queryInfo.QueryAction = EQueryAction.Delete
                    queryInfo.TargetType = igdp.ParentType
                    If igdp.ParentType = GraphType.RecordOption Then
                        queryInfo.TargetKey = igdp.Key
                    Else
                        queryInfo.TargetKey = igdp.Key
                    End If
                    If igdp.ParentType = GraphType.Snapshot Then
                        msg = commonClassObj.LanguageSet.Translate("VTPlus", "20853::Are you sure you wish to delete the snapshot?")
                    ElseIf igdp.ParentType = GraphType.Trend Then
                        msg = commonClassObj.LanguageSet.Translate("VTPlus", "20851::Are you sure you wish to delete the trend?")
                    ElseIf igdp.ParentType = GraphType.RecordOption Then
                        msg = commonClassObj.LanguageSet.Translate("VTPlus", "20855::Are you sure you wish to delete the record?")
                    End If

                    ' The item's title is quoted on its own line below the question.
                    msg = msg & vbCrLf & "'" & igdp.Title & "'"
                    confirmCaption = commonClassObj.LanguageSet.Translate("VTPlus", "20846::Confirm?")
                    ' The menu controls stay disabled until the Yes or No handler enables them
                    ' again.
                    UCxfvmMenu.DisableControls()


                    ' The message box is modal, so the delete or cancel is finished before this
                    ' handler returns. Truncate and stop requests instead wait for the UcxqryQuery
                    ' dialog.
                    If MessageBox.Show(msg, confirmCaption, MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                        UcxqryQuery_YesClicked()
                        ' The menu's info panel is hidden after a delete and shown again after a
                        ' cancel.
                        UCxfvmMenu.UCXcmiInfo.Visible = False
                    Else
                        UcxqryQuery_NoClicked()
                        UCxfvmMenu.UCXcmiInfo.Visible = True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Raises StartRecordOPtion, then starts menu editing unless the shared
    ''' TestGuideScreen.StopCheck is set or the record was triggered by "Reset".
    ''' </summary>
    Public Sub UCxfvmMenu_RecordOption(ByVal triggeredFrom As String) Handles UCxfvmMenu.StartRecordOption
        Dim currentX As Integer
        RaiseEvent StartRecordOPtion(currentX, triggeredFrom)

        If Not (TestGuideScreen.StopCheck OrElse triggeredFrom = "Reset") Then
            UCxfvmMenu.BeginEdit()

        End If
    End Sub

    Public Sub UCxfvmMenu_ExitFullScreen() Handles UCxfvmMenu.ExitFullScreen
        Try
            RaiseEvent ExitFullScreen()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected item in the active graph unless one of the three graphs already shows it.
    ''' The graph below the active one is treated as its partner for syncing and for the cursor
    ''' position. On Error Resume Next skips any failing line and runs the next, so a graph with no
    ''' data still gets its new pipeline after the ClearLoopPipeline line fails.
    ''' </summary>
    Private Sub UCxfvmMenu_ItemSelected(ByVal igdSelected As Graph.IGraphData, ByVal iItemBM As Integer) Handles UCxfvmMenu.ItemSelected
        On Error Resume Next
        Dim xgActiveGraph As GraphView = Nothing
        Dim xgInActiveGraph As GraphView = Nothing
        Dim xCursor As Integer

        Select Case activeGraphIndex
            Case GraphIndexTop
                xgActiveGraph = UcGraphsTop
            Case GraphIndexMiddle
                xgActiveGraph = UcGraphsMiddle
            Case GraphIndexBottom
                xgActiveGraph = UcGraphsBottom
        End Select

        ' activeGraphIndex + 1 picks the next graph down. For the bottom graph the value is 3,
        ' which matches no case, so xgInActiveGraph stays Nothing.
        Select Case activeGraphIndex + 1
            Case GraphIndexTop
                xgInActiveGraph = UcGraphsTop
            Case GraphIndexMiddle
                xgInActiveGraph = UcGraphsMiddle
            Case GraphIndexBottom
                xgInActiveGraph = UcGraphsBottom
        End Select

        'select the other two bookmark
        Dim i, j, k As Integer
        ' i, j and k are the bookmarks in the active graph and in the two others. Mod 3 wraps
        ' around, so with the bottom graph active, j belongs to the top graph and k to the middle
        ' graph.
        i = itemBM(activeGraphIndex)
        j = itemBM((activeGraphIndex + 1) Mod 3)
        k = itemBM((activeGraphIndex + 2) Mod 3)


        ' A bookmark already shown in any graph, including the active one, is refused unless the
        ' override is set.
        If (iItemBM <> i And iItemBM <> j And iItemBM <> k) Or overrideEqualityCheck = True Then
            UCxfvmMenu.AllowInfoBox = True
            UcxnonMessage.Hide()
            ' Trend data is not synced; it receives the stored standard instead.
            If igdSelected.GraphType <> GraphType.Trend Then
                SynchGraphs(igdSelected, xgActiveGraph, xgInActiveGraph)
            Else
                Dim td As BETrendParameter = igdSelected
                td.SelectStandard(standard)
            End If

            ' Live data starts at the partner graph's cursor so that both graphs show the same x
            ' position. In every other case xCursor stays 0.
            If igdSelected.GraphType = GraphType.Graph Then
                If Not xgInActiveGraph Is Nothing Then
                    xCursor = xgInActiveGraph.CurrentX
                End If
            End If

            RaiseEvent ClearLoopPipeline(xgActiveGraph.GraphData.Title)
            xgActiveGraph.CreatePipeLine(igdSelected, xCursor, False, stackedVolumeDisplayed, False, limitsAppliedTo)
            ' The bookmark is stored only after the pipeline is created, so the next comparison
            ' sees this graph's new item.
            itemBM(activeGraphIndex) = iItemBM

        Else
            If isDeleted = False Then
                UcxnonMessage.BringToFront()
                UcxnonMessage.Show(commonClassObj.LanguageSet.Translate("VTPlus", "20854::You are already viewing this data in a waveform."), commonClassObj.LanguageSet.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), 2500, frmTestGuideScreen)

                ' (0 = 1) is simply False.
                UCxfvmMenu.AllowInfoBox = (0 = 1)
            End If
        End If
        ' The snapshot button is enabled only during a running test and only while at least one
        ' graph shows live data. When the test is running but no graph shows live data, the button
        ' is left as it was.
        If frmTestGuideScreen.TestRunning = True Then
            If (Not UcGraphsTop.GraphData Is Nothing AndAlso UcGraphsTop.GraphData.GraphType = GraphType.Graph) Or _
               (Not UcGraphsBottom.GraphData Is Nothing AndAlso UcGraphsBottom.GraphData.GraphType = GraphType.Graph) Or _
               (Not UcGraphsMiddle.GraphData Is Nothing AndAlso UcGraphsMiddle.GraphData.GraphType = GraphType.Graph) Then
                UCxfvmMenu.SnapshotButton(0).Enabled = True
            End If
        Else
            UCxfvmMenu.SnapshotButton(0).Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the start-trend dialog with the test's elapsed time as hh:mm:ss and the preset count
    ''' and interval. A "Reset" start first sets the test element's elapsed time to 0. When
    ''' automatic trends are enabled and the trend button was not pressed, the dialog's OK is
    ''' clicked in code, so the trend starts without user input.
    ''' </summary>
    Public Sub UCxfvmMenu_StartTrend(ByVal startTrendFrom As String) Handles UCxfvmMenu.StartTrend
        Dim testResultObj As Object
        Try
            testResultObj = testElement
            If startTrendFrom = "Reset" Then
                testResultObj.ElapsedTime = 0
            End If


            ' The view's elapsed time is copied from the test element, so StartNewTrend's default
            ' description and trend offset use the same value.
            Me.ElapsedTime = testResultObj.ElapsedTime
            UcxstStartTrend.Initialize(SecondsToTimeString(testResultObj.ElapsedTime), ParamListobj.TrendPreDefinedSettings.NoOfBreadthChecked, ParamListobj.TrendPreDefinedSettings.Interval)
            If Me.IsAutomaticTrendEnabled = True And Me.UCxfvmMenu.IsTrendButtonClicked = False Then
                UcxstStartTrend.IsAutomaticTrendEnabled = True
                UcxstStartTrend.trendStartFrom(startTrendFrom)
                UcxstStartTrend.btnOk_Click(UcxstStartTrend.btnOk, New System.EventArgs())
            Else
                UcxstStartTrend.trendStartFrom(startTrendFrom)
                UcxstStartTrend.Visible = True
                UcxstStartTrend.Focus()
                UcxstStartTrend.BringToFront()
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Records a stop-trend request and asks for confirmation. After Yes, StopTrend acts on the
    ''' collection's last item; it does not use the key stored here.
    ''' </summary>
    Private Sub UCxfvmMenu_StopTrend(ByVal igdp As Graph.IGraphDataParent) Handles UCxfvmMenu.StopTrend
        Try
            queryInfo.QueryAction = EQueryAction.StopTrend
            queryInfo.TargetKey = igdp.Key
            queryInfo.TargetType = igdp.ParentType
            UCxfvmMenu.DisableControls()
            UcxqryQuery.Show(commonClassObj.LanguageSet.Translate("VTPlus", "20848::Stop current trend?"), QueryView.EQueryType.YesNo, commonClassObj.LanguageSet.Translate("VTPlus", "20846::Confirm?"))

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Only record options are handled. The key stored is KeyRecord, which StopRecord looks up in
    ''' the record collection.
    ''' </summary>
    Private Sub UCxfvmMenu_StopRecord(ByVal igdp As Graph.IGraphDataParent) Handles UCxfvmMenu.StopRecord
        Try
            If igdp.ParentType = Graph.GraphType.RecordOption Then

                queryInfo.QueryAction = EQueryAction.StopRecord
                queryInfo.TargetKey = igdp.KeyRecord
                queryInfo.TargetType = igdp.ParentType
                UCxfvmMenu.DisableControls()
                UcxqryQuery.Show(commonClassObj.LanguageSet.Translate("VTPlus", "20823::Stop"), QueryView.EQueryType.YesNo, commonClassObj.LanguageSet.Translate("VTPlus", "20846::Confirm?"))
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' When the menu reports a title change, all three graphs redraw their titles, whether or not
    ''' they show the renamed item.
    ''' </summary>
    Private Sub UCxfvmMenu_TitleChanged() Handles UCxfvmMenu.TitleChanged
        Try
            UcGraphsTop.RefreshTitle()
            UcGraphsMiddle.RefreshTitle()
            UcGraphsBottom.RefreshTitle()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Formats a number of seconds as hh:mm:ss, working upward from seconds with Mod 60 and integer
    ''' division. Example: 3725 gives 05, then 02 from 62, then 01 from 1, so the result is
    ''' "01:02:05". The sign is dropped, and the hour part also goes through Mod 60.
    ''' </summary>
    Private Function SecondsToTimeString(ByVal iSeconds As Long) As String
        Dim i, Ret As Integer
        Dim sTime As String

        Try
            Ret = 0
            sTime = ""
            i = 0

            Ret = CType(Math.Abs(iSeconds), Integer)
            For i = 1 To 3
                sTime = Format(Ret Mod 60, "00") & sTime
                If i < 3 Then
                    sTime = ":" & sTime
                End If
                Ret = Ret \ 60
            Next

            SecondsToTimeString = sTime

        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while SecondsToTimeString", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while SecondsToTimeString", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while SecondsToTimeString", ex.StackTrace)
            Throw
        End Try

    End Function
    ''' <summary>
    ''' Only snapshots can be truncated. The request is stored in queryInfo, and the dialog warns
    ''' and asks whether to proceed.
    ''' </summary>
    Private Sub UCxfvmMenu_Truncate(ByVal igdp As Graph.IGraphDataParent) Handles UCxfvmMenu.Truncate
        Dim sMsg As String
        Dim sTitle As String
        Dim cwdWaveformData As BEWaveformData
        Try
            If Not igdp Is Nothing Then
                If igdp.ParentType = GraphType.Snapshot Then
                    cwdWaveformData = CType(igdp, BEWaveformData)
                    queryInfo.QueryAction = EQueryAction.Truncate
                    queryInfo.TargetType = igdp.ParentType
                    queryInfo.TargetKey = igdp.Key

                    sMsg = commonClassObj.LanguageSet.Translate("VTPlus", "20852::Warning! Truncating a snapshot cannot be undone.") + vbCrLf + commonClassObj.LanguageSet.Translate("VTPlus", "20847::Proceed?")
                    sTitle = commonClassObj.LanguageSet.Translate("VTPlus", "20846::Confirm?")
                    UCxfvmMenu.DisableControls()
                    UcxqryQuery.Show(sMsg, QueryView.EQueryType.YesNo, sTitle)
                End If
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Makes the top graph active and highlighted. After Initialize it also syncs the menu: for the
    ''' two loop titles, built from translated parts joined by " / ", the stored bookmark becomes
    ''' the list item one or two places after LoopBookmark1. The graph's bookmark is then made the
    ''' menu's active item.
    ''' </summary>
    Private Sub UcGraphsTop_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcGraphsTop.GotFocus
        Try
            UcGraphsTop.HighLight = True
            UcGraphsMiddle.HighLight = False
            UcGraphsBottom.HighLight = False
            activeGraphIndex = GraphIndexTop
            If afterInit Then
                If Not UcGraphsTop.GraphData Is Nothing AndAlso UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") + " / " + commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") Then
                    itemBM(GraphIndexTop) = UCxfvmMenu.AxtliList.get_ItemBM(UCxfvmMenu.LoopBookmark1 + 1)
                    UCxfvmMenu.AxtliList.Focus()

                End If
                If Not UcGraphsTop.GraphData Is Nothing AndAlso UcGraphsTop.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") + " / " + commonClassObj.LanguageSet.Translate("VTPlus", "20262::AirwayPressure") Then
                    itemBM(GraphIndexTop) = UCxfvmMenu.AxtliList.get_ItemBM(UCxfvmMenu.LoopBookmark1 + 2)
                    UCxfvmMenu.AxtliList.Focus()
                End If

                UCxfvmMenu.SetActiveItem(itemBM(GraphIndexTop))
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A click on the plot area has the same effect as the graph gaining focus.
    ''' </summary>
    Private Sub UcGraphsTop_GraphAreaClicked() Handles UcGraphsTop.GraphAreaClicked

        UcGraphsTop_GotFocus(Nothing, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Does the same as the top graph's focus handler, for the middle graph.
    ''' </summary>
    Private Sub UcGraphsMiddle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcGraphsMiddle.GotFocus

        Try
            UcGraphsMiddle.HighLight = True
            UcGraphsBottom.HighLight = False
            UcGraphsTop.HighLight = False
            activeGraphIndex = GraphIndexMiddle

            If afterInit Then
                If Not UcGraphsMiddle.GraphData Is Nothing AndAlso UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") + " / " + commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") Then
                    itemBM(GraphIndexMiddle) = UCxfvmMenu.AxtliList.get_ItemBM(UCxfvmMenu.LoopBookmark1 + 1)
                    UCxfvmMenu.AxtliList.Focus()
                End If
                If Not UcGraphsMiddle.GraphData Is Nothing AndAlso UcGraphsMiddle.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") + " / " + commonClassObj.LanguageSet.Translate("VTPlus", "20262::AirwayPressure") Then
                    itemBM(GraphIndexMiddle) = UCxfvmMenu.AxtliList.get_ItemBM(UCxfvmMenu.LoopBookmark1 + 2)
                    UCxfvmMenu.AxtliList.Focus()
                End If

                UCxfvmMenu.SetActiveItem(itemBM(GraphIndexMiddle))
            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub UcGraphsMiddle_GraphAreaClicked() Handles UcGraphsMiddle.GraphAreaClicked

        UcGraphsMiddle_GotFocus(Nothing, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Does the same as the top graph's focus handler, for the bottom graph, and also logs failures
    ''' before rethrowing.
    ''' </summary>
    Private Sub UcGraphsBottom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcGraphsBottom.GotFocus
        Try
            UcGraphsBottom.HighLight = True
            UcGraphsMiddle.HighLight = False
            UcGraphsTop.HighLight = False
            activeGraphIndex = GraphIndexBottom

            If afterInit Then
                If Not UcGraphsBottom.GraphData Is Nothing AndAlso UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20260::Flow") + " / " + commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") Then
                    itemBM(GraphIndexBottom) = UCxfvmMenu.AxtliList.get_ItemBM(UCxfvmMenu.LoopBookmark1 + 1)
                    UCxfvmMenu.AxtliList.Focus()
                End If
                If Not UcGraphsBottom.GraphData Is Nothing AndAlso UcGraphsBottom.GraphData.Title = commonClassObj.LanguageSet.Translate("VTPlus", "20261::Volume") + " / " + commonClassObj.LanguageSet.Translate("VTPlus", "20262::AirwayPressure") Then
                    itemBM(GraphIndexBottom) = UCxfvmMenu.AxtliList.get_ItemBM(UCxfvmMenu.LoopBookmark1 + 2)
                    UCxfvmMenu.AxtliList.Focus()
                End If
                UCxfvmMenu.SetActiveItem(itemBM(GraphIndexBottom))
            End If

        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while UcGraphsBottom_GotFocus", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while UcGraphsBottom_GotFocus", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while UcGraphsBottom_GotFocus", ex.StackTrace)
            Throw
        End Try

    End Sub

    Private Sub UcGraphsBottom_GraphAreaClicked() Handles UcGraphsBottom.GraphAreaClicked
        Try
            UcGraphsBottom_GotFocus(Nothing, New System.EventArgs())
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while UcGraphsBottom_GraphAreaClicked", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while UcGraphsBottom_GraphAreaClicked", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while UcGraphsBottom_GraphAreaClicked", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the pending request and enables the menu controls that the request disabled.
    ''' </summary>
    Private Sub UcxqryQuery_NoClicked() Handles UcxqryQuery.NoClicked
        Try
            ResetQueryInfo()
            UCxfvmMenu.EnableDControls()
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while UcxqryQuery_NoClicked", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while UcxqryQuery_NoClicked", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while UcxqryQuery_NoClicked", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Carries out the pending request after the menu controls are enabled again. Only
    ''' DeleteDataSet clears queryInfo afterwards; after a stop or truncate, the old values remain
    ''' until the next request overwrites them.
    ''' </summary>
    Private Sub UcxqryQuery_YesClicked() Handles UcxqryQuery.YesClicked

        Try
            UCxfvmMenu.EnableDControls()
            Select Case queryInfo.QueryAction
                Case EQueryAction.Delete
                    DeleteDataSet()
                Case EQueryAction.StopTrend
                    StopTrend()
                Case EQueryAction.Truncate
                    TruncateSnapshot()
                Case EQueryAction.StopRecord
                    StopRecord()
            End Select
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub UcxstStartTrend_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcxstStartTrend.SizeChanged

    End Sub

    ''' <summary>
    ''' Creates and starts a trend when the dialog is confirmed. It builds a default description
    ''' from the elapsed time, adds the trend under the next TrendN key, copies the default limits
    ''' and adds the trend to the menu. It then replays menu clicks so the graphs show the new trend
    ''' for the predefined test or the current test type. Finally the trend buttons switch state,
    ''' and TrendTimer restarts when a trend period is enabled.
    ''' </summary>
    Private Sub UcxstStartTrend_StartNewTrend(ByVal description As String, ByVal iInterval As Integer, ByVal startTrendFrom As String) Handles UcxstStartTrend.StartNewTrend
        Dim td As BETrendData
        Dim bSign As Boolean
        Dim bSignLow As Boolean
        Try
            ' An empty description becomes the elapsed time, one second ahead when time has
            ' passed. Example: 59 seconds gives "00:01:00", and 0 gives "00:00:00".
            If Len(description) = 0 Then
                If timeElapsedValue > 0 Then
                    description = SecondsToTimeString(timeElapsedValue + 1)
                Else
                    description = SecondsToTimeString(timeElapsedValue)
                End If
            End If

            With trendCollection
                ' The counter is raised before it is used, so the first trend's key is Trend1.
                trendKeyIndex += 1
                td = .AddNew("Trend" & CStr(trendKeyIndex), ParamListobj)
            End With

            ' Each new trend adds its start time to trendDuration. Example: a length of 300 with a
            ' trend started at 120 gives 420, which TrendTimer_Tick then uses.
            trendDuration += timeElapsedValue
            td.StoreTrendData(description, iInterval, timeElapsedValue)
            td.StartTrend()

            If Not TestGuideResultObj Is Nothing Then

                ' Limit keys are 0-based while the trend's parameter collection is 1-based, hence
                ' idx + 1. Only the first entry of LImitValuesListdefault is read.
                For idx As Integer = 0 To td.ItemCount - 1
                    With TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx)
                        If Not String.IsNullOrEmpty(.High) Then
                            ' High limits come in three forms. With "1:" the part after the colon
                            ' is used. With ":1" the part before the colon is used and rounded to
                            ' 2 decimals, so "3.456:1" gives 3.46. Anything else is converted as
                            ' it stands. "1:" is tested first, so "1:1" takes the first form.
                            If TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).High.ToString().Contains("1:") Then
                                bSign = False
                                If TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).High.ToString().Contains("-") Then
                                    bSign = True
                                End If
                                ' The part after the colon is kept, without a '-'. Example:
                                ' "-1:2.5" gives "2.5", is rounded to 2 decimals and is then
                                ' negated to -2.5.
                                td.parameterCollection.item(idx + 1).HighValue = Convert.ToSingle(FormatNumber( _
                                TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).High.ToString().Split(":"c)(1).Trim("-"c), 2, TriState.True))

                                If bSign = True Then
                                    td.parameterCollection.item(idx + 1).HighValue = -(td.parameterCollection.item(idx + 1).HighValue)
                                End If
                            ElseIf TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).High.ToString().Contains(":1") Then
                                td.parameterCollection.item(idx + 1).HighValue = Convert.ToSingle(FormatNumber( _
                                TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).High.ToString().Split(":"c)(0), 2, TriState.True))
                            Else
                                td.parameterCollection.item(idx + 1).HighValue = Convert.ToSingle(TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).High.ToString())
                            End If
                        End If
                    End With
                    With TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx)
                        If Not String.IsNullOrEmpty(.Low) Then
                            ' Low limits are parsed in the same three ways as high limits, with
                            ' bSignLow carrying the sign.
                            If TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).Low.ToString().Contains("1:") Then
                                bSignLow = False
                                If TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).Low.ToString().Contains("-") Then
                                    bSignLow = True
                                End If

                                td.parameterCollection.item(idx + 1).LowValue = Convert.ToSingle(FormatNumber( _
                                TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).Low.ToString().Split(":"c)(1).Trim("-"c), 2, TriState.True))

                                If bSignLow = True Then
                                    td.parameterCollection.item(idx + 1).LowValue = -(td.parameterCollection.item(idx + 1).LowValue)
                                End If
                            ElseIf TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).Low.ToString().Contains(":1") Then
                                td.parameterCollection.item(idx + 1).LowValue = Convert.ToSingle(FormatNumber( _
                                TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).Low.ToString().Split(":"c)(0), 2, TriState.True))
                            Else
                                td.parameterCollection.item(idx + 1).LowValue = Convert.ToSingle(TestGuideResultObj.LImitValuesListdefault.Item(0).Key(idx).Low.ToString())
                            End If
                        End If
                    End With
                Next
            End If
            UCxfvmMenu.AddTrend(td, startTrendFrom)

            Dim sender As New Object

            ' Predefined test "3" puts grdOxygen, or list item 1 when that grid is missing, into
            ' the middle graph. Test "4" sends grdTVE to the bottom graph and grdTVI to the middle
            ' graph, falling back to list items 1 and 2. ActiveGraphIdx is set before each click
            ' because it chooses the graph that UCxfvmMenu_ItemSelected draws into.
            If UCxfvmMenu.preDefinedTest = "3" Then
                If (Not UCxfvmMenu.grdOxygen Is Nothing) Then
                    ActiveGraphIdx = GraphIndexMiddle
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdOxygen, 1))
                Else
                    ActiveGraphIdx = GraphIndexMiddle
                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                End If
            End If
            If UCxfvmMenu.preDefinedTest = "4" Then
                If (Not UCxfvmMenu.grdTVE Is Nothing) Then
                    ActiveGraphIdx = GraphIndexBottom
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdTVE, 1))
                Else
                    ActiveGraphIdx = GraphIndexBottom
                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                End If
                If (Not UCxfvmMenu.grdTVI Is Nothing) Then
                    ActiveGraphIdx = GraphIndexMiddle
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdTVI, 1))
                Else
                    ActiveGraphIdx = GraphIndexMiddle
                    UCxfvmMenu.AxtliList_ItemClick(sender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                End If
            End If
            ' For the leak test, grdLeakRate goes to the bottom graph and grdPresDrop to the
            ' middle graph, each falling back to grdLR. For the continuous flow test, grdFlow, or
            ' else grdOxygen, goes to the bottom graph.
            If iTestElementID = Common.PlugInConstants.LeakTestId Then
                If (Not UCxfvmMenu.grdLeakRate Is Nothing) Then
                    ActiveGraphIdx = GraphIndexBottom
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdLeakRate, 1))
                ElseIf Not UCxfvmMenu.grdLR Is Nothing Then
                    ActiveGraphIdx = GraphIndexBottom
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdLR, 1))
                End If

                If (Not UCxfvmMenu.grdPresDrop Is Nothing) Then
                    ActiveGraphIdx = GraphIndexMiddle
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdPresDrop, 1))
                ElseIf Not UCxfvmMenu.grdLR Is Nothing Then
                    ActiveGraphIdx = GraphIndexMiddle
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdLR, 1))
                End If

            ElseIf iTestElementID = Common.PlugInConstants.ContinuosFlowTestId Then
                If (Not UCxfvmMenu.grdFlow Is Nothing) Then
                    ActiveGraphIdx = GraphIndexBottom
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdFlow, 1))
                ElseIf Not UCxfvmMenu.grdOxygen Is Nothing Then
                    ActiveGraphIdx = GraphIndexBottom
                    UCxfvmMenu.AxtliList_GridCellClick(sender, New AxTListProLibCtl._DTList7Events_GridCellClickEvent(UCxfvmMenu.grdOxygen, 1))
                End If
            End If

            Me.UCxfvmMenu.Item(CmdIndexTrendStart).Enabled = False
            UCxfvmMenu.Item(CmdIndexTrendStop).Enabled = True

            UcxstStartTrend.Visible = False

            ' The timer is always stopped first, so a timer left from an earlier trend does not
            ' keep running when no period is set.
            TrendTimer.Stop()

            If trendTimePeriodEnabled Then
                TrendTimer.Start()
            End If
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while starting new trend", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while starting new trend", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while starting new trend", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stops the trend when the elapsed time is a whole multiple of trendDuration; 0 is skipped
    ''' because it divides evenly. Example: with a duration of 300, the trend stops on a tick that
    ''' sees exactly 300 or 600. A tick that falls between those values does nothing.
    ''' </summary>
    Private Sub TrendTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrendTimer.Tick
        Try
            If Not (Me.ElapsedTime = 0) Then
                If (Me.ElapsedTime Mod Me.trendDuration) = 0 Then
                    StopTrend()
                End If
            End If
        Catch exGas As Common.GasFlowAnalyzerException
            LogError("Exception while TrendTimer_Tick", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while TrendTimer_Tick", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while TrendTimer_Tick", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub UCxfvmMenu_BeforeStartRecordOption() Handles UCxfvmMenu.BeforeStartRecordOption

        RaiseEvent BeforeStartRecordOPtion()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Takes an automatic snapshot when the shared request flag is set. The first one needs
    ''' snapShotCounter at 0 and at least 60 seconds since the last automatic one. Once isAutoTrue
    ''' is set, later requests fire on every call, whether or not IsLastSnapShot is set. A call made
    ''' without a request clears isAutoTrue, so the next automatic snapshot must pass the first test
    ''' again.
    ''' </summary>
    Public Sub AutoSnap()
        'Checking for automatic Snapshots 

        Try
            If Common.PlugInConstants.IsAutomaticSnapshot = True Then
                ' Example: last automatic snapshot at 0 and elapsed time 75 gives 75, which is at
                ' least 60, so a snapshot is taken when snapShotCounter is 0.
                If Common.PlugInConstants.IsLastSnapShot = False And Me.ElapsedTime - FullScreenView.snapElapseValue >= 60 And FullScreenView.snapShotCounter = 0 Then
                    FullScreenView.snapElapseValue = Me.ElapsedTime
                    FullScreenView.isAutoTrue = True
                    ' The shared pipeline flag is set before the snapshot is created. The request
                    ' flag is cleared afterwards, so one request gives one snapshot.
                    WaveformPipeline.isSnaphotClicked = True
                    UCxfvmMenu_CreateSnapshot()
                    Common.PlugInConstants.IsAutomaticSnapshot = False
                    FullScreenView.snapShotCounter = FullScreenView.snapShotCounter + 1

                ElseIf FullScreenView.isAutoTrue = True And Common.PlugInConstants.IsLastSnapShot = False And Common.PlugInConstants.IsAutomaticSnapshot = True Then
                    FullScreenView.snapElapseValue = Me.ElapsedTime
                    FullScreenView.isAutoTrue = True
                    WaveformPipeline.isSnaphotClicked = True
                    UCxfvmMenu_CreateSnapshot()
                    Common.PlugInConstants.IsAutomaticSnapshot = False
                    FullScreenView.snapShotCounter = FullScreenView.snapShotCounter + 1

                ElseIf FullScreenView.isAutoTrue = True And Common.PlugInConstants.IsLastSnapShot = True And Common.PlugInConstants.IsAutomaticSnapshot = True Then
                    FullScreenView.snapElapseValue = Me.ElapsedTime
                    FullScreenView.isAutoTrue = True
                    WaveformPipeline.isSnaphotClicked = True
                    UCxfvmMenu_CreateSnapshot()
                    Common.PlugInConstants.IsAutomaticSnapshot = False
                    FullScreenView.snapShotCounter = FullScreenView.snapShotCounter + 1

                End If
            Else
                FullScreenView.isAutoTrue = False
            End If
        Catch exGas As Common.GasFlowAnalyzerException
            ' Logged under the TrendTimer_Tick message text, so log entries from this method carry
            ' that name.
            LogError("Exception while TrendTimer_Tick", exGas.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while TrendTimer_Tick", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while TrendTimer_Tick", ex.StackTrace)
            Throw
        End Try
    End Sub


End Class
