' Manages the full-screen menu's test lifecycle and links the menu's TList items to waveform data.
' StartTest stores the owner view and simulates item clicks, setting the owner's ActiveGraphIdx
' before each click so every graph slot (0, 1, 2) gets its item for the current test element id.
' It then sets the button states. StopTest resets the shared trend, snapshot and bookmark state
' and, if recording is running, raises StartRecordOption to stop it. UpdateWaveformReferences
' stores data objects in list item Tags, found by title, and UpdateSnapshotReferences re-clicks
' items on the slots that show a new snapshot. HandleGraphDataClick raises ItemSelected and then
' shows or clears the info area; DisplayInfo and ClearInfo both call the resize handler, and
' EnableControls and EnableDControls set button states from the selected parent or from saved
' status flags.
Partial Public Class FullScreenViewMenuView
    Inherits System.Windows.Forms.UserControl

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: this is the  user control used for Full Screen viewing. It displays various TList's depending upon the 
    'graph displayed and the faster acess button panels present on full screen view
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	


#Region " Declarations "

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: delegate and events used for communication with Full Screen View
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	


    'Purpose: Currently selected item in the TList, cref set in the Full Screen View
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	


    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: Record variables
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: Used to know wheather any predefined test button in full screen menu is clicked
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	

#End Region

#Region " Public Procedures "

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: Shows full screen Test screen
    'Parmaters : xfvOwner, reference to full screen view form
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    Public Sub StartTest(ByRef xfvOwner As FullScreenView, Optional ByVal trendGraph As Boolean = True)
        Try
            ' Keeps the owner so that UpdateSnapshotReferences can later set ActiveGraphIdx and
            ' read the graph types of the top, middle and bottom graphs.
            ucFullScreenView = xfvOwner
            ' The click handler is called directly rather than through the control, so a Nothing
            ' sender is passed and each click's event object is built here by hand.
            Dim e As Object = Nothing

            ' For the full breadth test, each click is preceded by setting ActiveGraphIdx, so the
            ' handler applies the item to that graph slot. The values "0" and "1" share one click
            ' sequence; values above "4", or any other text, cause no clicks.
            If iTestElementId = Common.PlugInConstants.FullBreadthParameterTestId Then
                If preDefinedTest = "0" Or preDefinedTest = "1" Then
                    xfvOwner.ActiveGraphIdx = 2
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(4, 1))
                    xfvOwner.ActiveGraphIdx = 1
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(5, 1))
                    xfvOwner.ActiveGraphIdx = 0
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(6, 1))

                    xfvOwner.ActiveGraphIdx = 2
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                    xfvOwner.ActiveGraphIdx = 1
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                    xfvOwner.ActiveGraphIdx = 0
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))

                ElseIf preDefinedTest = "2" Then
                    ' Predefined test "2" uses the same two-pass pattern with other items: slot 2
                    ' gets 3 then 4, slot 1 gets 6 then 5, and slot 0 gets 1 then 2.
                    xfvOwner.ActiveGraphIdx = 2
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                    xfvOwner.ActiveGraphIdx = 1
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(6, 1))
                    xfvOwner.ActiveGraphIdx = 0
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))

                    xfvOwner.ActiveGraphIdx = 2
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(4, 1))
                    xfvOwner.ActiveGraphIdx = 1
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(5, 1))
                    xfvOwner.ActiveGraphIdx = 0
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))

                ElseIf preDefinedTest = "3" Then
                    ' Predefined test "3" touches only two slots: slot 0 gets item 6 and slot 2
                    ' gets item 2. Slot 1 is not clicked and keeps whatever it showed before.
                    xfvOwner.ActiveGraphIdx = 0
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(6, 1))
                    xfvOwner.ActiveGraphIdx = 2
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                ElseIf preDefinedTest = "4" Then
                    ' Predefined test "4" clicks only item 3 into slot 0.
                    xfvOwner.ActiveGraphIdx = 0
                    AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                End If
            ElseIf iTestElementId = Common.PlugInConstants.LeakTestId Then
                ' The leak test uses a single slot, so only slot 0 is clicked, with item 1.
                xfvOwner.ActiveGraphIdx = 0
                AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))

            ElseIf iTestElementId = Common.PlugInConstants.ContinuosFlowTestId Then

                ' The continuous flow test fills the slots in one pass: items 1, 2 and 3 go to
                ' slots 0, 1 and 2.
                xfvOwner.ActiveGraphIdx = 0
                AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                xfvOwner.ActiveGraphIdx = 1
                AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                xfvOwner.ActiveGraphIdx = 2
                AxtliList_ItemClick(e, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))

            End If
            ' The order of these two checks matters. New Trend is first enabled when no predefined
            ' trend is active, and the trendGraph check that follows can then disable it. With
            ' predefinedTrend False and trendGraph False, the button ends up disabled.
            If Not predefinedTrend Then
                btnTrendNew.Enabled = True
            End If

            ' trendGraph allows display of the start New Trend button.
            ' For example in Measure test screen we do not to show start new trend button.
            If Not trendGraph Then
                btnTrendNew.Enabled = False
            End If


            ' These are the button states at the start of a test. Snapshots can be created, but
            ' nothing is yet selected for deletion and no recording is running.
            btnSnapShotCreate.Enabled = True
            btnSnapShotDelete.Enabled = False
            btnTrendDelete.Enabled = False
            btnRecordStop.Enabled = False
            btnRecordDelete.Enabled = False
            ' Set last, so it becomes True only after all clicks succeed. EnableControls reads it
            ' to decide whether Trend Stop can be enabled.
            testInProgress = True
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while starting the test", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while starting the test", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while starting the test", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Public Sub StopTest()
        Try
            ' Clears the per-test trend and snapshot state, so the next StartTest begins with no
            ' entries and all three bookmarks at zero.
            hasTrendsEntry = False
            hasSnapshotsEntry = False
            predefinedTrend = False
            trendsBookmark = 0
            waveformsBookmark = 0
            snapshotsBookmark = 0
            ' EnableControls checks activeTrend for Nothing before using it, so clearing it here
            ' is handled there.
            activeTrend = Nothing
            btnTrendNew.Enabled = False
            btnTrendStop.Enabled = False
            btnSnapShotCreate.Enabled = False
            ' With testInProgress False, EnableControls will keep Trend Stop disabled even when an
            ' active trend is selected.
            testInProgress = False
            ' Runs only while a recording is not already stopped. IsRecordStopped is set before
            ' the event is raised, so a second StopTest call does not raise StartRecordOption
            ' again. The record buttons then return to their idle state, with Start enabled and
            ' Stop and Delete disabled.
            If Not IsRecordStopped Then
                IsRecordStopped = True
                RaiseEvent StartRecordOption("StopTest")
                LblRecordOption.Visible = False
                IsRecordStart = False
                btnRecordStart.Enabled = True
                btnRecordStop.Enabled = False
                btnRecordDelete.Enabled = False
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while stoping the test", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while stoping the test", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while stoping the test", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: updates the tlistpro reference to include the data waveform
    'Parameters: cwdWaveforms, waveforms data reference 
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    Public Sub UpdateWaveformReferences(ByVal cwdWaveforms As Graph.BEWaveformData)
        Dim gd As Graph.BEGraphData
        Dim gld As Graph.BEGraphLoopData

        Dim hItem As Integer
        Try
            ' A Nothing argument leaves every Tag unchanged.
            If cwdWaveforms IsNot Nothing Then
                If iTestElementId = Common.PlugInConstants.FullBreadthParameterTestId Then
                    With AxtliList
                        gd = cwdWaveforms.FlowTable
                        ' Each data object is matched to its list item by title, with the search
                        ' covering ListCount items from position 0. Only a result greater than 0
                        ' is tagged, so a match at index 0, or a not-found value of 0 or less,
                        ' leaves the list unchanged.
                        hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            ' The item's cell Tag holds the data object itself, which ties the
                            ' list entry to its waveform.
                            .get_ItemCell(hItem).Tag = gd
                        End If
                        gd = cwdWaveforms.AirwayPressure
                        hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gd
                        End If
                        gd = cwdWaveforms.LowPressure
                        hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gd
                        End If
                        gd = cwdWaveforms.HighPressure
                        hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gd
                        End If
                        gd = cwdWaveforms.VolumeTable
                        hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gd
                        End If
                        gd = cwdWaveforms.OxygenTable
                        hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gd
                        End If
                        ' The two loop data sets (flow-volume and volume-airway) are
                        ' BEGraphLoopData rather than BEGraphData. They are looked up and tagged
                        ' the same way.
                        gld = cwdWaveforms.FlowVolume
                        hItem = .FindItem(gld.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gld
                        End If
                        gld = cwdWaveforms.VolumeAirway
                        hItem = .FindItem(gld.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gld
                        End If
                    End With
                ElseIf iTestElementId = Common.PlugInConstants.LeakTestId Then
                    With AxtliList
                        ' For the leak test, only one pressure series is tagged, chosen by
                        ' PressurePort: 2 selects airway, 1 selects low and 0 selects high
                        ' pressure. Any other port value tags nothing.
                        If cwdWaveforms.ParamDefList.PressurePort = 2 Then
                            gd = cwdWaveforms.AirwayPressure
                            hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                            If hItem > 0 Then
                                .get_ItemCell(hItem).Tag = gd
                            End If
                        ElseIf cwdWaveforms.ParamDefList.PressurePort = 1 Then
                            gd = cwdWaveforms.LowPressure
                            hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                            If hItem > 0 Then
                                .get_ItemCell(hItem).Tag = gd
                            End If
                        ElseIf cwdWaveforms.ParamDefList.PressurePort = 0 Then
                            gd = cwdWaveforms.HighPressure
                            hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                            If hItem > 0 Then
                                .get_ItemCell(hItem).Tag = gd
                            End If
                        End If
                    End With
                ElseIf iTestElementId = Common.PlugInConstants.ContinuosFlowTestId Then
                    With AxtliList
                        ' The continuous flow test tags only the flow and oxygen tables.
                        gd = cwdWaveforms.FlowTable
                        hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gd
                        End If

                        gd = cwdWaveforms.OxygenTable
                        hItem = .FindItem(gd.Title, 0, 0, .ListCount)
                        If hItem > 0 Then
                            .get_ItemCell(hItem).Tag = gd
                        End If
                    End With
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while UpdateWaveformReferences", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while UpdateWaveformReferences", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while UpdateWaveformReferences", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub


    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: updates the tlistpro reference to include the snapshot waveform
    'Parameters: cwdWaveforms, waveforms data reference 
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    Public Sub UpdateSnapshotReferences(ByVal cwdWaveforms As Graph.BEWaveformData)
        Dim hItem As Integer
        Dim o As Object
        Try
            ' Only the choice of hItem depends on cwdWaveforms. The clicks below run either way,
            ' and if cwdWaveforms is Nothing, hItem keeps its default of 0.
            If cwdWaveforms IsNot Nothing Then
                With AxtliList
                    ' The current ListIndex is used only when it is greater than 0. Otherwise the
                    ' item is found again from the stored bookmark selecteditemBM; for example, a
                    ' ListIndex of 0 or -1 falls back to IndexByBM.
                    If .ListIndex > 0 Then
                        hItem = .ListIndex
                    Else
                        hItem = .IndexByBM(selecteditemBM)
                    End If
                End With
            End If
            ' A fresh object serves as the sender for the direct handler calls below.
            o = New Object
            If iTestElementId = Common.PlugInConstants.LeakTestId Then
                ' Each refreshed slot gets two clicks: first its fixed item (1, 2 or 3 for slots
                ' 0, 1 or 2), then the selected item hItem. ActiveGraphIdx is set again before the
                ' second click, so that click targets the same slot whatever the first click's
                ' handling did.
                ucFullScreenView.ActiveGraphIdx = 0
                AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                ucFullScreenView.ActiveGraphIdx = 0
                AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(hItem, 1))
            ElseIf iTestElementId = Common.PlugInConstants.FullBreadthParameterTestId Then
                ' Only slots whose current graph type is GRAPH_TYPE_NEW_SNAPSHOT are refreshed.
                ' For example, if only the middle graph shows a new snapshot, slot 1 alone is
                ' clicked, with item 2 and then hItem.
                If ucFullScreenView.UcGraphsTop.GraphData.GraphType = Graph.GraphType.GRAPH_TYPE_NEW_SNAPSHOT Then
                    ucFullScreenView.ActiveGraphIdx = 0
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                    ucFullScreenView.ActiveGraphIdx = 0
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(hItem, 1))
                End If
                If ucFullScreenView.UcGraphsMiddle.GraphData.GraphType = Graph.GraphType.GRAPH_TYPE_NEW_SNAPSHOT Then
                    ucFullScreenView.ActiveGraphIdx = 1
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                    ucFullScreenView.ActiveGraphIdx = 1
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(hItem, 1))
                End If
                If ucFullScreenView.UcGraphsBottom.GraphData.GraphType = Graph.GraphType.GRAPH_TYPE_NEW_SNAPSHOT Then
                    ucFullScreenView.ActiveGraphIdx = 2
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                    ucFullScreenView.ActiveGraphIdx = 2
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(hItem, 1))
                End If
            ElseIf iTestElementId = Common.PlugInConstants.ContinuosFlowTestId Then
                ' The continuous flow test applies the same per-slot snapshot check and two-click
                ' sequence as the full breadth test above.
                If ucFullScreenView.UcGraphsTop.GraphData.GraphType = Graph.GraphType.GRAPH_TYPE_NEW_SNAPSHOT Then
                    ucFullScreenView.ActiveGraphIdx = 0
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                    ucFullScreenView.ActiveGraphIdx = 0
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(hItem, 1))
                End If
                If ucFullScreenView.UcGraphsMiddle.GraphData.GraphType = Graph.GraphType.GRAPH_TYPE_NEW_SNAPSHOT Then
                    ucFullScreenView.ActiveGraphIdx = 1
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                    ucFullScreenView.ActiveGraphIdx = 1
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(hItem, 1))
                End If
                If ucFullScreenView.UcGraphsBottom.GraphData.GraphType = Graph.GraphType.GRAPH_TYPE_NEW_SNAPSHOT Then
                    ucFullScreenView.ActiveGraphIdx = 2
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(3, 1))
                    ucFullScreenView.ActiveGraphIdx = 2
                    AxtliList_ItemClick(o, New AxTListProLibCtl._DTList7Events_ItemClickEvent(hItem, 1))
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while UpdateWaveformReferences", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while UpdateWaveformReferences", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while UpdateWaveformReferences", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: Locates the selected item in the tlistpro
    'Returns : index of the selected item 
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    Public Function LocateSelectedItem() As Integer

        ' Scans the list from the top and returns the index of the first selected item. It returns
        ' -1 when nothing is selected; with a ListCount of 0 the loop does not run and -1 is
        ' returned.
        Dim hItem, iSelectedItem As Integer
        Try
            iSelectedItem = -1
            With AxtliList
                For hItem = 0 To .ListCount - 1
                    If .get_Selected(hItem) Then
                        iSelectedItem = hItem
                        Exit For
                    End If
                Next
            End With
            Return iSelectedItem
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while locating the selected item", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while locating the selected item", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while locating the selected item", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try

    End Function

#End Region

#Region " Private Procedures "

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: Clears the information displayed in the info area
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    Private Sub ClearInfo()
        Try
            ' Disables the info area and collapses its height to 0 before calling the resize
            ' handler, so the layout is recalculated with the area already closed.
            With UCXcmiInfo
                .Enabled = False
                .Height = 0
                .Clear()
                UCFullScreenViewMenu_Resize(Me, New System.EventArgs())
            End With
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while ClearInfo", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while ClearInfo", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while ClearInfo", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    'Purpose: Displays the information relating to the selected waveform
    'Parameters : iParentIdx, index of the parent of selected waveform, usually root of selected item
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////	
    Private Sub DisplayInfo(ByVal iParentIdx As Integer)
        ' Opens the info area to INFO_AREA_HEIGHT and relays out the control whether or not
        ' allowInfo is set. When allowInfo is False, the area is enabled and sized but its
        ' contents are not refreshed.
        Try
            With UCXcmiInfo
                .Enabled = True
                .Height = INFO_AREA_HEIGHT
                UCFullScreenViewMenu_Resize(Me, New System.EventArgs())
                If allowInfo = True Then
                    ' The info area is filled from the selected parent data and the bookmark of
                    ' the parent item, not the clicked child.
                    .Show(gdpSelectedParent, AxtliList.get_ItemBM(iParentIdx))
                End If
            End With
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while DisplayInfo", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while DisplayInfo", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while DisplayInfo", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////// 	
    'Purpose: Processes the error information for the selected data. Raise events if necessary
    'Parameters : igd, selected graph data element, iItemIdx, index of the selected item
    '///////////////////////////////////////////////////////////////////////////////////////////////	
    Private Sub HandleGraphDataClick(ByVal igd As Graph.IGraphData, ByVal iItemIdx As Integer)
        Dim iParentIndex As Integer
        Try
            ' The parent's index is read first, because DisplayInfo needs the parent item rather
            ' than the clicked one.
            iParentIndex = AxtliList.get_ItemParent(iItemIdx)
            ' Listeners get the data object and the clicked item's bookmark before the info area
            ' changes.
            RaiseEvent ItemSelected(igd, AxtliList.get_ItemBM(iItemIdx))
            ' Problem-info and trend-measurement items collapse the info area; every other graph
            ' type opens it for the parent. Both comparisons are evaluated, because And does not
            ' short-circuit.
            If igd.GraphType <> Graph.GraphType.GRAPH_TYPE_PROBLEM_INFO And igd.GraphType <> Graph.GraphType.GRAPH_TYPE_TREND_MEASUREMENT Then
                DisplayInfo(iParentIndex)
            Else
                ClearInfo()
            End If


        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while HandleGraphDataClick", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while HandleGraphDataClick", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while HandleGraphDataClick", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    
    Public Sub EnableControls()
        Try
            ' With no selected parent, no button changes. Parent types other than the three
            ' handled below also leave every button as it is.
            If gdpSelectedParent IsNot Nothing Then
                Select Case gdpSelectedParent.ParentType()
                    ' For an incomplete table, Truncate is the only snapshot or trend action
                    ' enabled.
                    Case Graph.GraphType.GRAPH_TYPE_INCOMP_TABLE
                        btnTrendStop.Enabled = False
                        btnSnapShotDelete.Enabled = False
                        btnSnapShotTruncate.Enabled = True
                        btnTrendDelete.Enabled = False
                    Case Graph.GraphType.GRAPH_TYPE_TREND
                        With CType(gdpSelectedParent, Graph.BETrendData)
                            btnTrendDelete.Enabled = False
                            ' Trend Stop needs all three conditions: the selected trend is active,
                            ' a test is running and the trend is not predefined. For example, an
                            ' active trend selected after StopTest has testInProgress False, so
                            ' the button stays disabled.
                            btnTrendStop.Enabled = (.IsActive And testInProgress And Not predefinedTrend)
                            ' activeTrend may be Nothing here, since StopTest sets it to Nothing;
                            ' the New Trend button then keeps its current state.
                            If activeTrend IsNot Nothing Then
                                ' New Trend is offered only while the tracked active trend has
                                ' ended.
                                btnTrendNew.Enabled = Not activeTrend.IsActive
                            End If
                            btnSnapShotDelete.Enabled = False
                            btnSnapShotTruncate.Enabled = False
                        End With
                    ' For an individual record, Record Start is enabled and Record Delete
                    ' disabled, and the trend and snapshot actions are all turned off.
                    Case Graph.GraphType.GRAPH_TYPE_INDIVIDUAL_RECORD
                        btnTrendDelete.Enabled = False
                        btnTrendStop.Enabled = False
                        btnSnapShotDelete.Enabled = False
                        btnSnapShotTruncate.Enabled = False
                        btnRecordDelete.Enabled = False
                        btnRecordStart.Enabled = True
                End Select
            End If



        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while EnableControls", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while EnableControls", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogError("Exception while EnableControls", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Public Sub EnableDControls()
        ' Restores the saved enabled states only once per isFormOpen flag. The flag is cleared
        ' afterwards, so later calls do nothing until it is set again.
        If isFormOpen Then
            btnRecordDelete.Enabled = btnRecordDeleteStatus
            btnRecordStart.Enabled = btnRecordStartStatus
            btnSnapShotCreate.Enabled = btnSnapShotCreateStatus
            btnSnapShotDelete.Enabled = btnSnapShotDeleteStatus
            btnSnapShotTruncate.Enabled = btnSnapShotTruncateStatus
            btnRecordStop.Enabled = btnRecordStopStatus
            btnTrendNew.Enabled = btnTrendNewStatus
            btnTrendStop.Enabled = btnTrendStopStatus
            btnTrendDelete.Enabled = btnTrendDeleteStatus
            isFormOpen = False
        End If
    End Sub

#End Region

End Class
