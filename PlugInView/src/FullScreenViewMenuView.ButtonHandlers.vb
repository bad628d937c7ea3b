' Turns the full-screen menu's button clicks, Escape key and resizing into events that presenter
' code handles, and keeps the side list showing live trend values. Most handlers pass the shared
' gdpSelectedParent, or a string naming the source, to the raised event, then switch button
' enabled states to match. Shared flags such as IsTrendButtonClicked, IsRecordStart,
' IsRecordStopped and WaveformPipeline.isSnaphotClicked are set before an event is raised and
' cleared after it, so its handlers can read them while they run. Each AddSample from the active
' trend refreshes the info panel and the min/max grid cells; the first one also replays the last
' list selection. The record buttons depend on waveformRecordDataObj being set while
' BeforeStartRecordOption is raised.
Imports PlugInPresenter
Imports System.Globalization
Imports System.Windows.Forms
Imports TListProLibCtl
Imports AxTListProLibCtl
Imports AnsurLng
Imports Graph
Imports Common
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class FullScreenViewMenuView
    Inherits System.Windows.Forms.UserControl

#Region "Constants"


#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Signatures for the events this control raises. Handlers receive either the selected graph
    ''' parent, the selected graph data with its item bookmark, or a string naming what triggered
    ''' the action.
    ''' </summary>
    Public Delegate Sub AfterItemClickEventHandler()
    Public Delegate Sub BeforeItemClickEventHandler(ByVal fOverride As Boolean)
    Public Delegate Sub BeforeStartRecordOptionEventHandler()
    Public Delegate Sub CreateSnapshotEventHandler()
    Public Delegate Sub DeleteGraphDataParentEventHandler(ByVal igdp As IGraphDataParent)
    Public Delegate Sub ExitFullScreenEventHandler()
    Public Delegate Sub ItemSelectedEventHandler(ByVal igdSelected As IGraphData, ByVal iItemBM As Integer)
    Public Delegate Sub StartRecordOptionEventHandler(ByVal triggeredFrom As String)
    Public Delegate Sub StartTrendEventHandler(ByVal startTrendFrom As String)
    Public Delegate Sub StopRecordEventHandler(ByVal igdp As IGraphDataParent)
    Public Delegate Sub StopTrendEventHandler(ByVal igdp As IGraphDataParent)
    Public Delegate Sub TitleChangedEventHandler()
    Public Delegate Sub TruncateEventHandler(ByVal igdp As IGraphDataParent)
#End Region

#Region "Constructors"
#End Region

#Region "Properties"

#End Region


#Region "Control Event Handlers"

    Private Sub btnSnapShotCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSnapShotCreate.Click
        Try
            ' The record timer is closed before the snapshot is taken. isSnaphotClicked stays True
            ' only while the CreateSnapshot handlers run.
            waveFormDataObj.CloseRecordTimer()
            WaveformPipeline.isSnaphotClicked = True
            FullScreenView.isAutoTrue = False
            RaiseEvent CreateSnapshot()
            btnSnapShotCreate.Enabled = True
            UCXcmiInfo.Visible = True
            UCXcmiInfo.BringToFront()

            ' The Stop Trend button's state is the opposite of New Trend's: while New is disabled,
            ' Stop can be used.
            If Not btnTrendNew.Enabled Then
                btnTrendStop.Enabled = True
            Else
                btnTrendStop.Enabled = False
            End If
            WaveformPipeline.isSnaphotClicked = False
        Catch gfaAnsurEx As GasFlowAnalyzerException
            LogError("Exception while creating the snapshot", gfaAnsurEx.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        Catch comEx As COMException
            LogError("Exception while creating the snapshot", comEx.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        Catch ex As Exception
            LogError("Exception while creating the snapshot", ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    Private Sub btnSnapShotTruncate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSnapShotTruncate.Click
        Try
            ' Both Truncate and Delete act on whichever graph parent is selected at the time of
            ' the click.
            RaiseEvent Truncate(gdpSelectedParent)
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while creating snapshot." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    Private Sub btnSnapShotDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSnapShotDelete.Click
        Try
            RaiseEvent DeleteGraphDataParent(gdpSelectedParent)
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while creating snapshot." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    Private Sub btnTrendDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrendDelete.Click
        Try
            RaiseEvent DeleteGraphDataParent(gdpSelectedParent)
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while Deleting Trend" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    Private Sub btnTrendNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrendNew.Click
        Try
            ' IsTrendButtonClicked is True only while the StartTrend handlers run, and the
            ' "btnTrendNew" argument names the source of the request. The Stop button is shown
            ' only after the handlers return without throwing.
            IsTrendButtonClicked = True
            RaiseEvent StartTrend("btnTrendNew")
            IsTrendButtonClicked = False
            btnTrendStop.Visible = True
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while creating Trend." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    Private Sub btnTrendStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrendStop.Click
        Try
            ' Without a selected parent, the click does nothing.
            If Not gdpSelectedParent Is Nothing Then
                RaiseEvent StopTrend(gdpSelectedParent)
            End If
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while stopping the Trend" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    Private Sub UCFullScreenViewMenu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            ' Escape raises the same ExitFullScreen event as the Close button, but it does not
            ' close a waveform record timer.
            If (e.KeyChar) = ChrW(Keys.Escape) Then
                RaiseEvent ExitFullScreen()
            End If
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception in keypress event." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    Private Sub UCFullScreenViewMenu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Errors from the layout steps are ignored, so a resize never throws.
        On Error Resume Next
        ' The order matters, because each step uses the Top computed just before it. The button
        ' group sits a FONT_SIZE_MEDIUM margin above the bottom edge, the info panel sits directly
        ' above the group, and the list fills the space from the top margin down to the panel.
        ' Example: with a height of 600, a group height of 80, a margin of 10 and a panel height
        ' of 100, the group's Top is 510, the panel's Top is 410, and the list gets Top 10 and
        ' Height 400.
        With grpbButtons
            .Top = Me.Height - .Height - FONT_SIZE_MEDIUM
        End With

        With Me.UCXcmiInfo
            .Top = grpbButtons.Top - .Height
        End With

        With AxtliList
            .Top = FONT_SIZE_MEDIUM
            .Height = UCXcmiInfo.Top - FONT_SIZE_MEDIUM

            .BorderStyle = 0 'none
        End With
    End Sub

#End Region


    Public Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' ExitFullScreen is raised first. Afterwards, if the selected parent is a waveform
            ' graph, its record timer is closed. The ParentType check is what makes the cast to
            ' BEWaveformData valid.
            RaiseEvent ExitFullScreen()
            If Not gdpSelectedParent Is Nothing Then

                If gdpSelectedParent.ParentType = GraphType.WaveformGraph Then
                    CType(gdpSelectedParent, Graph.BEWaveformData).CloseRecordTimer()
                End If
            End If

        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while closing form ." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    Private Sub mctrActiveTrend_AddSample() Handles activeTrend.AddSample
        Try

            ' Update the trend and minmax values
            UCXcmiInfo.UpdateLastSample()

            ' lastSelectionReplayed is set before any synthetic click is raised. This makes the replay of the last
            ' selection run once and stops a nested AddSample from repeating it.
            If Not lastSelectionReplayed Then
                ' BeforeItemClick(True) and AfterItemClick bracket the synthetic clicks. The
                ' branches below choose which graph slot (ActiveGraphIdx 1 or 2) is filled, and
                ' whether that happens through a grid cell click or an item click, from the test
                ' number and the last selected cell's text.
                If Not tlgLastSelected Is Nothing Then
                    lastSelectionReplayed = True
                    RaiseEvent BeforeItemClick(True)
                    Dim objSender As Object = Nothing

                    ' Test "3": "OL" clicks the last cell into graph 1 when grdOxygen exists;
                    ' otherwise it falls back to list item 1.
                    If preDefinedTest = "3" AndAlso tlgLastSelected.Value.Value.ToString() = "OL" Then
                        If Not grdOxygen Is Nothing Then
                            ucFullScreenView.ActiveGraphIdx = 1
                            AxtliList_GridCellClick(objSender, New _DTList7Events_GridCellClickEvent(tlgLastSelected, 1))
                        Else
                            ucFullScreenView.ActiveGraphIdx = 1
                            AxtliList_ItemClick(objSender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                        End If

                    End If
                    ' Test "4": graph 1 takes the last cell when grdTVI exists and the text is
                    ' "TVi", and otherwise takes item 1. Graph 2 takes grdTVE when that grid
                    ' exists and the text is "TVi" or "TVe", and otherwise takes item 2.
                    If preDefinedTest = "4" Then
                        If Not grdTVI Is Nothing And tlgLastSelected.Value.Value.ToString() = "TVi" Then
                            ucFullScreenView.ActiveGraphIdx = 1
                            AxtliList_GridCellClick(objSender, New _DTList7Events_GridCellClickEvent(tlgLastSelected, 1))
                        Else
                            ucFullScreenView.ActiveGraphIdx = 1
                            AxtliList_ItemClick(objSender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(1, 1))
                        End If
                        If Not grdTVE Is Nothing And Not tlgLastSelected.Value.Value.ToString() = "TVe" AndAlso tlgLastSelected.Value.Value.ToString() = "TVi" Then
                            ucFullScreenView.ActiveGraphIdx = 2
                            AxtliList_GridCellClick(objSender, New _DTList7Events_GridCellClickEvent(grdTVE, 1))
                        ElseIf Not grdTVE Is Nothing And tlgLastSelected.Value.Value.ToString() = "TVe" Then
                            ucFullScreenView.ActiveGraphIdx = 2
                            AxtliList_GridCellClick(objSender, New _DTList7Events_GridCellClickEvent(grdTVE, 1))
                        Else
                            ucFullScreenView.ActiveGraphIdx = 2
                            AxtliList_ItemClick(objSender, New AxTListProLibCtl._DTList7Events_ItemClickEvent(2, 1))
                        End If
                    End If
                    ' Leak test: "VL" puts grdLeakRate into graph 2, and "AC" puts grdPresDrop
                    ' into graph 1. Any other text triggers no click here.
                    If iTestElementId = Common.PlugInConstants.LeakTestId Then
                        If Not grdLeakRate Is Nothing And tlgLastSelected.Value.Value.ToString() = "VL" Then
                            ucFullScreenView.ActiveGraphIdx = 2
                            AxtliList_GridCellClick(objSender, New _DTList7Events_GridCellClickEvent(grdLeakRate, 1))
                        End If
                        If Not grdPresDrop Is Nothing And tlgLastSelected.Value.Value.ToString() = "AC" Then
                            ucFullScreenView.ActiveGraphIdx = 1
                            AxtliList_GridCellClick(objSender, New _DTList7Events_GridCellClickEvent(grdPresDrop, 1))
                        End If
                    End If
                    ' This condition reduces to preDefinedTest being "3". In that case the last
                    ' cell is clicked once more, whatever its text.
                    If Not preDefinedTest = "4" AndAlso preDefinedTest = "3" Then
                        AxtliList_GridCellClick(objSender, New _DTList7Events_GridCellClickEvent(tlgLastSelected, 1))
                    End If
                    RaiseEvent AfterItemClick()
                End If
            End If


            Dim gTrend As TListProLibCtl.TListGrid


            With Me.AxtliList
                .Redraw = False
                ' FindItem looks up the list item whose text equals the trend's title, and that
                ' item's grid is taken. Redraw is switched off so the cell updates are painted
                ' together when it is switched back on at the end.
                gTrend = .get_ItemGrid(.FindItem(activeTrend.Title, 0, 0, .ListCount))
            End With

            Dim ParameterKey As String

            If Not gTrend Is Nothing Then
                ' Row 0 is skipped. Column 0 holds the parameter key used for the lookup, column 2
                ' the overall minimum and column 3 the overall maximum.
                For iRow As Int32 = 1 To gTrend.Rows - 1
                    ParameterKey = gTrend.Cells(iRow, 0).CellDef.Text

                    Dim tp As BETrendParameter
                    tp = activeTrend.Parameter(ParameterKey)
                    If Not tp Is Nothing Then
                        With tp
                            ' Cells are rewritten only when the parameter reports a min/max
                            ' change. A value equal to 1.0E+7 shows as "----".
                            If .MinMaxChange Then
                                If .OverallMin = CDbl(1.0E+7.ToString) Then
                                    gTrend.Cells(iRow, 2).Value.Value = "----"
                                Else
                                    ' For key "IE" with unit "1:n", a value of at most 1 is shown
                                    ' as its inverse ratio. For example, 0.5 becomes 1 / 0.5 = 2
                                    ' and is shown as "1:2.00". A zero is shown as "0.00", which
                                    ' avoids dividing by zero. Values above 1, an empty unit and
                                    ' any other unit or key all use ValueFormat.
                                    If UCase(tp.Key) = "IE" Then
                                        If String.IsNullOrEmpty(.UnitName) Then
                                            gTrend.Cells(iRow, 2).Value.Value = Format$(.OverallMin, .ValueFormat)
                                        ElseIf UCase(tp.UnitName) = UCase("1:n") Then
                                            If .OverallMin <= 1.0 Then
                                                If Not .OverallMin = 0 Then
                                                    gTrend.Cells(iRow, 2).Value.Value = "1:" & FormatNumber(1 / .OverallMin, 2, TriState.True)
                                                Else
                                                    gTrend.Cells(iRow, 2).Value.Value = FormatNumber(.OverallMin, 2, TriState.True)
                                                End If
                                            Else
                                                gTrend.Cells(iRow, 2).Value.Value = Format$(.OverallMin, .ValueFormat)
                                            End If
                                        Else
                                            gTrend.Cells(iRow, 2).Value.Value = Format$(.OverallMin, .ValueFormat)
                                        End If
                                    Else
                                        gTrend.Cells(iRow, 2).Value.Value = Format$(.OverallMin, .ValueFormat)
                                    End If
                                End If
                                If .OverallMax = CDbl(1.0E+7.ToString) Then
                                    gTrend.Cells(iRow, 3).Value.Value = "----"
                                Else
                                    ' The maximum column applies the same formatting rules as the
                                    ' minimum column above.
                                    If UCase(tp.Key) = "IE" Then
                                        If String.IsNullOrEmpty(.UnitName) Then
                                            gTrend.Cells(iRow, 3).Value.Value = Format$(.OverallMax, .ValueFormat)
                                        ElseIf UCase(tp.UnitName) = UCase("1:n") Then
                                            If .OverallMax <= 1.0 Then
                                                If Not .OverallMax = 0 Then
                                                    gTrend.Cells(iRow, 3).Value.Value = "1:" & FormatNumber(1 / .OverallMax, 2, TriState.True)
                                                Else
                                                    gTrend.Cells(iRow, 3).Value.Value = FormatNumber(.OverallMax, 2, TriState.True)
                                                End If
                                            Else
                                                gTrend.Cells(iRow, 3).Value.Value = Format$(.OverallMax, .ValueFormat)
                                            End If
                                        Else
                                            gTrend.Cells(iRow, 3).Value.Value = Format$(.OverallMax, .ValueFormat)
                                        End If
                                    Else
                                        gTrend.Cells(iRow, 3).Value.Value = Format$(.OverallMax, .ValueFormat)
                                    End If
                                End If
                            End If
                        End With
                    End If
                Next
            End If
            Me.AxtliList.Redraw = True
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub UCXcmiInfo_TitleChanged(ByVal ItemBookmark As Integer, ByVal NewTitle As String) Handles UCXcmiInfo.TitleChanged
        Try
            Dim itemIndex As Integer
            With Me.AxtliList
                ' The bookmark is turned into the list's current index. Only items whose cell tag
                ' is a graph parent are renamed, but TitleChanged is raised in every case that
                ' does not throw.
                itemIndex = .IndexByBM(ItemBookmark)
                If TypeOf (.get_ItemCell(itemIndex).Tag) Is IGraphDataParent Then
                    .set_List(itemIndex, NewTitle)
                End If
            End With
            RaiseEvent TitleChanged()
        Catch gfaAnsurEx As GasFlowAnalyzerException
            LogError("Exception while Changing the Title", gfaAnsurEx.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        Catch comEx As COMException
            LogError("Exception while Changing the Title", comEx.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        Catch ex As System.Exception
            LogError("Exception while Changing the Title", ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Starts False and is set True by the first AddSample that finds a last selection. Nothing in
    ''' this file sets it back to False.
    ''' </summary>
    Dim lastSelectionReplayed As Boolean
    Delegate Sub DisplayRecordEventHandler(ByVal WaveFormdataRecord As Graph.BEWaveformData)
    Public Sub CloneWaveFormRecordData(ByVal waveformObj As Graph.BEWaveformData)
        Try
            ' Holds the waveform object that the record buttons later mark as started or stopped.
            waveformRecordDataObj = waveformObj
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Sub btnRecordStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecordStart.Click
        Try

            ' The recording flags are set before BeforeStartRecordOption is raised, so its
            ' handlers already see a recording in progress.
            IsRecordStart = True
            IsRecordStopped = False
            IsRecordStartFirst = True
            ' The handlers of BeforeStartRecordOption hand waveformRecordDataObj on through
            ' CloneWaveFormRecordData.
            RaiseEvent BeforeStartRecordOption()
            ' While recording, Stop is the only one of the three record buttons that is enabled.
            ' The label shows the translated "Recording Started" text.
            Me.waveformRecordDataObj.IsRecordStopped = False
            UCXcmiInfo.Visible = True
            UCXcmiInfo.BringToFront()
            btnRecordStart.Enabled = False
            btnRecordStop.Enabled = True
            btnRecordDelete.Enabled = False
            LblRecordOption.Text = commonClassObj.LanguageSet.Translate("VTPlus", "20302::Recording Started")
            LblRecordOption.ForeColor = System.Drawing.Color.DarkRed
            LblRecordOption.Visible = True
            LblRecordOption.BringToFront()
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception when loading Recordoption ." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub
    Private Sub btnRecordStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecordStop.Click
        Try
            ' IsRecordStopped is set on the control and on the waveform object before
            ' StartRecordOption("ButtonStopClick") is raised. IsRecordStart is cleared only after
            ' the handlers return.
            IsRecordStopped = True
            LblRecordOption.Visible = False
            Me.waveformRecordDataObj.IsRecordStopped = True
            RaiseEvent StartRecordOption("ButtonStopClick")
            IsRecordStart = False
            ' Clears the snapshot flag and resets the Start button to its idle text and gray
            ' colour. Delete stays disabled here, as it does while recording.
            WaveformPipeline.isSnaphotClicked = False
            btnRecordStart.Enabled = True
            btnRecordStop.Enabled = False
            btnRecordDelete.Enabled = False
            btnRecordStart.Text = "Start"
            btnRecordStart.BackColor = System.Drawing.Color.Gray
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception when loading Recordoption ." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub
    Private Sub btnRecordDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecordDelete.Click
        Try
            ' Works the same way as the snapshot and trend Delete buttons, acting on the selected
            ' parent.
            RaiseEvent DeleteGraphDataParent(gdpSelectedParent)
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception when loading Recordoption ." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorMsg)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Has an empty body, so calling it has no effect.
    ''' </summary>
    Public Sub BinarySerialize()
    End Sub

    ''' <summary>
    ''' Takes a Long bookmark and has no Handles clause, so it is not attached to the UCXcmiInfo
    ''' event. Its body is empty.
    ''' </summary>
    Private Sub UCXcmiInfo_TitleChanged(ByVal ItemBookmark As Long, ByVal NewTitle As String)
    End Sub

End Class
