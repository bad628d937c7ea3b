Imports Graph
Imports Common
Imports DeviceAccess
Imports PlugInDTO
Imports System.Runtime.InteropServices

Partial Public Class FullScreenViewMenuView
    Inherits System.Windows.Forms.UserControl
    Private Const vbBlack As Integer = &H0
    Private Const vbWhite As Integer = &HFFFFFF

    'Private member variable for  Plug In Constant class object. Will be
    'filled in constructor but referred fairly intensively. That's why keep
    'it on member variable level

    'Cell member variable for scroll within Grid Colum/Cell specific

    'Hold status of the ctrl status
    'Member variable for Record button
    'Member variable for Snapshot button
    'Member variable for Trends button

    'Boolean flag to indicate the  Control Disable on Lock Action

    ''' <summary>
    ''' This function disables the Controls as per necessity
    ''' </summary>
    Public Sub DisableControls()
        Try
            ' The current Enabled state of every button is saved before disabling, so it can be
            ' restored once the lock ends. If this runs twice without a restore in between, the
            ' second pass saves the False values set by the first.
            btnRecordDeleteStatus = btnRecordDelete.Enabled
            btnRecordStartStatus = btnRecordStart.Enabled

            btnSnapShotCreateStatus = btnSnapShotCreate.Enabled
            btnSnapShotDeleteStatus = btnSnapShotDelete.Enabled
            btnSnapShotTruncateStatus = btnSnapShotTruncate.Enabled

            btnRecordStopStatus = btnRecordStop.Enabled
            btnTrendNewStatus = btnTrendNew.Enabled
            btnTrendStopStatus = btnTrendStop.Enabled
            btnTrendDeleteStatus = btnTrendDelete.Enabled

            ' This flag marks that the saved states above are valid and the buttons are currently
            ' forced off.
            isFormOpen = True

            'Disable Record's Ctrl
            btnRecordDelete.Enabled = False
            btnRecordStart.Enabled = False
            'Disable Snapshot's Ctrl
            btnSnapShotCreate.Enabled = False
            btnSnapShotDelete.Enabled = False
            btnSnapShotTruncate.Enabled = False
            'Disable Trend's Ctrl
            btnRecordStop.Enabled = False
            btnTrendNew.Enabled = False
            btnTrendStop.Enabled = False
            btnTrendDelete.Enabled = False

        Catch gfaEx As GasFlowAnalyzerException
            LogError("Exception while EnableControls", gfaEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As COMException
            LogError("Exception while EnableControls", comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while EnableControls", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This method adds the event
    ''' </summary>
    Public Function AddEntry(ByVal iIndex As Integer, _
                         ByVal sText As String, _
                         ByVal fBold As Boolean, _
                         ByVal iFontSize As Single, _
                         Optional ByRef igdData As Graph.IGraphData = Nothing) As Integer
        Try
            With Me.AxtliList
                ' An index of -1 appends the item to the end of the list. Any other value inserts
                ' it at that position.
                If (iIndex = -1) Then
                    .AddItem(sText)
                Else
                    .AddItem(sText, iIndex)
                End If

                ' NewIndex refers to the item just added, so these properties must be set before
                ' any other item is added.
                .set_ItemFontBold(Me.AxtliList.NewIndex, fBold)
                .set_ItemFontSize(Me.AxtliList.NewIndex, iFontSize)
                ' 16777215 is &HFFFFFF, which is white as an OLE color value.
                .set_ItemForeColor(Me.AxtliList.NewIndex, 16777215)
                If Not (igdData Is Nothing) Then
                    ' The graph data is kept in the item's Tag so it can be found from the list
                    ' entry later. It is only set when the caller supplies it.
                    Me.AxtliList.get_ItemCell(Me.AxtliList.NewIndex).Tag = igdData
                End If
                Return .NewIndex
            End With
        Catch gfaEx As GasFlowAnalyzerException
            LogError("Exception while adding the entry", gfaEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As COMException
            LogError("Exception while adding the entry", comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the entry", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Function
    ''' <summary>
    ''' This function is used to log the error.
    ''' </summary>
    ''' <param name="text">The description about the Exception.</param>
    ''' <param name="exception">The exception message.</param>
    ''' <param name="messageType">The type of message</param>
    Private Sub LogError(ByVal text As String, _
                         ByVal exception As String, _
                         Optional ByVal messageType As EnumMessageType = EnumMessageType.Error)
        Try
            ' The description and stack trace are joined with no separator between them.
            Dim sText As New System.Text.StringBuilder
            sText.Append(text)
            sText.Append(exception)

            LogClass.LogMessages(Me, sText.ToString, messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Adds parameters to grid with the name and min max values
    ''' This needs to be kept generic and ctpparameter needs to be generic too.
    ''' The grid then will display only min and max.
    ''' For TPP ctppparameter will be overall min or overall max
    ''' For Trend ctpparameter will be Key instead of Overall Min and Max.
    ''' </summary>
    ''' <param name="grd">Reference to Tlistgrid control</param>
    ''' <param name="ctpParameter">Parameters to be added to the grid</param>
    ''' <remarks>Tag of RowHeader cell points to ctppparameter for future reference</remarks>
    Private Sub AddParameter(ByRef grd As TListProLibCtl.TListGrid, ByRef ctpParameter As BETrendParameter)
        Try
            With ctpParameter
                ' When OverallMin still equals 10000000, both the min and max columns show "----"
                ' instead of formatted numbers.
                If .OverallMin = 10000000 Then
                    grd.AddRow(.Title(True) & "^" & "----" & "^" & "----")
                Else
                    ' The row text is separated by "^". For example, a title of "Flow" with min
                    ' 1.2 and max 3.4 formatted as "0.00" gives "Flow^1.20^3.40".
                    grd.AddRow(.Title(True) & "^" & Format(.OverallMin, .ValueFormat) & "^" & Format(.OverallMax, .ValueFormat))
                End If

                'Since Cell's Row header value and   AxtList item data stored redundantly the below code has been deleted
                'Tag of Rowheader cell points to Parameters for future reference
                grd.Cells(grd.Rows - 1, 0).CellDef.Tag = ctpParameter
                ' The Key written here is the value the test-specific checks below compare
                ' against.
                grd.Cells(grd.Rows - 1, 0).Value.Value = ctpParameter.Key

                ' This stores the bookmark of the list item added most recently. The call must
                ' therefore follow the AddEntry for the matching entry, or the row links to the
                ' wrong item.
                grd.Cells(grd.Rows - 1, 1).CellDef.Tag = AxtliList.get_ItemBM(AxtliList.NewIndex)

                Dim objColor = New Object

                ' preDefinedTest is compared as a string. grdOxygen can also be set by the
                ' CompOxyTest branch, and whichever matching row is added last wins.
                If preDefinedTest = "3" Then
                    If (grd.Cells(grd.Rows - 1, 0).Value.Value = "OL") Then
                        grdOxygen = grd.Cells(grd.Rows - 1, 0)
                    End If
                End If

                If preDefinedTest = "4" Then
                    If (grd.Cells(grd.Rows - 1, 0).Value.Value = "TVi") Then
                        grdTVI = grd.Cells(grd.Rows - 1, 0)
                    ElseIf (grd.Cells(grd.Rows - 1, 0).Value.Value = "TVe") Then
                        grdTVE = grd.Cells(grd.Rows - 1, 0)
                    End If
                End If

                If iTestElementId = Common.EnumPlugInTestId.LeakTest Then
                    If (grd.Cells(grd.Rows - 1, 0).Value.Value = "AC") Then
                        grdPresDrop = grd.Cells(grd.Rows - 1, 0)
                    ElseIf (grd.Cells(grd.Rows - 1, 0).Value.Value = "VL") Then
                        grdLeakRate = grd.Cells(grd.Rows - 1, 0)
                    ElseIf (grd.Cells(grd.Rows - 1, 0).Value.Value = "LR") Then
                        grdLR = grd.Cells(grd.Rows - 1, 0)
                    End If
                End If

                If iTestElementId = Common.EnumPlugInTestId.ContinuousFlowTest Then
                    If (grd.Cells(grd.Rows - 1, 0).Value.Value = "OXY") Then
                        grdOxygen = grd.Cells(grd.Rows - 1, 0)
                    ElseIf (grd.Cells(grd.Rows - 1, 0).Value.Value = "FLOW") Then
                        grdFlow = grd.Cells(grd.Rows - 1, 0)
                    End If
                End If

            End With

        Catch gfaEx As GasFlowAnalyzerException
            LogError("Exception while adding the parameter", gfaEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As COMException
            LogError("Exception while adding the parameter", comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the parameter", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This function is used to Add the Trends Entry.
    ''' </summary>
    Private Function AddTrendsEntry() As Integer
        Try
            'enable the Trend string to Translate from the Language file
            With Me.AxtliList
                ' AddEntry puts the translated heading at the end of the list, in bold at size 12.
                Me.AddEntry(-1, commonClassObj.LanguageSet.Translate("VTPlus", "20831::Trends"), True, 12)
                hasTrendsEntry = True
                ' The bookmark is kept so RemoveHeader can find this item again with IndexByBM.
                ' trendsBookmark1 holds the plain index, which is only correct until items before
                ' it are inserted or removed.
                trendsBookmark = .get_ItemBM(.NewIndex)
                trendsBookmark1 = .NewIndex
                Return .NewIndex
            End With
        Catch gfaEx As GasFlowAnalyzerException
            LogError("Exception while adding the TrendEntry", gfaEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As COMException
            LogError("Exception while adding the TrendEntry", comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the TrendEntry", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function
    ''' <summary>
    ''' This function is used to Add the SnapSshot Entry.
    ''' </summary>
    Private Function AddSnapshotsEntry() As Integer
        Try
            'Enable the snapshot string to Translate from the Language file
            With Me.AxtliList
                AddEntry(-1, commonClassObj.LanguageSet.Translate("VTPlus", "20826::Snapshots"), True, 12)
                hasSnapshotsEntry = True
                ' Only the bookmark is stored here. RemoveHeader turns it back into an index at
                ' removal time.
                snapshotsBookmark = .get_ItemBM(.NewIndex)
                Return .NewIndex
            End With
        Catch gfaEx As GasFlowAnalyzerException
            LogError("Exception while adding the snapshot Entry", gfaEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As COMException
            LogError("Exception while adding the snapshot Entry", comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the snapshot Entry", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' This function is used to Remove the heading's entry
    ''' </summary>
    Public Sub RemoveHeader(ByVal Type As GraphType)
        Try
            Dim index As Integer
            With Me.AxtliList
                Select Case Type
                    Case GraphType.Snapshot
                        ' The bookmark is resolved now, because the item's index may have moved
                        ' since the header was added.
                        index = .IndexByBM(snapshotsBookmark)
                        hasSnapshotsEntry = False
                        btnSnapShotDelete.Enabled = False
                        btnSnapShotTruncate.Enabled = False

                    Case GraphType.Trend
                        index = .IndexByBM(trendsBookmark)
                        hasTrendsEntry = False

                    Case GraphType.RecordOption
                        index = .IndexByBM(recordOptionBookMark)
                        hasRecordOptionEntry = False
                End Select
                ' The matching has*Entry flag is cleared before the item is removed. If RemoveItem
                ' throws, the flag stays False while the item is still in the list.
                .RemoveItem(index)
            End With
        Catch gfaEx As GasFlowAnalyzerException
            LogError("Exception while RemoveHeader", gfaEx.StackTrace)
            Throw
        Catch comEx As COMException
            LogError("Exception while RemoveHeader", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while RemoveHeader", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This function is used to initialize the grid.
    ''' </summary>
    Private Sub InitGrid(ByRef tlgGrid As TListProLibCtl.TListGrid)
        Try
            With tlgGrid
                ' Adjust default CellDefs
                With .GridCellDef
                    ' These defaults apply to every cell unless a column or cell CellDef overrides
                    ' them.
                    .Font.Size = 8
                    .Font.Bold = False
                    .BackColor = vbWhite
                    .ForeColor = vbBlack
                End With

                ' Adjust cols & rows
                .Cols = 4
                .ShowRowTitles = 0

                ' The title column is aligned right, and the Min and Max columns are centered to
                ' match their headings.
                With .ColDefs(1)
                    .Width = 1900
                    .CellDef.TextAlignment = TListProLibCtl.ETextAlignment.TLTEXTALIGNMENT_RIGHT_CENTER
                End With

                With .ColDefs(2)
                    .Width = 700
                    .CellDef.TextAlignment = TListProLibCtl.ETextAlignment.TLTEXTALIGNMENT_CENTER_CENTER
                End With
                With .ColDefs(3)
                    .Width = 700
                    .CellDef.TextAlignment = TListProLibCtl.ETextAlignment.TLTEXTALIGNMENT_CENTER_CENTER
                End With

                ' First row
                With .Cells(0, 1)

                    If iTestElementId = Common.EnumPlugInTestId.ContinuousFlowTest Then
                        .Value.Value = commonClassObj.LanguageSet.Translate("VTPlus", "20912::WaveForm")
                    Else
                        .Value.Value = commonClassObj.LanguageSet.Translate("VTPlus", "20844::Parameter")
                    End If
                    With .CellDef
                        .Font.Size = 8
                        .ForeColor = vbBlack
                        .TextAlignment = TListProLibCtl.ETextAlignment.TLTEXTALIGNMENT_RIGHT_CENTER
                    End With
                End With

                ' 2nd row
                With .Cells(0, 2)
                    'The Min,Max Cell value has to be obtained from the language file
                    .Value.Value = commonClassObj.LanguageSet.Translate("VTPlus", "20507::Min")
                    With .CellDef
                        .Font.Size = 8
                        .ForeColor = vbBlack
                        .TextAlignment = TListProLibCtl.ETextAlignment.TLTEXTALIGNMENT_CENTER_CENTER
                    End With
                End With

                With .Cells(0, 3)
                    'The Min,Max Cell value has to be obtained from the language file
                    .Value.Value = commonClassObj.LanguageSet.Translate("VTPlus", "20629::Max")
                    With .CellDef
                        .Font.Size = 8
                        .ForeColor = vbBlack
                        .TextAlignment = TListProLibCtl.ETextAlignment.TLTEXTALIGNMENT_CENTER_CENTER
                    End With
                End With
            End With
        Catch gfaEx As GasFlowAnalyzerException
            LogError("Exception while InitGrid", gfaEx.StackTrace)
            Throw
        Catch comEx As COMException
            LogError("Exception while InitGrid", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while InitGrid", ex.StackTrace)
            Throw
        End Try
    End Sub
#Region "Initialization"
    Public Sub New()
        MyBase.New()
        Try
            '  This call is required by the Windows Form Designer.
            InitializeComponent()

            ' This must run after InitializeComponent, which creates AxtliList. From then on, "^"
            ' in item text splits it into columns.
            AxtliList.ColDelimiter = AscW("^"c)
        Catch ex As System.Exception
            ' A failure during construction is logged with the current time and then rethrown, so
            ' the control is not left half-built.
            LogClass.LogMessages(Me, "Exception when initializing the class." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region

End Class
