' Builds and edits a two-level menu in the AxtliList control for a full-screen view. Initialize
' clears the list, then adds a Waveforms header with child rows chosen by test type and pressure
' port, an optional Loop header, and trend rows taken from a late-bound result object. It stores
' each row's bookmark in a field so other code can find that row later through IndexByBM.
' RemoveTrend and RemoveSnapshot scan forward from the trendsBookmark and snapshotsBookmark rows
' and delete the first row whose tag key matches. SetActiveItem selects a row by bookmark and
' shows or clears details based on what its parent row carries.
Imports Common
Imports Graph
Imports PlugInPresenter
Partial Public Class FullScreenViewMenuView
    Inherits System.Windows.Forms.UserControl


#Region "VARIABLES"
    '()declaration of global variables

#End Region

    ''' <summary>
    ''' crvResult is typed Object, so members such as WaveformData and Trends are resolved at run
    ''' time. When crvResult is Nothing, the list ends up with only the Waveforms header.
    ''' </summary>
    Public Sub Initialize(ByVal crvResult As Object, ByVal cpList As BEParameterList, Optional ByVal preDefinedTst As String = "", Optional ByVal limitsApplyTo As String = "")
        Try
            limitsApplied = limitsApplyTo
            preDefinedTest = preDefinedTst
            Dim iIndex As Integer
            ' Created only once, so repeated Initialize calls reuse the same translation object.
            If commonClassObj Is Nothing Then
                commonClassObj = New PlugInConstants()
            End If
            iTestElementId = cpList.TestID
            ' Repainting stays off while all rows are added and is turned back on once the list is
            ' complete.
            AxtliList.Redraw = False
            AxtliList.Clear()
            '()set the presence of the Snapshots, Trends and RecordOption entries in the treeview to false
            hasSnapshotsEntry = False
            hasTrendsEntry = False
            hasRecordOptionEntry = False


            '12 = size of font -1= main menu item
            AddEntry(-1, commonClassObj.LanguageSet.Translate("VTPlus", "20814::Waveforms"), True, 12, Nothing)

            ' NewIndex is the row added last, here the Waveforms header, which becomes the parent
            ' of the child rows below.
            iIndex = AxtliList.NewIndex
            ' The bookmark is stored instead of the index so that SetActiveItem and the remove
            ' methods can resolve it with IndexByBM.
            waveformsBookmark = AxtliList.get_ItemBM(iIndex)
            If Not crvResult Is Nothing Then
                ' A full-breadth test gets six waveform children: flow, airway pressure, volume,
                ' low pressure, high pressure and oxygen, in that order.
                If iTestElementId = Common.PlugInConstants.FullBreadthParameterTestId Then
                    Dim waveformData As Object = crvResult.WaveformData
                    ' Each bookmark is read right after its AddEntry because NewIndex refers only
                    ' to the latest row.
                    AddEntry(iIndex, waveformData.FlowTable.Title, True, 10, waveformData.FlowTable)
                    flowBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    AddEntry(iIndex, waveformData.AirwayPressure.Title, True, 10, waveformData.AirwayPressure)
                    airWayPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    AddEntry(iIndex, waveformData.VolumeTable.Title, True, 10, waveformData.VolumeTable)
                    volumeBookMark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    AddEntry(iIndex, waveformData.LowPressure.Title, True, 10, waveformData.LowPressure)
                    lowPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    AddEntry(iIndex, waveformData.HighPressure.Title, True, 10, waveformData.HighPressure)

                    highPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    AddEntry(iIndex, waveformData.OxygenTable.Title, True, 10, waveformData.OxygenTable)

                    oxygenBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                ElseIf iTestElementId = Common.PlugInConstants.LeakTestId Then
                    Dim waveformData As Object = crvResult.WaveformData
                    ' A leak test shows a single pressure waveform: port 0 gives high, 1 gives low
                    ' and 2 gives airway. Any other port value leaves Waveforms without children.
                    If cpList.PressurePort = 0 Then
                        AddEntry(iIndex, waveformData.HighPressure.Title, True, 10, waveformData.HighPressure)
                        highPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    ElseIf cpList.PressurePort = 1 Then
                        AddEntry(iIndex, waveformData.LowPressure.Title, True, 10, waveformData.LowPressure)
                        lowPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    ElseIf cpList.PressurePort = 2 Then
                        AddEntry(iIndex, waveformData.AirwayPressure.Title, True, 10, waveformData.AirwayPressure)
                        airWayPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    End If


                Else
                    ' A continuous-flow test gets flow and oxygen. Any other test id adds no
                    ' waveform children.
                    If iTestElementId = Common.PlugInConstants.ContinuosFlowTestId Then
                        Dim waveformData As Object = crvResult.WaveformData
                        AddEntry(iIndex, waveformData.FlowTable.Title, True, 10, waveformData.FlowTable)
                        flowBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                        AddEntry(iIndex, waveformData.OxygenTable.Title, True, 10, waveformData.OxygenTable)
                        oxygenBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    End If
                End If

                ' A full-breadth test also gets a second top-level Loop header. iIndex is
                ' reassigned so the loop rows attach to that header.
                If iTestElementId = Common.PlugInConstants.FullBreadthParameterTestId Then
                    Dim waveformData As Object = crvResult.WaveformData
                    AddEntry(-1, commonClassObj.LanguageSet.Translate("VTPlus", "20857::Loop"), True, 12, Nothing)
                    ' 12 = size of font -1= main menu item
                    iIndex = AxtliList.NewIndex
                    LoopBookmark = AxtliList.get_ItemBM(iIndex)
                    ' The fields ending in 1 keep the raw row index next to the bookmark.
                    LoopBookmark1 = iIndex
                    AddEntry(iIndex, waveformData.FlowVolume.Title, True, 10, waveformData.FlowVolume)
                    loopFVBookmark1 = AxtliList.NewIndex
                    loopFVBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    AddEntry(iIndex, waveformData.VolumeAirway.Title, True, 10, waveformData.VolumeAirway)
                    loopVAPBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)
                    loopVAPBookmark1 = AxtliList.NewIndex
                End If
                ' The collection is read from index 1 to Count, so with Count = 3 the items 1, 2
                ' and 3 are added after the trends section entry.
                Dim trends As BETrendCollection = crvResult.Trends
                If Not trends Is Nothing Then
                    If trends.Count > 0 Then
                        predefinedTrend = True
                        AddTrendsEntry()
                        Dim i As Int32 = 0
                        For i = 1 To trends.Count
                            AddTrend(trends.Item(i), "initialise")
                        Next i
                    End If
                End If
            End If


            AxtliList.Redraw = True
            ' A new presenter is created on every Initialize.
            recordOptionPresenterObj = New RecordOptionPresenter()

            If Not crvResult Is Nothing Then
                ' Assigned through the class name. When crvResult is Nothing, the previous value
                ' stays.
                RecordOptionPresenter.dataObject = crvResult.WaveformData
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while initialising", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception while initialising", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while initialising", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Scans from the trends section row to the end of the list. Row 0 is skipped, and only rows
    ''' whose cell tag is a BETrendData are compared. The first row whose Key equals sKey is
    ''' removed. If none matches, nothing changes.
    ''' </summary>
    Public Sub RemoveTrend(ByVal sKey As String)
        Try
            Dim trend As BETrendData
            Dim iIndex As Integer
            With AxtliList
                For iIndex = .IndexByBM(trendsBookmark) To .ListCount - 1
                    If iIndex > 0 AndAlso TypeOf CType(.get_ItemCell(iIndex), TListProLibCtl.ITListCellDef).Tag Is BETrendData Then
                        trend = CType(CType(.get_ItemCell(iIndex), TListProLibCtl.ITListCellDef).Tag, BETrendData)
                        If trend.Key = sKey Then
                            ' The loop must end here, because removing a row shifts the later rows
                            ' while the upper bound was fixed when the loop began.
                            .RemoveItem(iIndex)
                            ' Keeps the position of the removed row for other members of the
                            ' class.
                            deletedItemIndex = iIndex
                            Exit For
                        End If
                    End If
                Next
            End With
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while RemoveTrend", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception while RemoveTrend", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while RemoveTrend", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Works like RemoveTrend but for BEWaveformData tags. It does nothing unless the snapshots
    ''' section exists, and it does not record the removed index.
    ''' </summary>
    Public Sub RemoveSnapshot(ByVal sKey As String)
        Try
            Dim snapshot As BEWaveformData
            Dim iIndex As Integer
            With AxtliList
                If hasSnapshotsEntry = True Then
                    For iIndex = .IndexByBM(snapshotsBookmark) To .ListCount - 1
                        If iIndex > 0 AndAlso TypeOf CType(.get_ItemCell(iIndex), TListProLibCtl.ITListCellDef).Tag Is BEWaveformData Then
                            snapshot = CType(CType(.get_ItemCell(iIndex), TListProLibCtl.ITListCellDef).Tag, BEWaveformData)
                            If Not snapshot Is Nothing AndAlso snapshot.Key = sKey Then
                                .RemoveItem(iIndex)
                                Exit For
                            End If
                        End If
                    Next
                End If
            End With
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while RemoveSnapshot", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception while RemoveSnapshot", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while RemoveSnapshot", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The bookmark is stored even when it matches no row. An IndexByBM result of -1 means the row
    ''' is not found, and then nothing else happens.
    ''' </summary>
    Public Sub SetActiveItem(ByVal iItemBM As Integer)
        Try
            selecteditemBM = iItemBM
            Dim iIndex, iParent As Integer
            With AxtliList

                iIndex = .IndexByBM(iItemBM)
                If Not iIndex = -1 Then
                    .ListIndex = iIndex
                    ' Details depend on the parent row, not on the selected row.
                    iParent = .get_ItemParent(iIndex)
                    ' Headers added with a Nothing tag land here. For example, selecting the flow
                    ' row under Waveforms finds the header's Nothing tag, clears the info and
                    ' returns without calling EnableControls.
                    If IsNothing(CType(.get_ItemCell(iParent), TListProLibCtl.ITListCellDef).Tag) = True Then
                        ClearInfo()
                        Exit Sub
                    End If
                    ' A non-Nothing parent tag is cast to IGraphDataParent, so any other type
                    ' would raise an exception here.
                    gdpSelectedParent = CType(CType(.get_ItemCell(iParent), TListProLibCtl.ITListCellDef).Tag, IGraphDataParent)
                    EnableControls()
                    With gdpSelectedParent
                        ' Details are shown only for snapshot, loop or trend parents. Every other
                        ' graph type clears them.
                        If .ParentType = GraphType.SnapshotGraph Or .ParentType = GraphType.LoopGraph Or .ParentType = GraphType.TrendGraph Then
                            DisplayInfo(iParent)
                        Else
                            ClearInfo()
                        End If
                    End With
                End If
            End With
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while SetActiveItem", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception while SetActiveItem", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while SetActiveItem", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

End Class
