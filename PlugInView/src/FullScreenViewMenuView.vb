#Region " Namespace References "

Imports Common
Imports Graph

#End Region

#Region " ********   Class Documentation   **************************************************** "
'''***************************************************************************************************
''' <summary>Describes a menutree in Presenter style</summary>
''' <remarks>Refresh Para's after changing tabsheet
''' </remarks>
'''***************************************************************************************************
#End Region

Partial Public Class FullScreenViewMenuView
    Inherits System.Windows.Forms.UserControl

#Region "Constants"
#End Region

#Region "Declarations"
    Public WithEvents activeTrend As BETrendData

#End Region

#Region "Properties"

    Public Property IsTrendButtonClicked() As Boolean
        Get
            Return isTrendButton
        End Get
        Set(ByVal value As Boolean)
            isTrendButton = value
        End Set
    End Property

    Public WriteOnly Property AllowInfoBox() As Object
        Set(ByVal value As Object)
            ' The Object value is converted to Boolean on assignment, so it has to be
            ' convertible or the setter throws.
            allowInfo = value
        End Set
    End Property

    Public ReadOnly Property MenuInfo() As FullScreenMenuInfoView
        Get
            Return UCXcmiInfo
        End Get
    End Property

    ''' <summary>
    ''' Indexes 0 to 2 map to New, Stop and Delete. Any other index gets a new Button that is on
    ''' no form, so callers never receive Nothing and changes to it show nowhere.
    ''' </summary>
    Default Public ReadOnly Property TrendButton(ByVal index As Integer) As Button
        Get
            Select Case index
                Case 0
                    Return btnTrendNew
                Case 1
                    Return btnTrendStop
                Case 2
                    Return btnTrendDelete
                Case Else
                    Return New Button()
            End Select

        End Get
    End Property

    ReadOnly Property RecordOption() As BERecordOptionData
        Get
            Return Me.recordOptionObj
        End Get
    End Property

    ''' <summary>
    ''' Indexes 0 to 2 map to Create, Truncate and Delete. Any other index gets a new detached
    ''' Button, as in TrendButton.
    ''' </summary>
    Public ReadOnly Property SnapshotButton(ByVal index As Integer) As Button
        Get
            Select Case index
                Case 0
                    Return btnSnapShotCreate
                Case 1
                    Return btnSnapShotTruncate
                Case 2
                    Return btnSnapShotDelete
                Case Else
                    Return New Button()
            End Select
        End Get
    End Property


#End Region

#Region " Public Functions"
    ''' <summary>Gets the control ready</summary>
    ''' <summary>
    ''' The trend command buttons by index: 0 start, 1 stop, 2 delete.
    ''' </summary>
    Public ReadOnly Property Item(ByVal index As Long) As Button
        Get
            Return New Button() {btnTrendNew, btnTrendStop, btnTrendDelete}(CInt(index))
        End Get
    End Property

    Public Sub LoadUsercontrols()

        Try
            ' Load the text resources after initialize statements because they are language dependent
            commonClassObj = New PlugInConstants()

            With commonClassObj.LanguageSet
                ' Each key carries a number and a default text. Buttons with the same meaning
                ' share one key, as the three Delete buttons do.
                gbRecording.Text = .Translate("VTPlus", "20821::Recording")
                btnRecordStart.Text = .Translate("VTPlus", "20822::Start")
                btnRecordStop.Text = .Translate("VTPlus", "20823::Stop")
                btnRecordDelete.Text = .Translate("VTPlus", "20829::Delete")

                gbSnapShot.Text = .Translate("VTPlus", "20826::Snapshots")
                btnSnapShotCreate.Text = .Translate("VTPlus", "20827::Create")
                btnSnapShotTruncate.Text = .Translate("VTPlus", "20828::Truncate")
                btnSnapShotDelete.Text = .Translate("VTPlus", "20829::Delete")

                gbTrends.Text = .Translate("VTPlus", "20831::Trends")
                btnTrendNew.Text = .Translate("VTPlus", "20834::New")
                btnTrendStop.Text = .Translate("VTPlus", "20823::Stop")
                btnTrendDelete.Text = .Translate("VTPlus", "20829::Delete")

                btnClose.Text = .Translate("VTPlus", "20804::Close")
            End With

            ' The info panel loads its own texts after this panel's buttons are set.
            UCXcmiInfo.LoadUsercontrols()

        Catch exGFA As GasFlowAnalyzerException
            LogError("Exception while Loading the user control", exGFA.StackTrace, EnumMessageType.Error)
            ' Throw without an argument rethrows the caught exception with its stack trace
            ' intact after logging. The other handlers in this class do the same.
            Throw
        Catch exCOM As System.Runtime.InteropServices.COMException
            LogError("Exception while Loading the user control", exCOM.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while Loading the user control", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub


    Public Function validateItemIndex(ByVal index As Integer) As Boolean
        'check if the validity of Index
        Try
            ' Returns True only when the index lies strictly between 10 and ListCount, so 11
            ' with 20 items passes while 10 or 20 fails. And evaluates both sides, so
            ' ListCount is always read.
            If index < AxtliList.ListCount And index > FONT_SIZE_MEDIUM Then
                Return True
            Else
                Return False
            End If
        Catch exGFA As GasFlowAnalyzerException
            LogError("Exception while validateItemIndex", exGFA.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCOM As System.Runtime.InteropServices.COMException
            LogError("Exception while validateItemIndex", exCOM.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while validateItemIndex", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Expands the item at idx when it has subitems, then selects by bookmark. Pass -1 to
    ''' target the last row.
    ''' </summary>
    Public Sub SelectHighLightedItem(ByVal idx As Integer)
        Dim ItemBm As Integer
        Try
            'Highlight the last item if idx=-1
            'otherwise the already highlighted item.
            With AxtliList

                ' -1 stands for the last row, so with 12 items idx becomes 11.
                If (idx = -1) Then
                    idx = AxtliList.ListCount - 1
                End If

                ' A bookmark of -1 means the index has no item, and nothing is expanded or
                ' selected then.
                ItemBm = AxtliList.get_ItemBM(idx)
                If ItemBm <> -1 Then
                    If (.get_HasSubItems(idx)) Then
                        If (.get_ItemHasGrid(idx)) Then
                        Else
                        End If

                        .set_Expand(idx, True)
                        idx = .get_ItemLastSubItemIndex(idx)
                        .set_Selected(idx - 6, True)
                    End If

                    SelectItemByBM(AxtliList.get_ItemBM(idx))
                End If
            End With
        Catch exGFA As GasFlowAnalyzerException
            LogError("Exception while SelectHighLightedItem", exGFA.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCOM As System.Runtime.InteropServices.COMException
            LogError("Exception while SelectHighLightedItem", exCOM.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while SelectHighLightedItem", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Public Sub BeginEdit()
        Try
            UCXcmiInfo.BeginEdit()
        Catch exGFA As GasFlowAnalyzerException
            LogError("Exception while BeginEdit", exGFA.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCOM As System.Runtime.InteropServices.COMException
            LogError("Exception while BeginEdit", exCOM.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while BeginEdit", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Public Sub SelectItemByBM(ByVal iItemBM As Integer)
        'select item in the current screen
        'check mechanism for determination of name of menuitem

        Try
            Dim itemClickEvent As New AxTListProLibCtl._DTList7Events_ItemClickEvent(AxtliList.IndexByBM(iItemBM), 1S)
        Catch exGFA As GasFlowAnalyzerException
            LogError("Exception while SelectItemByBM", exGFA.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCOM As System.Runtime.InteropServices.COMException
            LogError("Exception while SelectItemByBM", exCOM.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while SelectItemByBM", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#Region " Menu Item Functions"

#Region " Trends Functions"

    ''' <summary>
    ''' Adds a trend under the Trends entry and creates that entry first when there is none or
    ''' startTrendFrom is "Reset". The other lists are collapsed except waveform, snapshots and
    ''' trends, and the new trend is filled with a grid of its parameters and then selected.
    ''' </summary>
    Public Sub AddTrend(ByVal ctrTrendIn As BETrendData, ByVal startTrendFrom As String)

        '   Add trend list item, with trend info on subitems

        Dim iListItemTrend As Integer
        Dim iParam As Integer
        Try
            ' The active trend is set before any change to the list, so it points to the new
            ' trend even if adding the list item fails.
            activeTrend = ctrTrendIn
            With AxtliList
                ' Drawing stays off while the entry and its grid are built, and is turned back
                ' on only after the new item is selected.
                .Redraw = False

                If (startTrendFrom = "Reset") Then
                    hasTrendsEntry = False
                End If

                'See it is a new Trend Entry 
                If (Not hasTrendsEntry) Then
                    'Add Trends sub list
                    iListItemTrend = AddTrendsEntry()
                Else
                    ' The Trends entry is located through its stored bookmark instead of a
                    ' kept index.
                    iListItemTrend = .IndexByBM(trendsBookmark)
                End If

                'Close al lists
                .set_ExpandEx(-1, False)

                ' leave waveform as it is
                'Waveform might be closed so expand it if necessary
                If (waveformsBookmark <> 0) Then
                    .set_Expand(.IndexByBM(waveformsBookmark), True)
                End If

                'Snapshot might be closed so expand it if necessary
                If (hasSnapshotsEntry) Then
                    .set_Expand(.IndexByBM(snapshotsBookmark), True)
                End If

                'Expand trends list (and make sure parent is closed).
                .set_Expand(iListItemTrend, True)

                ' From here iListItemTrend is the new trend item, not the Trends parent.
                iListItemTrend = AddEntry(iListItemTrend, ctrTrendIn.Title, True, 10, Nothing)
                ' The trend object is stored on the item's cell as its Tag.
                CType(.get_ItemCell(iListItemTrend), TListProLibCtl.ITListCellDef).Tag = ctrTrendIn

                .ExpandNewItem = True
                'Add grid
                InitGrid(.get_ItemGrid(iListItemTrend))

                'Fill grid
                'Do not consider Swap Raw and Average parameters.
                For iParam = 1 To ctrTrendIn.ItemCount
                    'Add the parameter to the trends grid
                    AddParameter(AxtliList.get_ItemGrid(iListItemTrend), ctrTrendIn(iParam))
                Next


                SelectItemByBM(AxtliList.get_ItemBM(iListItemTrend))
                .Redraw = True
            End With
        Catch exGFA As GasFlowAnalyzerException
            LogError("Exception while adding the Trend option", exGFA.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCOM As System.Runtime.InteropServices.COMException
            LogError("Exception while adding the Trend option", exCOM.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the Trend option", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#End Region


End Class
