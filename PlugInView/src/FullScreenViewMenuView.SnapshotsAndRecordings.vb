' Builds and queries the snapshot and record-option branches of the AxtliList tree in the
' full-screen view. Each added BEWaveformData becomes a child row under a parent row that is
' created on first use. The data object is kept in the row's Tag, and channel rows are added
' beneath it according to the test type. Lookups and removal walk the rows from the parent's
' bookmark to find a tagged item by its Key. The methods share the class's has*Entry flags, the
' parent bookmarks and iTestElementId.
Imports Common
Imports Graph
Imports DTO
Imports AnsurLng
Imports DeviceAccess.TimerClass
Imports System.Drawing

Partial Public Class FullScreenViewMenuView
    Inherits UserControl


#Region "Private Data "




#End Region

#Region "Public Members"

#Region "Load Records"


#Region "Snapshot"

    ''' <summary>
    ''' AddSnapshot - Add Snapshots to the View
    ''' </summary>
    ''' <param name="cwdSnapshot"></param>
    ''' <remarks></remarks>
    Public Sub AddSnapshot(ByVal cwdSnapshot As BEWaveformData)


        ' Adds one snapshot row under the snapshots parent and then its channel rows. It also
        ' leaves the tree expanded so that only the waveforms, trends and snapshots branches are
        ' open.
        Dim snapEntryIndex As Integer
        Try

            ' Save the test type
            iTestElementId = cwdSnapshot.iTestElement

            With AxtliList
                ' Painting is suspended while several rows are inserted and expansion states
                ' change, and it is switched back on after the last channel row.
                .Redraw = False


                ' The parent row is created only for the first snapshot. Later calls find it again
                ' through its stored bookmark rather than a saved row index.
                If (Not hasSnapshotsEntry) Then
                    snapEntryIndex = AddSnapshotsEntry()
                Else
                    snapEntryIndex = .IndexByBM(snapshotsBookmark)

                End If


                ' Porting fix
                .set_ExpandEx(-1, False)
                ' waveformsBookmark is an Integer used as a condition, so any non-zero value
                ' counts as a waveforms node being present and zero means there is none.
                If (waveformsBookmark) Then

                    .set_Expand(.IndexByBM(waveformsBookmark), True)

                End If

                If hasTrendsEntry Then
                    .set_Expand(.IndexByBM(trendsBookmark), True)
                End If


                ' The order matters: every row is collapsed first and then the waveforms, trends
                ' and snapshots parents are re-expanded, so any other branch ends up closed.
                .set_Expand(snapEntryIndex, True)

                ' Add the waveform Entry to the list
                snapEntryIndex = AddEntry(snapEntryIndex, cwdSnapshot.Title, True, 10)
                ' This holds the new row's index as returned by AddEntry, not a value from
                ' get_ItemBM.
                SnapshotsBookmark1 = snapEntryIndex


                ' Save the object with the list entry
                .get_ItemCell(snapEntryIndex).Tag = cwdSnapshot


                .ExpandNewItem = True

                ' The test type picks the channel rows. A leak test adds one row for the selected
                ' pressure port, a full breadth test adds six rows (flow, airway, volume, low,
                ' high, oxygen), and a continuous flow test adds flow and oxygen rows. Any other
                ' ID adds none.
                If iTestElementId = Common.PlugInConstants.LeakTestId Then

                    Dim occWaveform As BEWaveformData
                    occWaveform = cwdSnapshot

                    ' If the port matches none of the three values, the snapshot row gets no
                    ' children.
                    If cwdSnapshot.ParamDefList.PressurePort = Common.EnumProximal.PROXIMAL_HIGHPRESSURE Then

                        ' Each channel row receives its table object as the fifth argument of
                        ' AddEntry, while the parent row's Tag is set directly above.
                        AddEntry(snapEntryIndex, occWaveform.HighPressure.Title, True, 10, occWaveform.HighPressure)

                    ElseIf cwdSnapshot.ParamDefList.PressurePort = Common.EnumProximal.PROXIMAL_LOWPRESSURE Then


                        AddEntry(snapEntryIndex, occWaveform.LowPressure.Title, True, 10, occWaveform.LowPressure)

                    ElseIf cwdSnapshot.ParamDefList.PressurePort = Common.EnumProximal.PROXIMAL_AIRWAYPRESSURE Then


                        AddEntry(snapEntryIndex, occWaveform.AirwayPressure.Title, True, 10, occWaveform.AirwayPressure)

                    End If
                    occWaveform = Nothing


                ElseIf iTestElementId = Common.PlugInConstants.FullBreadthParameterTestId Then
                    Dim niFWaveform As BEWaveformData
                    niFWaveform = cwdSnapshot

                    AddEntry(snapEntryIndex, niFWaveform.FlowTable.Title, True, 10, niFWaveform.FlowTable)
                    AddEntry(snapEntryIndex, niFWaveform.AirwayPressure.Title, True, 10, niFWaveform.AirwayPressure)

                    AddEntry(snapEntryIndex, niFWaveform.VolumeTable.Title, True, 10, niFWaveform.VolumeTable)
                    AddEntry(snapEntryIndex, niFWaveform.LowPressure.Title, True, 10, niFWaveform.LowPressure)
                    AddEntry(snapEntryIndex, niFWaveform.HighPressure.Title, True, 10, niFWaveform.HighPressure)
                    AddEntry(snapEntryIndex, niFWaveform.OxygenTable.Title, True, 10, niFWaveform.OxygenTable)
                    niFWaveform = Nothing

                ElseIf iTestElementId = Common.PlugInConstants.ContinuosFlowTestId Then
                    Dim spiroWaveform As BEWaveformData
                    spiroWaveform = cwdSnapshot

                    AddEntry(snapEntryIndex, spiroWaveform.FlowTable.Title, True, 10, spiroWaveform.FlowTable)
                    AddEntry(snapEntryIndex, spiroWaveform.OxygenTable.Title, True, 10, spiroWaveform.OxygenTable)
                    spiroWaveform = Nothing


                End If
                ' Painting resumes only after all rows for this snapshot exist, so the tree is
                ' redrawn once.
                .Redraw = True

            End With


        Catch ex As Common.GasFlowAnalyzerException
            ' All three handlers log the stack trace and rethrow with Throw, which keeps the
            ' original stack. The separate Catch blocks differ only in the exception type they
            ' match.
            LogError("Exception while adding the snapshot", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while adding the snapshot", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the snapshot", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub







    ''' <summary>
    '''   GetSnapshotBookmark
    ''' </summary>
    ''' <param name="sItemText">  </param>
    ''' <param name="sSnapshotKey">  </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history></history> 
    Public Function GetSnapshotBookmark(ByVal sItemText As String, ByVal sSnapshotKey As String) As Integer
        ' Returns the bookmark of the row whose text is sItemText, for the snapshot whose Key is
        ' sSnapshotKey. For example, if the parent is at row 5 and the snapshot with that key is
        ' at row 8, FindItem is called with row 8, and the row it finds is turned into a bookmark.
        Try
            Dim i As Integer
            Dim bListItemFound As Boolean
            Dim snapshotname As BEWaveformData
            Dim indexListItem As Integer
            Dim findItemEntry As Integer
            Dim foundItemIndex As Integer
            With AxtliList
                ' Without a snapshots parent no Return runs, so the function yields the Integer
                ' default 0.
                If (hasSnapshotsEntry) Then
                    'Get Snapshot Entry index
                    findItemEntry = .IndexByBM(snapshotsBookmark)
                    ' The scan starts at the parent row itself and runs to the end of the list.
                    ' The first row with a matching Key wins, so with duplicate keys the
                    ' upper-most row is used.
                    For i = findItemEntry To .ListCount - 1
                        If (TypeOf .get_ItemCell(i).Tag Is BEWaveformData) Then
                            snapshotname = CType(.get_ItemCell(i).Tag, BEWaveformData)

                            If Not snapshotname Is Nothing Then
                                If snapshotname.Key = sSnapshotKey Then
                                    indexListItem = i
                                    bListItemFound = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    'Get the index of the List Item
                    If (bListItemFound) Then
                        ' FindItem receives the item text and the matched snapshot row index, and
                        ' its result is the row converted to a bookmark below.
                        foundItemIndex = .FindItem(sItemText, 0, indexListItem, .ListCount)
                    End If

                    'find the bookmarker of the index
                    Return .get_ItemBM(foundItemIndex)
                End If
            End With
        Catch ex As GasFlowAnalyzerException
            LogError("Exception while GetSnapshotBookmark", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while GetSnapshotBookmark", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while GetSnapshotBookmark", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function



#End Region


#Region "Record Option"


    ''' <summary>
    ''' AddRecordOption - Add Record Option to the view
    ''' </summary>
    ''' <param name="recordOption"></param>
    ''' <remarks></remarks>
    Public Sub AddRecordOption(ByVal recordOption As BEWaveformData)

        ' Mirrors AddSnapshot for record options. A Nothing argument adds nothing and logs
        ' nothing.
        Try

            Dim recordOptionindex As Integer
            If Not recordOption Is Nothing Then
                ' Save the test type
                iTestElementId = recordOption.iTestElement

                With AxtliList
                    .Redraw = False

                    ' The parent is created on first use by addRecordOptionEntry, which also sets
                    ' the flag and the bookmark that the else branch reads.
                    If (Not hasRecordOptionEntry) Then
                        recordOptionindex = addRecordOptionEntry()
                    Else
                        recordOptionindex = .IndexByBM(recordOptionBookMark)

                    End If


                    ' Porting fix
                    .set_ExpandEx(-1, False)
                    ' As in AddSnapshot, a non-zero waveformsBookmark means the waveforms node
                    ' exists and should stay open.
                    If (waveformsBookmark) Then

                        .set_Expand(.IndexByBM(waveformsBookmark), True)

                    End If

                    If hasTrendsEntry Then
                        .set_Expand(.IndexByBM(trendsBookmark), True)
                    End If


                    ' Everything is collapsed first, so only the waveforms, trends and
                    ' record-option branches remain expanded after this call.
                    .set_Expand(recordOptionindex, True)

                    ' Add the waveform Entry to the list
                    recordOptionindex = AddEntry(recordOptionindex, recordOption.Title, True, 10)
                    ' This stores the row index returned by AddEntry, not a bookmark.
                    RecordOptionBookMark1 = recordOptionindex


                    ' Save the object with the list entry
                    .get_ItemCell(recordOptionindex).Tag = recordOption


                    .ExpandNewItem = True
                    ' The channel sets match AddSnapshot, but the branches are tested in a
                    ' different order and leak tests also store a per-port bookmark.
                    If iTestElementId = Common.PlugInConstants.FullBreadthParameterTestId Then

                        Dim occWaveform As BEWaveformData
                        occWaveform = recordOption

                        AddEntry(recordOptionindex, occWaveform.FlowTable.Title, True, 10, occWaveform.FlowTable)
                        AddEntry(recordOptionindex, occWaveform.AirwayPressure.Title, True, 10, occWaveform.AirwayPressure)
                        AddEntry(recordOptionindex, occWaveform.VolumeTable.Title, True, 10, occWaveform.VolumeTable)
                        AddEntry(recordOptionindex, occWaveform.LowPressure.Title, True, 10, occWaveform.LowPressure)
                        AddEntry(recordOptionindex, occWaveform.HighPressure.Title, True, 10, occWaveform.HighPressure)
                        AddEntry(recordOptionindex, occWaveform.OxygenTable.Title, True, 10, occWaveform.OxygenTable)

                        occWaveform = Nothing


                    ElseIf iTestElementId = Common.PlugInConstants.LeakTestId Then


                        Dim niFWaveform As BEWaveformData

                        'getting the type of the selected pressure waveform
                        niFWaveform = recordOption

                        ' The bookmark is read from NewIndex right after AddEntry, so it refers to
                        ' the channel row just added. No other row may be inserted between these
                        ' two calls.
                        If (niFWaveform.ParamDefList.PressurePort = Common.EnumProximal.PROXIMAL_HIGHPRESSURE) Then

                            AddEntry(recordOptionindex, niFWaveform.HighPressure.Title, True, 10, niFWaveform.HighPressure)

                            highPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)

                        ElseIf (niFWaveform.ParamDefList.PressurePort = Common.EnumProximal.PROXIMAL_LOWPRESSURE) Then

                            AddEntry(recordOptionindex, niFWaveform.LowPressure.Title, True, 10, niFWaveform.LowPressure)

                            lowPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)

                        ElseIf (niFWaveform.ParamDefList.PressurePort = Common.EnumProximal.PROXIMAL_AIRWAYPRESSURE) Then


                            AddEntry(recordOptionindex, niFWaveform.AirwayPressure.Title, True, 10, niFWaveform.AirwayPressure)

                            airWayPressureBookmark = AxtliList.get_ItemBM(AxtliList.NewIndex)

                        End If
                        niFWaveform = Nothing


                    ElseIf iTestElementId = Common.PlugInConstants.ContinuosFlowTestId Then
                        Dim spiroWaveform As BEWaveformData
                        spiroWaveform = recordOption


                        AddEntry(recordOptionindex, spiroWaveform.FlowTable.Title, True, 10, spiroWaveform.FlowTable)
                        AddEntry(recordOptionindex, spiroWaveform.OxygenTable.Title, True, 10, spiroWaveform.OxygenTable)
                        spiroWaveform = Nothing


                    End If
                    ' Painting resumes once the record option and its channel rows are in place.
                    .Redraw = True


                End With
            End If


        Catch ex As Common.GasFlowAnalyzerException
            ' Logged with the stack trace and rethrown unchanged; the three handlers behave
            ' identically.
            LogError("Exception while adding the record option", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while adding the record option", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the record option", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub


    ''' <summary>
    '''   GetRecordOptionBookmark
    ''' </summary>
    ''' <param name="sItemText">  </param>
    ''' <param name="recordoptionKey"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history></history> 
    Public Function GetRecordOptionBookmark(ByVal sItemText As String, ByVal recordoptionKey As String) As Integer
        ' Same lookup as GetSnapshotBookmark, but it starts from the record-option parent. It
        ' returns 0 when that parent does not exist and the bookmark of row 0 when no Key matches.
        Try
            Dim i As Integer
            Dim bListItemFound As Boolean
            Dim snapshotname As BEWaveformData
            Dim indexListItem As Integer
            Dim findItemEntry As Integer
            Dim foundItemIndex As Integer
            With AxtliList
                If (hasRecordOptionEntry) Then
                    'Get Record Option Entry index
                    findItemEntry = .IndexByBM(recordOptionBookMark)
                    ' The first row at or below the parent whose Tag has a matching Key is taken
                    ' as the record option row.
                    For i = findItemEntry To .ListCount - 1
                        If (TypeOf .get_ItemCell(i).Tag Is BEWaveformData) Then
                            snapshotname = CType(.get_ItemCell(i).Tag, BEWaveformData)

                            If Not snapshotname Is Nothing Then
                                If snapshotname.Key = recordoptionKey Then
                                    indexListItem = i
                                    bListItemFound = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    'Get the index of the List Item
                    If (bListItemFound) Then
                        ' FindItem receives the item text and the matched row index, and its
                        ' result is the row converted to a bookmark below.
                        foundItemIndex = .FindItem(sItemText, 0, indexListItem, .ListCount)
                    End If

                    'find the bookmarker of the index
                    Return .get_ItemBM(foundItemIndex)
                End If
            End With
        Catch ex As GasFlowAnalyzerException
            LogError("Exception while GetRecordOptionBookmark", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while GetRecordOptionBookmark", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while GetRecordOptionBookmark", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' addRecordOptionEntry - Add the record option Entry bookmark
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function addRecordOptionEntry() As Integer
        ' Creates the top-level record-option parent row, records its bookmark and returns its
        ' current row index.
        Dim recordOptionEntry As String

        Try


            ' The label is taken from the language set using the "VTPlus" section and the keyed
            ' text, so the parent row shows the translated caption.
            recordOptionEntry = commonClassObj.LanguageSet.Translate("VTPlus", "20701::Record Option")

            'Adding record option
            AddEntry(-1, recordOptionEntry, True, 12)


            ' AddEntry was called with -1 as the parent, so NewIndex read immediately afterwards
            ' is this new top-level row.
            With AxtliList
                ' AddRecordOption, GetRecordOptionBookmark and RemoveRecordOption all check this
                ' flag before using recordOptionBookMark.
                hasRecordOptionEntry = True

                'Get the record option book mark
                recordOptionBookMark = .get_ItemBM(.NewIndex)
                ' Callers use the returned index at once. Later code finds the parent again
                ' through the bookmark with IndexByBM.
                Return .NewIndex
            End With
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while adding the record option Entry", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while adding the record option Entry", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while adding the record option Entry", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' RemoveRecordOption - Remove the record option from Run Tab
    ''' </summary>
    ''' <param name="sKey"></param>
    ''' <remarks></remarks>
    Public Sub RemoveRecordOption(ByVal sKey As String)
        ' Removes the first row at or below the record-option parent whose Tag has the given Key.
        ' The parent row and hasRecordOptionEntry are left unchanged, even when no children
        ' remain.
        Dim recordOption As BEWaveformData
        Dim idx As Integer
        Try
            With AxtliList
                ' Without a record-option parent, the call does nothing.
                If (hasRecordOptionEntry) Then
                    Dim fromIndex As Integer
                    fromIndex = .IndexByBM(recordOptionBookMark)

                    For idx = fromIndex To .ListCount - 1
                        ' Row 0 is never tested or removed, even when the record-option parent
                        ' itself sits at row 0.
                        If (idx > 0) Then
                            If (TypeOf .get_ItemCell(idx).Tag Is BEWaveformData) Then
                                recordOption = CType(.get_ItemCell(idx).Tag, BEWaveformData)

                                If Not recordOption Is Nothing Then
                                    If recordOption.Key = sKey Then
                                        ' The loop stops right after the removal because ListCount
                                        ' - 1 was fixed when the loop began and the rows below
                                        ' shift up.
                                        .RemoveItem(idx)
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End With
        Catch ex As Common.GasFlowAnalyzerException
            ' The handlers log the stack trace and rethrow, so the caller still sees the failure.
            LogError("Exception while RemoveRecordOption", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while RemoveRecordOption", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while RemoveRecordOption", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region


#End Region

    ''' <summary>
    ''' Returns the display text of the row identified by lBookmark, converted to String.
    ''' </summary>
    Public Function GetItemText(ByVal lBookmark As Integer) As String
        ' With On Error Resume Next, a failing lookup or conversion skips the Return, and the
        ' function yields Nothing instead of raising an error.
        On Error Resume Next


        With AxtliList
            ' IndexByBM turns the bookmark into the row's current index before get_List reads that
            ' row's text.
            Return CType(.get_List(.IndexByBM(lBookmark)), String)
        End With
    End Function


#End Region

End Class
