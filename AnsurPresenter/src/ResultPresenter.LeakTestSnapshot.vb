' Keeps a rolling window of leak-test waveform data covering at most the last 60 seconds of
' ElapsedTime, then publishes it as a snapshot. For the active pressure port (high, low or
' airway), it compares the window start with the first sample time of the last item in
' snapShotsObj1 and does one of three things: re-stamps that item, copies its samples into a new
' BEWaveformData, or merges two items into a new one. The shared counter snapSHCounter supplies
' the "S" keys. The chosen item is then stamped with the window, initialised and measured, and
' added to snapshotObjtemp and snapShotsObj.
Imports Common
Imports AnsurWrapper
Imports PlugInView
Imports PlugInBO
Imports Graph
Imports DeviceAccess
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Partial Public Class ResultPresenter
    Inherits AnsurWrapper.ResultData

    ''' <summary>
    ''' Rebuilds the working snapshot in snapShotsObj1 so its item spans the window (ElapsedTime -
    ''' 60) to ElapsedTime, clamped to start at 0. The caller must have at least one item in
    ''' snapShotsObj1 whose channel for the selected port has samples. The method reads
    ''' dataTimeValues(0) and dataTimeValues(Count - 1), so an empty channel fails on the first
    ''' index lookup. That error, like any other here, is logged and rethrown.
    ''' </summary>
    Private Sub LeakTestSnapShot()

        ' The current last item of snapShotsObj1, held in a local so it survives the Clear calls
        ' that follow.
        Dim SHObject As BEWaveformData
        ' Time of the last sample on the selected port's channel of the last item.
        Dim EndTime As Double
        ' Time of the first sample on that channel. The branch decision compares the window start
        ' against this value.
        Dim StartTime As Double
        ' Start of the 60-second window. Clamped to 0 until 60 seconds have elapsed.
        Dim tempStartTime As Double
        Dim newStartTime As Double


        ' endIndex receives the position of the first sample at or after tempStartTime. Only the
        ' airway merge uses it, as a copy start.
        Dim startIndex As Integer
        Dim endIndex As Integer

        Try

            ' Forces a non-zero elapsed time, so every window this method writes ends after 0.
            ' Example: ElapsedTime 0 becomes 1, giving a window of 0 to 1.
            If ElapsedTime = 0 Then ElapsedTime = 1
            ' Only one of the three port blocks runs. If PressurePort matches none of them, no
            ' rebuild happens, but the stamping and publishing after the If chain still apply to
            ' the existing last item.
            If (ParamsList.PressurePort = CommonPressure.Highpressure) Then
                ' Both ends are read from the last item in snapShotsObj1. An item with zero
                ' high-pressure samples makes Count - 1 equal -1, and the lookup fails.
                EndTime = snapShotsObj1.LastItem.HighPressure.dataTimeValues(snapShotsObj1.LastItem.HighPressure.Count - 1)
                StartTime = snapShotsObj1.LastItem.HighPressure.dataTimeValues(0)
                ' Example: ElapsedTime 75 gives tempStartTime 15. ElapsedTime 40 gives 0. At
                ' exactly 60 both paths give 0, so the boundary is continuous.
                If (ElapsedTime >= 60) Then
                    tempStartTime = ElapsedTime - 60
                    newStartTime = tempStartTime
                Else
                    tempStartTime = 0
                End If
                ' The existing item already begins exactly at the window start (for example, first
                ' sample at 15 when ElapsedTime is 75). No copying is needed; only its window
                ' times are refreshed.
                If (tempStartTime = StartTime) Then

                    SHObject = snapShotsObj1.LastItem
                    ' Clearing is safe here because SHObject still references the item, which is
                    ' re-added below as the only entry.
                    snapShotsObj1.Clear()

                    ' The > 60 test here and the >= 60 test above agree: at ElapsedTime 60 both
                    ' yield a start of 0.
                    If ElapsedTime > 60 Then
                        SHObject.StartTime = ElapsedTime - 60
                    Else
                        SHObject.StartTime = 0
                    End If

                    SHObject.EndTime = ElapsedTime

                    ' The working collection now holds just this item. FullScreenView.isAutoTrue
                    ' is passed through to Add unchanged, as in every Add in this method.
                    snapShotsObj1.Add(SHObject, FullScreenView.isAutoTrue)

                ElseIf (tempStartTime > StartTime) Then

                    ' The window start lies after the first sample (for example, first sample at
                    ' 10 and window start at 15). The last item is copied into a fresh snapshot
                    ' below.
                    SHObject = snapShotsObj1.LastItem
                    ' Linear scan for the first sample whose time is at or after the window start.
                    ' If none qualifies, endIndex keeps its previous value.
                    For cnt = 0 To SHObject.HighPressure.Count - 1 Step 1
                        If tempStartTime <= SHObject.HighPressure.dataTimeValues(cnt) Then
                            endIndex = cnt
                            Exit For
                        End If
                    Next

                    ' The new snapshot is built by appending samples one at a time through
                    ' StoreSnapshotResult.
                    Dim snapShotsTill As New BEWaveformData
                    ' Keys are "S" followed by the shared counter, and the counter is advanced
                    ' right after. Each rebuilt snapshot therefore takes the next number, for
                    ' example "S4" and then "S5".
                    skey = "S" & snapSHCounter

                    snapSHCounter += 1

                    ' Initialize receives the key, the current parameters and the source item,
                    ' with False as its last argument. The samples are copied separately in the
                    ' loop below.
                    snapShotsTill.Initialize(skey, ParamsList, SHObject, False)

                    ' The loop bound is the longer of the two buffers, dataValues and
                    ' dataValuesTemp. Whichever one is longer is treated as the source for every
                    ' index.
                    If (snapShotsObj1.LastItem.HighPressure.dataValues.Count > snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count) Then

                        count = snapShotsObj1.LastItem.HighPressure.dataValues.Count

                    Else

                        count = snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count

                    End If

                    ' Copies every index from 0, so the new snapshot holds the whole last item,
                    ' not just the part after endIndex. Each call passes value, time and X value
                    ' from the same buffer and index.
                    For mid = 0 To count - 1 Step 1
                        If (snapShotsObj1.LastItem.HighPressure.dataValues.Count > snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count) Then
                            ' dataValues is the longer buffer, so values, times and X values are
                            ' taken from the primary arrays at this index.
                            If snapShotsObj1.LastItem.HighPressure.dataValues.Count > 0 AndAlso snapShotsObj1.LastItem.HighPressure.dataValues.Count > mid Then

                                If Not snapShotsObj1.LastItem.HighPressure.dataValues Is Nothing AndAlso snapShotsObj1.LastItem.HighPressure.dataValues.Count > 0 Then
                                    snapShotsTill.HighPressure.StoreSnapshotResult(snapShotsObj1.LastItem.HighPressure.dataValues(mid), snapShotsObj1.LastItem.HighPressure.dataTimeValues(mid), snapShotsObj1.LastItem.HighPressure.dataXValues(mid))
                                End If
                            ElseIf snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count > 0 AndAlso Not snapShotsObj1.LastItem.HighPressure.dataValuesTemp(mid) = Nothing Then
                                If Not snapShotsObj1.LastItem.HighPressure.dataValuesTemp Is Nothing AndAlso snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count > 0 AndAlso snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count > mid Then

                                    snapShotsTill.HighPressure.StoreSnapshotResult(snapShotsObj1.LastItem.HighPressure.dataValuesTemp(mid), snapShotsObj1.LastItem.HighPressure.dataTimeValuesTemp(mid), snapShotsObj1.LastItem.HighPressure.dataXValuesTemp(mid))
                                End If
                            End If
                        Else
                            ' dataValuesTemp is at least as long, so the Temp arrays are the
                            ' source. Entries equal to Nothing, the default value of the element
                            ' type, are not stored, so the new snapshot can have fewer samples
                            ' than count.
                            If snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count > 0 AndAlso Not snapShotsObj1.LastItem.HighPressure.dataValuesTemp(mid) = Nothing Then
                                If Not snapShotsObj1.LastItem.HighPressure.dataValuesTemp Is Nothing AndAlso snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count > 0 AndAlso snapShotsObj1.LastItem.HighPressure.dataValuesTemp.Count > mid Then

                                    snapShotsTill.HighPressure.StoreSnapshotResult(snapShotsObj1.LastItem.HighPressure.dataValuesTemp(mid), snapShotsObj1.LastItem.HighPressure.dataTimeValuesTemp(mid), snapShotsObj1.LastItem.HighPressure.dataXValuesTemp(mid))
                                End If
                            End If

                        End If
                    Next

                    ' The window times are set on the new snapshot before it replaces the old
                    ' item.
                    If ElapsedTime > 60 Then
                        snapShotsTill.StartTime = ElapsedTime - 60
                    Else
                        snapShotsTill.StartTime = 0
                    End If

                    snapShotsTill.EndTime = ElapsedTime

                    ' Clearing drops the old item from the working collection; only the freshly
                    ' built snapshot is added back.
                    snapShotsObj1.Clear()

                    snapShotsObj1.Add(snapShotsTill, FullScreenView.isAutoTrue)

                ElseIf (tempStartTime < StartTime) Then

                    ' The window start lies before the first sample of the last item (for example,
                    ' window start 15 and first sample 20). The window then also needs data held
                    ' by an earlier entry.
                    Dim snapShotsTill As New BEWaveformData
                    skey = "S" & snapSHCounter

                    snapSHCounter += 1

                    SHObject = snapShotsObj1.LastItem

                    snapShotsTill.Initialize(skey, ParamsList, SHObject, False)

                    ' A merge is attempted only when the collection has more than one entry. The
                    ' source entry is read through the snapShots indexer at Count - 1.
                    If snapShotsObj1.Count > 1 Then
                        Dim prevsnapshot As BEWaveformData
                        prevsnapshot = snapShotsObj1.snapShots(snapShotsObj1.Count - 1)

                        ' Same scan as in the other branch, run against the earlier entry. In the
                        ' high-pressure merge the copy below still starts at index 0.
                        For cnt = 0 To prevsnapshot.HighPressure.Count - 1 Step 1
                            If tempStartTime <= prevsnapshot.HighPressure.dataTimeValues(cnt) Then
                                endIndex = cnt
                                Exit For
                            End If
                        Next
                        If (startIndex = 0) Then
                            startIndex = prevsnapshot.HighPressure.Count

                        End If

                        ' The same rule picks the buffer for the earlier entry: the longer of
                        ' dataValues and dataValuesTemp sets the bound and the source.
                        If (prevsnapshot.HighPressure.dataValues.Count > prevsnapshot.HighPressure.dataValuesTemp.Count) Then

                            count = prevsnapshot.HighPressure.dataValues.Count

                        Else

                            count = prevsnapshot.HighPressure.dataValuesTemp.Count

                        End If

                        ' Samples from the earlier entry are appended first, so the merged
                        ' snapshot keeps time order: older data, then the last item's data.
                        For mid = 0 To count - 1 Step 1
                            If (prevsnapshot.HighPressure.dataValues.Count > prevsnapshot.HighPressure.dataValuesTemp.Count) Then
                                If prevsnapshot.HighPressure.dataValues.Count > 0 AndAlso prevsnapshot.HighPressure.dataValues.Count > mid Then
                                    If Not prevsnapshot.HighPressure.dataValues Is Nothing AndAlso prevsnapshot.HighPressure.dataValues.Count > 0 Then
                                        snapShotsTill.HighPressure.StoreSnapshotResult(prevsnapshot.HighPressure.dataValues(mid), prevsnapshot.HighPressure.dataTimeValues(mid), prevsnapshot.HighPressure.dataXValues(mid))
                                    End If
                                ElseIf prevsnapshot.HighPressure.dataValuesTemp.Count > 0 AndAlso Not prevsnapshot.HighPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not prevsnapshot.HighPressure.dataValuesTemp Is Nothing AndAlso prevsnapshot.HighPressure.dataValuesTemp.Count > 0 AndAlso prevsnapshot.HighPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.HighPressure.StoreSnapshotResult(prevsnapshot.HighPressure.dataValuesTemp(mid), prevsnapshot.HighPressure.dataTimeValuesTemp(mid), prevsnapshot.HighPressure.dataXValuesTemp(mid))
                                    End If
                                End If
                            Else
                                If prevsnapshot.HighPressure.dataValuesTemp.Count > 0 AndAlso Not prevsnapshot.HighPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not prevsnapshot.HighPressure.dataValuesTemp Is Nothing AndAlso prevsnapshot.HighPressure.dataValuesTemp.Count > 0 AndAlso prevsnapshot.HighPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.HighPressure.StoreSnapshotResult(prevsnapshot.HighPressure.dataValuesTemp(mid), prevsnapshot.HighPressure.dataTimeValuesTemp(mid), prevsnapshot.HighPressure.dataXValuesTemp(mid))
                                    End If
                                End If

                            End If
                        Next

                        ' The second pass appends the last item's samples after the earlier
                        ' entry's. Its buffer choice is made on its own, independently of the
                        ' first pass.
                        If (SHObject.HighPressure.dataValues.Count > SHObject.HighPressure.dataValuesTemp.Count) Then

                            count = SHObject.HighPressure.dataValues.Count

                        Else

                            count = SHObject.HighPressure.dataValuesTemp.Count

                        End If

                        For mid = 0 To count - 1 Step 1
                            If (SHObject.HighPressure.dataValues.Count > SHObject.HighPressure.dataValuesTemp.Count) Then
                                If SHObject.HighPressure.dataValues.Count > 0 AndAlso SHObject.HighPressure.dataValues.Count > mid Then

                                    If Not SHObject.HighPressure.dataValues Is Nothing AndAlso SHObject.HighPressure.dataValues.Count > 0 Then
                                        snapShotsTill.HighPressure.StoreSnapshotResult(SHObject.HighPressure.dataValues(mid), SHObject.HighPressure.dataTimeValues(mid), SHObject.HighPressure.dataXValues(mid))
                                    End If
                                ElseIf SHObject.HighPressure.dataValuesTemp.Count > 0 AndAlso Not SHObject.HighPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not SHObject.HighPressure.dataValuesTemp Is Nothing AndAlso SHObject.HighPressure.dataValuesTemp.Count > 0 AndAlso SHObject.HighPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.HighPressure.StoreSnapshotResult(SHObject.HighPressure.dataValuesTemp(mid), SHObject.HighPressure.dataTimeValuesTemp(mid), SHObject.HighPressure.dataXValuesTemp(mid))

                                    End If
                                End If
                            Else
                                If SHObject.HighPressure.dataValuesTemp.Count > 0 AndAlso Not SHObject.HighPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not SHObject.HighPressure.dataValuesTemp Is Nothing AndAlso SHObject.HighPressure.dataValuesTemp.Count > 0 AndAlso SHObject.HighPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.HighPressure.StoreSnapshotResult(SHObject.HighPressure.dataValuesTemp(mid), SHObject.HighPressure.dataTimeValuesTemp(mid), SHObject.HighPressure.dataXValuesTemp(mid))

                                    End If
                                End If

                            End If
                        Next

                        ' Both sources have been copied before the collection is cleared, so
                        ' clearing cannot lose data needed by the merge.
                        snapShotsObj1.Clear()
                        If ElapsedTime > 60 Then
                            snapShotsTill.StartTime = ElapsedTime - 60
                        Else
                            snapShotsTill.StartTime = 0
                        End If

                        snapShotsTill.EndTime = ElapsedTime

                        snapShotsObj1.Add(snapShotsTill, FullScreenView.isAutoTrue)

                    Else
                        ' With only one entry there is nothing to merge, and the collection is
                        ' left as it is. The snapshot built above is not added, although the key
                        ' counter has already advanced.
                        SHObject.Key = snapShotsObj1.LastItem.Key
                        SHObject = snapShotsObj1.LastItem
                    End If

                End If
                'Below is for LowPressure ELse if part
            ElseIf (ParamsList.PressurePort = CommonPressure.Lowpressure) Then
                ' The low-pressure block follows the same three-way decision as the high-pressure
                ' block, reading LowPressure everywhere. An empty LowPressure channel on the last
                ' item fails on the Count - 1 index.
                EndTime = snapShotsObj1.LastItem.LowPressure.dataTimeValues(snapShotsObj1.LastItem.LowPressure.Count - 1)
                StartTime = snapShotsObj1.LastItem.LowPressure.dataTimeValues(0)
                If (ElapsedTime >= 60) Then
                    tempStartTime = ElapsedTime - 60
                    newStartTime = tempStartTime
                Else
                    tempStartTime = 0
                End If
                ' Window start equals the first low-pressure sample time, so the existing item is
                ' reused and only re-stamped.
                If (tempStartTime = StartTime) Then

                    SHObject = snapShotsObj1.LastItem
                    snapShotsObj1.Clear()

                    If ElapsedTime > 60 Then
                        SHObject.StartTime = ElapsedTime - 60
                    Else
                        SHObject.StartTime = 0
                    End If

                    SHObject.EndTime = ElapsedTime

                    snapShotsObj1.Add(SHObject, FullScreenView.isAutoTrue)


                ElseIf (tempStartTime > StartTime) Then

                    ' Window start is later than the first low-pressure sample. The whole last
                    ' item is copied into a new snapshot, and endIndex is found but not used as a
                    ' copy start.
                    SHObject = snapShotsObj1.LastItem
                    For cnt = 0 To SHObject.LowPressure.Count - 1 Step 1
                        If tempStartTime <= SHObject.LowPressure.dataTimeValues(cnt) Then
                            endIndex = cnt
                            Exit For
                        End If
                    Next

                    ' Takes the next "S" key and advances the shared counter, so keys stay unique
                    ' across ports and branches.
                    Dim snapShotsTill As New BEWaveformData
                    skey = "S" & snapSHCounter

                    snapSHCounter += 1

                    snapShotsTill.Initialize(skey, ParamsList, SHObject, False)

                    If (snapShotsObj1.LastItem.LowPressure.dataValues.Count > snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count) Then

                        count = snapShotsObj1.LastItem.LowPressure.dataValues.Count

                    Else

                        count = snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count

                    End If

                    ' The copy rule is the same as for high pressure: the longer buffer is the
                    ' source, and Temp entries equal to Nothing are skipped.
                    For mid = 0 To count - 1 Step 1

                        If (snapShotsObj1.LastItem.LowPressure.dataValues.Count > snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count) Then
                            If snapShotsObj1.LastItem.LowPressure.dataValues.Count > 0 AndAlso snapShotsObj1.LastItem.LowPressure.dataValues.Count > mid Then
                                If Not snapShotsObj1.LastItem.LowPressure.dataValues Is Nothing AndAlso snapShotsObj1.LastItem.LowPressure.dataValues.Count > 0 Then
                                    snapShotsTill.LowPressure.StoreSnapshotResult(snapShotsObj1.LastItem.LowPressure.dataValues(mid), snapShotsObj1.LastItem.LowPressure.dataTimeValues(mid), snapShotsObj1.LastItem.LowPressure.dataXValues(mid))
                                End If
                            ElseIf snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count > 0 AndAlso Not snapShotsObj1.LastItem.LowPressure.dataValuesTemp(mid) = Nothing Then
                                If Not snapShotsObj1.LastItem.LowPressure.dataValuesTemp Is Nothing AndAlso snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count > 0 AndAlso snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count > mid Then

                                    snapShotsTill.LowPressure.StoreSnapshotResult(snapShotsObj1.LastItem.LowPressure.dataValuesTemp(mid), snapShotsObj1.LastItem.LowPressure.dataTimeValuesTemp(mid), snapShotsObj1.LastItem.LowPressure.dataXValuesTemp(mid))

                                End If
                            End If
                        Else
                            If snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count > 0 AndAlso Not snapShotsObj1.LastItem.LowPressure.dataValuesTemp(mid) = Nothing Then
                                If Not snapShotsObj1.LastItem.LowPressure.dataValuesTemp Is Nothing AndAlso snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count > 0 AndAlso snapShotsObj1.LastItem.LowPressure.dataValuesTemp.Count > mid Then

                                    snapShotsTill.LowPressure.StoreSnapshotResult(snapShotsObj1.LastItem.LowPressure.dataValuesTemp(mid), snapShotsObj1.LastItem.LowPressure.dataTimeValuesTemp(mid), snapShotsObj1.LastItem.LowPressure.dataXValuesTemp(mid))

                                End If
                            End If
                        End If

                    Next

                    If ElapsedTime > 60 Then
                        snapShotsTill.StartTime = ElapsedTime - 60
                    Else
                        snapShotsTill.StartTime = 0
                    End If

                    snapShotsTill.EndTime = ElapsedTime

                    snapShotsObj1.Clear()

                    snapShotsObj1.Add(snapShotsTill, FullScreenView.isAutoTrue)

                ElseIf (tempStartTime < StartTime) Then

                    ' Window start is earlier than the first low-pressure sample, so an earlier
                    ' entry is merged in when one exists.
                    Dim snapShotsTill As New BEWaveformData
                    skey = "S" & snapSHCounter

                    snapSHCounter += 1

                    SHObject = snapShotsObj1.LastItem

                    snapShotsTill.Initialize(skey, ParamsList, SHObject, False)

                    ' The merge needs more than one entry in the collection. Otherwise the Else
                    ' below leaves the collection unchanged.
                    If snapShotsObj1.Count > 1 Then
                        Dim prevsnapshot As BEWaveformData
                        prevsnapshot = snapShotsObj1.snapShots(snapShotsObj1.Count - 1)

                        For cnt = 0 To prevsnapshot.LowPressure.Count - 1 Step 1
                            If tempStartTime <= prevsnapshot.LowPressure.dataTimeValues(cnt) Then
                                endIndex = cnt
                                Exit For
                            End If
                        Next

                        If (startIndex = 0) Then
                            startIndex = prevsnapshot.LowPressure.Count

                        End If

                        If (prevsnapshot.LowPressure.dataValues.Count > prevsnapshot.LowPressure.dataValuesTemp.Count) Then

                            count = prevsnapshot.LowPressure.dataValues.Count

                        Else

                            count = prevsnapshot.LowPressure.dataValuesTemp.Count

                        End If

                        ' The earlier entry's low-pressure samples go in first, from index 0,
                        ' followed by the last item's samples in the next loop.
                        For mid = 0 To count - 1 Step 1
                            If (prevsnapshot.LowPressure.dataValues.Count > prevsnapshot.LowPressure.dataValuesTemp.Count) Then
                                If prevsnapshot.LowPressure.dataValues.Count > 0 AndAlso prevsnapshot.LowPressure.dataValues.Count > mid Then
                                    If Not prevsnapshot.LowPressure.dataValues Is Nothing AndAlso prevsnapshot.LowPressure.dataValues.Count > 0 Then
                                        snapShotsTill.LowPressure.StoreSnapshotResult(prevsnapshot.LowPressure.dataValues(mid), prevsnapshot.LowPressure.dataTimeValues(mid), prevsnapshot.LowPressure.dataXValues(mid))
                                    End If
                                ElseIf prevsnapshot.LowPressure.dataValuesTemp.Count > 0 AndAlso Not prevsnapshot.LowPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not prevsnapshot.LowPressure.dataValuesTemp Is Nothing AndAlso prevsnapshot.LowPressure.dataValuesTemp.Count > 0 AndAlso prevsnapshot.LowPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.LowPressure.StoreSnapshotResult(prevsnapshot.LowPressure.dataValuesTemp(mid), prevsnapshot.LowPressure.dataTimeValuesTemp(mid), prevsnapshot.LowPressure.dataXValuesTemp(mid))

                                    End If
                                End If
                            Else
                                If prevsnapshot.LowPressure.dataValuesTemp.Count > 0 AndAlso Not prevsnapshot.LowPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not prevsnapshot.LowPressure.dataValuesTemp Is Nothing AndAlso prevsnapshot.LowPressure.dataValuesTemp.Count > 0 AndAlso prevsnapshot.LowPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.LowPressure.StoreSnapshotResult(prevsnapshot.LowPressure.dataValuesTemp(mid), prevsnapshot.LowPressure.dataTimeValuesTemp(mid), prevsnapshot.LowPressure.dataXValuesTemp(mid))

                                    End If
                                End If
                            End If
                        Next

                        If (SHObject.LowPressure.dataValues.Count > SHObject.LowPressure.dataValuesTemp.Count) Then

                            count = SHObject.LowPressure.dataValues.Count

                        Else

                            count = SHObject.LowPressure.dataValuesTemp.Count

                        End If

                        ' Appends the last item's low-pressure samples after the earlier entry's,
                        ' with its own choice between the primary and Temp buffers.
                        For mid = 0 To count - 1 Step 1

                            If (SHObject.LowPressure.dataValues.Count > SHObject.LowPressure.dataValuesTemp.Count) Then
                                If SHObject.LowPressure.dataValues.Count > 0 AndAlso SHObject.LowPressure.dataValues.Count > mid Then
                                    If Not SHObject.LowPressure.dataValues Is Nothing AndAlso SHObject.LowPressure.dataValues.Count > 0 Then
                                        snapShotsTill.LowPressure.StoreSnapshotResult(SHObject.LowPressure.dataValues(mid), SHObject.LowPressure.dataTimeValues(mid), SHObject.LowPressure.dataXValues(mid))
                                    End If
                                ElseIf SHObject.LowPressure.dataValuesTemp.Count > 0 AndAlso Not SHObject.LowPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not SHObject.LowPressure.dataValuesTemp Is Nothing AndAlso SHObject.LowPressure.dataValuesTemp.Count > 0 AndAlso SHObject.LowPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.LowPressure.StoreSnapshotResult(SHObject.LowPressure.dataValuesTemp(mid), SHObject.LowPressure.dataTimeValuesTemp(mid), SHObject.LowPressure.dataXValuesTemp(mid))
                                    End If
                                End If
                            Else
                                If SHObject.LowPressure.dataValuesTemp.Count > 0 AndAlso Not SHObject.LowPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not SHObject.LowPressure.dataValuesTemp Is Nothing AndAlso SHObject.LowPressure.dataValuesTemp.Count > 0 AndAlso SHObject.LowPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.LowPressure.StoreSnapshotResult(SHObject.LowPressure.dataValuesTemp(mid), SHObject.LowPressure.dataTimeValuesTemp(mid), SHObject.LowPressure.dataXValuesTemp(mid))
                                    End If
                                End If
                            End If

                        Next

                        ' Only the merged snapshot remains after this Clear and the Add below.
                        snapShotsObj1.Clear()
                        If ElapsedTime > 60 Then
                            snapShotsTill.StartTime = ElapsedTime - 60
                        Else
                            snapShotsTill.StartTime = 0
                        End If

                        snapShotsTill.EndTime = ElapsedTime

                        snapShotsObj1.Add(snapShotsTill, FullScreenView.isAutoTrue)

                    Else
                        ' With a single entry nothing is merged or replaced. The counter increment
                        ' above still stands.
                        SHObject.Key = snapShotsObj1.LastItem.Key
                        SHObject = snapShotsObj1.LastItem
                    End If

                End If

            ElseIf (ParamsList.PressurePort = CommonPressure.AirwayPressure) Then
                ' The airway block differs from the other two in two ways. Its merge copies the
                ' earlier entry starting at endIndex. It has no Else for a single entry, so in
                ' that case it neither clears nor adds.
                EndTime = snapShotsObj1.LastItem.AirwayPressure.dataTimeValues(snapShotsObj1.LastItem.AirwayPressure.Count - 1)
                StartTime = snapShotsObj1.LastItem.AirwayPressure.dataTimeValues(0)

                If (ElapsedTime >= 60) Then
                    tempStartTime = ElapsedTime - 60
                    newStartTime = tempStartTime
                Else
                    tempStartTime = 0
                End If
                ' Reuse case: the times are set on SHObject before the Clear. Because the local
                ' keeps the reference, the order relative to Clear does not change the result.
                If (tempStartTime = StartTime) Then

                    SHObject = snapShotsObj1.LastItem
                    If ElapsedTime > 60 Then
                        SHObject.StartTime = ElapsedTime - 60
                    Else
                        SHObject.StartTime = 0
                    End If

                    SHObject.EndTime = ElapsedTime
                    ' After Clear and Add, the collection holds only the re-stamped item.
                    snapShotsObj1.Clear()
                    snapShotsObj1.Add(SHObject, FullScreenView.isAutoTrue)

                ElseIf (tempStartTime > StartTime) Then

                    ' The window start falls after the first airway sample, so a full copy of the
                    ' last item is made.
                    SHObject = snapShotsObj1.LastItem
                    For cnt = 0 To SHObject.AirwayPressure.Count - 1 Step 1
                        If tempStartTime <= SHObject.AirwayPressure.dataTimeValues(cnt) Then
                            endIndex = cnt
                            Exit For
                        End If
                    Next

                    Dim snapShotsTill As New BEWaveformData
                    skey = "S" & snapSHCounter

                    snapSHCounter += 1

                    snapShotsTill.Initialize(skey, ParamsList, SHObject, False)

                    If (snapShotsObj1.LastItem.AirwayPressure.dataValues.Count > snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count) Then

                        count = snapShotsObj1.LastItem.AirwayPressure.dataValues.Count

                    Else

                        count = snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count

                    End If

                    For mid = 0 To count - 1 Step 1
                        If (snapShotsObj1.LastItem.AirwayPressure.dataValues.Count > snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count) Then
                            If snapShotsObj1.LastItem.AirwayPressure.dataValues.Count > 0 AndAlso snapShotsObj1.LastItem.AirwayPressure.dataValues.Count > mid Then
                                If Not snapShotsObj1.LastItem.AirwayPressure.dataValues Is Nothing AndAlso snapShotsObj1.LastItem.AirwayPressure.dataValues.Count > 0 Then
                                    snapShotsTill.AirwayPressure.StoreSnapshotResult(snapShotsObj1.LastItem.AirwayPressure.dataValues(mid), snapShotsObj1.LastItem.AirwayPressure.dataTimeValues(mid), snapShotsObj1.LastItem.AirwayPressure.dataXValues(mid))
                                End If
                            ElseIf snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count > 0 AndAlso Not snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp(mid) = Nothing Then
                                If Not snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp Is Nothing AndAlso snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count > 0 AndAlso snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count > mid Then

                                    snapShotsTill.AirwayPressure.StoreSnapshotResult(snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp(mid), snapShotsObj1.LastItem.AirwayPressure.dataTimeValuesTemp(mid), snapShotsObj1.LastItem.AirwayPressure.dataXValuesTemp(mid))

                                End If
                            End If
                        Else
                            If snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count > 0 AndAlso Not snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp(mid) = Nothing Then
                                If Not snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp Is Nothing AndAlso snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count > 0 AndAlso snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp.Count > mid Then

                                    snapShotsTill.AirwayPressure.StoreSnapshotResult(snapShotsObj1.LastItem.AirwayPressure.dataValuesTemp(mid), snapShotsObj1.LastItem.AirwayPressure.dataTimeValuesTemp(mid), snapShotsObj1.LastItem.AirwayPressure.dataXValuesTemp(mid))

                                End If
                            End If
                        End If

                    Next
                    ' These provisional times are overwritten a few lines below by the
                    ' ElapsedTime-based window. The stored values come from the later assignment.
                    snapShotsTill.StartTime = tempStartTime
                    snapShotsTill.EndTime = EndTime

                    snapShotsObj1.Clear()
                    If ElapsedTime > 60 Then
                        snapShotsTill.StartTime = ElapsedTime - 60
                    Else
                        snapShotsTill.StartTime = 0
                    End If

                    snapShotsTill.EndTime = ElapsedTime

                    snapShotsObj1.Add(snapShotsTill, FullScreenView.isAutoTrue)

                ElseIf (tempStartTime < StartTime) Then

                    Dim snapShotsTill As New BEWaveformData
                    skey = "S" & snapSHCounter

                    snapSHCounter += 1

                    SHObject = snapShotsObj1.LastItem

                    snapShotsTill.Initialize(skey, ParamsList, SHObject, False)

                    ' With a single entry the airway path skips everything below. The new snapshot
                    ' is discarded and the collection keeps its current item.
                    If snapShotsObj1.Count > 1 Then
                        Dim prevsnapshot As BEWaveformData
                        prevsnapshot = snapShotsObj1.snapShots(snapShotsObj1.Count - 1)

                        For cnt = 0 To prevsnapshot.AirwayPressure.Count - 1 Step 1
                            If tempStartTime <= prevsnapshot.AirwayPressure.dataTimeValues(cnt) Then
                                endIndex = cnt
                                Exit For
                            End If
                        Next

                        If (startIndex = 0) Then
                            startIndex = prevsnapshot.AirwayPressure.Count

                        End If

                        If (prevsnapshot.AirwayPressure.dataValues.Count > prevsnapshot.AirwayPressure.dataValuesTemp.Count) Then

                            count = prevsnapshot.AirwayPressure.dataValues.Count

                        Else

                            count = prevsnapshot.AirwayPressure.dataValuesTemp.Count

                        End If
                        ' Unlike the high and low merges, copying starts at endIndex, the first
                        ' sample at or after the window start. Example: if the earlier entry's
                        ' times are 10, 12, 16, 18 and the window starts at 15, endIndex is 2, and
                        ' only the samples at 16 and 18 are taken.
                        For mid = endIndex To count - 1 Step 1

                            If (prevsnapshot.AirwayPressure.dataValues.Count > prevsnapshot.AirwayPressure.dataValuesTemp.Count) Then
                                If prevsnapshot.AirwayPressure.dataValues.Count > 0 AndAlso prevsnapshot.AirwayPressure.dataValues.Count > mid Then
                                    If Not prevsnapshot.AirwayPressure.dataValues Is Nothing AndAlso prevsnapshot.AirwayPressure.dataValues.Count > 0 Then
                                        snapShotsTill.AirwayPressure.StoreSnapshotResult(prevsnapshot.AirwayPressure.dataValues(mid), prevsnapshot.AirwayPressure.dataTimeValues(mid), prevsnapshot.AirwayPressure.dataXValues(mid))
                                    End If
                                ElseIf prevsnapshot.AirwayPressure.dataValuesTemp.Count > 0 AndAlso Not prevsnapshot.AirwayPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not prevsnapshot.AirwayPressure.dataValuesTemp Is Nothing AndAlso prevsnapshot.AirwayPressure.dataValuesTemp.Count > 0 AndAlso prevsnapshot.AirwayPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.AirwayPressure.StoreSnapshotResult(prevsnapshot.AirwayPressure.dataValuesTemp(mid), prevsnapshot.AirwayPressure.dataTimeValuesTemp(mid), prevsnapshot.AirwayPressure.dataXValuesTemp(mid))
                                    End If
                                End If
                            Else
                                If prevsnapshot.AirwayPressure.dataValuesTemp.Count > 0 AndAlso Not prevsnapshot.AirwayPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not prevsnapshot.AirwayPressure.dataValuesTemp Is Nothing AndAlso prevsnapshot.AirwayPressure.dataValuesTemp.Count > 0 AndAlso prevsnapshot.AirwayPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.AirwayPressure.StoreSnapshotResult(prevsnapshot.AirwayPressure.dataValuesTemp(mid), prevsnapshot.AirwayPressure.dataTimeValuesTemp(mid), prevsnapshot.AirwayPressure.dataXValuesTemp(mid))
                                    End If
                                End If
                            End If
                        Next

                        If (SHObject.AirwayPressure.dataValues.Count > SHObject.AirwayPressure.dataValuesTemp.Count) Then

                            count = SHObject.AirwayPressure.dataValues.Count

                        Else

                            count = SHObject.AirwayPressure.dataValuesTemp.Count

                        End If

                        ' All of the last item's airway samples are appended after the trimmed
                        ' part of the earlier entry.
                        For mid = 0 To count - 1 Step 1

                            If (SHObject.AirwayPressure.dataValues.Count > SHObject.AirwayPressure.dataValuesTemp.Count) Then
                                If SHObject.AirwayPressure.dataValues.Count > 0 AndAlso SHObject.AirwayPressure.dataValues.Count > mid Then
                                    If Not SHObject.AirwayPressure.dataValues Is Nothing AndAlso SHObject.AirwayPressure.dataValues.Count > 0 Then
                                        snapShotsTill.AirwayPressure.StoreSnapshotResult(SHObject.AirwayPressure.dataValues(mid), SHObject.AirwayPressure.dataTimeValues(mid), SHObject.AirwayPressure.dataXValues(mid))
                                    End If
                                ElseIf SHObject.AirwayPressure.dataValuesTemp.Count > 0 AndAlso Not SHObject.AirwayPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not SHObject.AirwayPressure.dataValuesTemp Is Nothing AndAlso SHObject.AirwayPressure.dataValuesTemp.Count > 0 AndAlso SHObject.AirwayPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.AirwayPressure.StoreSnapshotResult(SHObject.AirwayPressure.dataValuesTemp(mid), SHObject.AirwayPressure.dataTimeValuesTemp(mid), SHObject.AirwayPressure.dataXValuesTemp(mid))

                                    End If
                                End If
                            Else
                                If SHObject.AirwayPressure.dataValuesTemp.Count > 0 AndAlso Not SHObject.AirwayPressure.dataValuesTemp(mid) = Nothing Then
                                    If Not SHObject.AirwayPressure.dataValuesTemp Is Nothing AndAlso SHObject.AirwayPressure.dataValuesTemp.Count > 0 AndAlso SHObject.AirwayPressure.dataValuesTemp.Count > mid Then

                                        snapShotsTill.AirwayPressure.StoreSnapshotResult(SHObject.AirwayPressure.dataValuesTemp(mid), SHObject.AirwayPressure.dataTimeValuesTemp(mid), SHObject.AirwayPressure.dataXValuesTemp(mid))

                                    End If
                                End If
                            End If

                        Next

                        ' Cleared only after both copies finish, then refilled with the merged
                        ' snapshot alone.
                        snapShotsObj1.Clear()
                        If ElapsedTime > 60 Then
                            snapShotsTill.StartTime = ElapsedTime - 60
                        Else
                            snapShotsTill.StartTime = 0
                        End If

                        snapShotsTill.EndTime = ElapsedTime

                        snapShotsObj1.Add(snapShotsTill, FullScreenView.isAutoTrue)

                    End If
                End If

            End If

            ' Whatever branch ran, the current last item is stamped with the final window.
            ' Example: ElapsedTime 75 gives a window of 15 to 75. These values override any times
            ' set inside the branches.
            If (ElapsedTime >= 60) Then
                snapShotsObj1.LastItem.StartTime = ElapsedTime - 60
                snapShotsObj1.LastItem.EndTime = ElapsedTime

                ' Only the selected port's channel gets SnapShotStartTime and SnapShotEndTime. The
                ' other channels keep their previous values.
                If (ParamsList.PressurePort = CommonPressure.Highpressure) Then
                    snapShotsObj1.LastItem.HighPressure.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.HighPressure.SnapShotEndTime = ElapsedTime
                End If

                If (ParamsList.PressurePort = CommonPressure.Lowpressure) Then
                    snapShotsObj1.LastItem.LowPressure.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.LowPressure.SnapShotEndTime = ElapsedTime
                End If

                If (ParamsList.PressurePort = CommonPressure.AirwayPressure) Then
                    snapShotsObj1.LastItem.AirwayPressure.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.AirwayPressure.SnapShotEndTime = ElapsedTime
                End If
            Else
                ' Under 60 seconds the window starts at 0. Example: ElapsedTime 40 gives a window
                ' of 0 to 40.
                snapShotsObj1.LastItem.StartTime = 0
                snapShotsObj1.LastItem.EndTime = ElapsedTime

                If (ParamsList.PressurePort = CommonPressure.Highpressure) Then
                    snapShotsObj1.LastItem.HighPressure.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.HighPressure.SnapShotEndTime = ElapsedTime
                End If

                If (ParamsList.PressurePort = CommonPressure.Lowpressure) Then
                    snapShotsObj1.LastItem.LowPressure.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.LowPressure.SnapShotEndTime = ElapsedTime
                End If

                If (ParamsList.PressurePort = CommonPressure.AirwayPressure) Then
                    snapShotsObj1.LastItem.AirwayPressure.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.AirwayPressure.SnapShotEndTime = ElapsedTime
                End If
            End If

            ' InitSnapshot takes the end time first and the start time second. Swapping the
            ' arguments would pass a reversed window.
            snapShotsObj1.LastItem.InitSnapshot(snapShotsObj1.LastItem.EndTime, snapShotsObj1.LastItem.StartTime, FullScreenView.isAutoTrue)
            ' Runs after InitSnapshot, so the measurement tables are built from the snapshot just
            ' initialised with its window.
            CreateMeasurementTables()

            ' The same last item is added to snapshotObjtemp and, next, to snapShotsObj. Both
            ' collections receive the same object reference that snapShotsObj1 holds.
            snapshotObjtemp.Add(snapShotsObj1.LastItem, FullScreenView.isAutoTrue)

            snapShotsObj.Add(snapShotsObj1.LastItem, FullScreenView.isAutoTrue)

        Catch ex As GasFlowAnalyzerException

            ' Analyzer-specific failures are logged with their stack trace as Faulty and rethrown
            ' unchanged, so callers still see the original exception.
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, EnumMessageType.Faulty)

            Throw

        Catch ex As COMException

            ' COM failures get the same message and logging, then are rethrown with Throw, which
            ' preserves their original stack.
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, EnumMessageType.Faulty)

            Throw

        Catch ex As Exception

            ' Any other failure, including an index out of range on an empty channel, is logged
            ' the same way and rethrown.
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, EnumMessageType.Faulty)

            Throw

        End Try
    End Sub


End Class
