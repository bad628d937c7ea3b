' Handles clicks in the full-screen view's list control. A click on a grid cell or a list item
' reads the graph data stored in the clicked cell's Tag and records it as the current selection in
' shared fields (tlgLastSelected, idxParent, gdpSelectedParent). It then shows the item's info and
' refreshes the toolbar buttons. For a clicked trend parameter, the low and high limits are first
' copied from the first default limit list of the screen result object onto the parameter, and
' only then is ItemSelected raised. Item clicks also set the shared loop flag and enable or
' disable the delete and stop buttons according to the selected parent's graph type.
Imports System.Globalization.CultureInfo
Imports Common.Constants.ParameterConstants
Imports Common.Enums
Imports Common.FileStructure
Imports Common.Structures
Imports DataDictionary
Imports DataDictionary.Constants

Partial Public Class FullScreenViewMenuView
    Inherits System.Windows.Forms.UserControl

#Region "Variables & Properties"

#Region "Public"

#End Region

#Region "Friend"

#End Region


#Region "Private"

#End Region

#End Region


#Region "Event Handlers"

    ''' <summary>
    ''' Handles a click on a cell inside a sub-grid. Column 0's Tag holds the graph data, and column
    ''' 1's Tag holds the index passed with ItemSelected.
    ''' </summary>
    Public Sub AxtliList_GridCellClick(ByVal sender As Object, ByVal e As AxTListProLibCtl._DTList7Events_GridCellClickEvent) Handles AxtliList.GridCellClick
        Try
            Dim objGridCell As TListProLibCtl.TListGridCell = e.objGridCell
            ' The last clicked cell is stored even when it is in row 0, which is otherwise
            ' ignored.
            tlgLastSelected = e.objGridCell
            If objGridCell.Row <> 0 Then
                Dim objGraphData As Graph.IGraphData = objGridCell.Grid.Cells(objGridCell.Row, 0).CellDef.Tag
                If Not objGraphData Is Nothing Then
                    Dim intIndex As Integer = objGridCell.Grid.Cells(objGridCell.Row, 1).CellDef.Tag

                    ' Trend graphs get the screen's result object through a shared field on
                    ' TrendPipeline, which is set here ahead of ItemSelected.
                    If objGraphData.GraphType = Graph.GraphType.TrendGraph Then
                        Graph.TrendPipeline.TestGuideResultObj = ucFullScreenView.TestGuideResultObj

                    End If
                    If Not ucFullScreenView.TestGuideResultObj Is Nothing Then

                    Dim isnegative As Boolean

                        Dim count As Integer = 0


                    ' Every entry whose KeyName matches the parameter's Key is applied, so with
                    ' duplicate names the last match wins, because each match overwrites LowValue
                    ' and HighValue. An empty list runs no iterations and leaves the limits
                    ' untouched.
                    For item As Integer = count To CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.count - 1

                        If (DirectCast(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen)).LImitValuesListdefault(0).Key.item(item).KeyName = CType(objGraphData, Graph.BETrendParameter).Key Then

                            ' An empty or missing low limit leaves LowValue as it was.
                            If Not String.IsNullOrEmpty(CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.item(item).low) Then

                                ' A "1:" prefix marks a formatted limit. For "-1:25.5", the
                                ' part after the colon is kept without a '-', giving
                                ' "25.5". That is formatted to "25.50" with a leading digit, then
                                ' negated.
                                If CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.item(item).low.Contains("1:") Then
                                    ' A '-' anywhere in the text makes the result negative, not
                                    ' only a leading one. For example, "1:-3" is trimmed to "3",
                                    ' formatted to "3.00", then negated to -3.
                                    isnegative = False

                                    If _
                                        CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.item(item).low.Contains("-") Then
                                        isnegative = True
                                    End If


                                    CType(objGraphData, Graph.BETrendParameter).LowValue =
                                        FormatNumber(
                                            CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(
                                                0).Key.item(item).low.Split(":"c)(1).Trim("-"c), 2, TriState.True)


                                    If isnegative = True Then
                                        CType(objGraphData, Graph.BETrendParameter).LowValue = -CType(objGraphData, Graph.BETrendParameter).LowValue
                                    End If

                                ElseIf CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.item(item).low.Contains(":1") Then


                                    ' This branch is reached for text that contains ":1" but not
                                    ' "1:". For "5:1", the part before the colon, "5", becomes the
                                    ' limit. "1:1" never gets here because the first test already
                                    ' matches it.
                                    CType(objGraphData, Graph.BETrendParameter).LowValue =
                                        CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(
                                            0).Key.item(item).low.Split(":"c)(0)

                                Else

                                    ' Text with neither pattern, such as "7.5", is assigned
                                    ' unchanged.
                                    CType(objGraphData, Graph.BETrendParameter).LowValue =
                                        CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(
                                            0).Key.item(item).low
                                End If

                            End If

                            ' The high limit follows the same three rules as the low limit,
                            ' independently of it.
                            If Not String.IsNullOrEmpty(CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.item(item).high) Then

                                If CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.item(item).high.Contains("1:") Then
                                    isnegative = False

                                    If _
                                        CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.item(item).high.Contains("-") Then
                                        isnegative = True
                                    End If

                                    CType(objGraphData, Graph.BETrendParameter).HighValue =
                                        FormatNumber(
                                            CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(
                                                0).Key.item(item).high.Split(":"c)(1).Trim("-"c), 2, TriState.True)

                                    If isnegative = True Then
                                        CType(objGraphData, Graph.BETrendParameter).HighValue = -CType(objGraphData, Graph.BETrendParameter).HighValue
                                    End If

                                ElseIf CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(0).Key.item(item).high.Contains(":1") Then

                                    CType(objGraphData, Graph.BETrendParameter).HighValue =
                                        CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(
                                            0).Key.item(item).high.Split(":"c)(0)
                                Else
                                    CType(objGraphData, Graph.BETrendParameter).HighValue =
                                        CType(Me.ucFullScreenView.TestGuideResultObj, TestGuideScreen).LImitValuesListdefault(
                                            0).Key.item(item).high
                                End If
                            End If


                        End If
                    Next
                    End If
                    ' The selected parent is set before ItemSelected is raised, so handlers that
                    ' read gdpSelectedParent already see the new parent.
                    gdpSelectedParent = objGraphData.Parent
                    RaiseEvent ItemSelected(objGraphData, intIndex)

                    ' The list item owning this grid becomes idxParent. If that item carries no
                    ' Tag, the handler returns before DisplayInfo and EnableControls.
                    idxParent = objGridCell.Grid.ParentItemIndex
                    Dim objCell As TListProLibCtl.TListCellDef = AxtliList.get_ItemCell(idxParent)
                        If IsNothing(objCell.Tag) Then Exit Sub

                    If Not objCell.Tag Is Nothing Then DisplayInfo(idxParent)
                    objCell = Nothing

                    EnableControls()

                End If
            End If

            objGridCell = Nothing
        Catch Exp As Common.GasFlowAnalyzerException
            ' Each catch logs the message with the stack trace and rethrows, so the caller still
            ' receives the original exception.
            LogError("Exception in GridCell Click", Exp.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch Exp As Runtime.InteropServices.COMException
            LogError("Exception in GridCell Click", Exp.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch Exp As Exception
            LogError("Exception in GridCell Click", Exp.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles a click on a list item. A negative index skips everything, including the button
    ''' updates.
    ''' </summary>
    Public Sub AxtliList_ItemClick(ByVal sender As Object, ByVal e As AxTListProLibCtl._DTList7Events_ItemClickEvent) Handles AxtliList.ItemClick
        Try
            If e.itemIndex >= 0 Then
                UCXcmiInfo.Enabled = True
                idxParent = e.itemIndex
                Dim objCell As TListProLibCtl.TListCellDef
                'Check if the selected object is in bounds.
                'Avoid exception if selected object is already removed
                If e.itemIndex <= AxtliList.ListCount - 1 Then
                    objCell = AxtliList.get_ItemCell(e.itemIndex)
                    If Not IsNothing(objCell.Tag) Then
                        If Not objCell.Tag Is Nothing Then
                            ' A graph-data item takes its parent as the selection and is passed to
                            ' HandleGraphDataClick. A parent item is itself the selection and
                            ' shows the info of its own parent item.
                            If TypeOf objCell.Tag Is Graph.IGraphData Then
                                Dim objGraphData As Graph.IGraphData = objCell.Tag
                                gdpSelectedParent = objGraphData.Parent
                                HandleGraphDataClick(objGraphData, e.itemIndex)
                                ' The shared loop flag is reset on every graph-data click and set
                                ' only for Loop graphs.
                                Graph.BEGraphLoopData.IsLoopStarted = False
                                If objGraphData.GraphType = Graph.GraphType.[Loop] Then
                                    Graph.BEGraphLoopData.IsLoopStarted = True
                                End If
                            ElseIf TypeOf objCell.Tag Is Graph.IGraphDataParent Then
                                gdpSelectedParent = objCell.Tag
                                DisplayInfo(AxtliList.get_ItemParent(e.itemIndex))
                            End If
                        End If
                        UCXcmiInfo.Visible = True
                    Else
                        ' An item without a Tag clears the selection, which sends the code into
                        ' the branch below that disables all delete buttons.
                        gdpSelectedParent = Nothing
                        ClearInfo()
                    End If
                    objCell = Nothing
                End If
                ' EnableControls runs even when the index is past ListCount. The type-specific
                ' rules that follow then override individual buttons.
                EnableControls()

                If Not gdpSelectedParent Is Nothing Then
                    If gdpSelectedParent.ParentType = Graph.GraphType.WaveformGraph Then
                        btnRecordDelete.Enabled = True
                        btnSnapShotDelete.Enabled = False
                        ' Stop mirrors New: it is enabled exactly when New is disabled.
                        If Not btnTrendNew.Enabled Then btnTrendStop.Enabled = True Else btnTrendStop.Enabled = False
                    ElseIf gdpSelectedParent.ParentType = Graph.GraphType.TrendGraph Then
                        ' Trend delete is allowed only while Stop is disabled.
                        If btnTrendStop.Enabled Then btnTrendDelete.Enabled = False Else btnTrendDelete.Enabled = True
                    ElseIf gdpSelectedParent.ParentType = Graph.GraphType.SnapshotGraph Then
                        ' Snapshot parents reverse the waveform rule: snapshot delete is on and
                        ' record delete is off.
                        btnRecordDelete.Enabled = False
                        btnSnapShotDelete.Enabled = True
                        If Not btnTrendNew.Enabled Then btnTrendStop.Enabled = True Else btnTrendStop.Enabled = False
                    ElseIf gdpSelectedParent.ParentType = Graph.GraphType.TrendGraph Then
                        If Not btnTrendNew.Enabled Then btnTrendStop.Enabled = True Else btnTrendStop.Enabled = False
                    End If
                Else
                    ' With no selected parent, every delete button is disabled and the info
                    ' control is hidden.
                    btnTrendDelete.Enabled = False
                    If Not btnTrendNew.Enabled Then btnTrendStop.Enabled = True Else btnTrendStop.Enabled = False
                    btnSnapShotDelete.Enabled = False
                    btnRecordDelete.Enabled = False
                    UCXcmiInfo.Visible = False
                End If

            End If
        Catch Exp As Exception
            ' The exception is rethrown without logging, unlike in the grid cell handler.
            Throw
        End Try
    End Sub


#End Region

End Class
