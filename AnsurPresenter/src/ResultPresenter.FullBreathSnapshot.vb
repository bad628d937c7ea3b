' Keeps a rolling sixty-second window of waveform samples in snapshot form. FullBreathSnapShot
' reads the time of the first flow sample in the last snapshot held by snapShotsObj1 and compares
' it with the wanted window start, which is ElapsedTime minus 60 with a floor of 0. Depending on
' that comparison it re-stamps the snapshot, trims it into a new snapshot, or merges it with the
' entry at index Count - 1 into a new snapshot. Samples for six channels (flow, airway pressure,
' volume, high pressure, low pressure, oxygen) are copied from either the main arrays or the Temp
' arrays. The resulting last item then gets its window bounds, is initialised, measurement tables
' are rebuilt, and it is added to snapshotObjtemp and snapShotsObj, while any exception is logged
' and rethrown.
Imports System.Runtime.InteropServices
Imports Common
Imports AnsurWrapper
Imports PlugInBO

Imports PlugInPresenter
Imports PlugInView
Imports Graph


Partial Public Class ResultPresenter
    Inherits ResultData
#Region "Private Methods"
    ''' <summary>
    ''' Builds or refreshes the latest snapshot so it spans ElapsedTime - 60 to ElapsedTime, or 0 to
    ''' ElapsedTime before a minute has passed. It works only on class state: ElapsedTime,
    ''' snapShotsObj1, snapSHCounter, skey, ParamsList, snapshotObjtemp and snapShotsObj. Every call
    ''' where the last snapshot has flow samples ends by adding the last item to snapshotObjtemp and
    ''' snapShotsObj, so calling it again for the same ElapsedTime adds that item a second time.
    ''' When the last snapshot has no flow samples the method changes nothing.
    ''' </summary>
    Private Sub FullBreathSnapShot()
        Try
            ' Holds the source snapshot taken from snapShotsObj1.LastItem; each of the three
            ' branches reads from it.
            Dim l_snapshotvalues1 As BEWaveformData
            ' The merged result, built only in the branch where the window starts before the last
            ' snapshot's first sample.
            Dim l_snapshotvalues As BEWaveformData
            ' Has two roles: the trimmed result in the branch where the window starts after the
            ' first sample, but the older source snapshot in the merge branch.
            Dim l_snapshotvalues2 As BEWaveformData
            ' First sample index that lies inside the window. It starts at 0, so when no sample
            ' time reaches the window start the scan leaves it at 0 and the copy takes the whole
            ' table.
            Dim j As Integer
            Dim prevSnapStartTime As Double
            Dim k As Double
            Dim m As Double
            ' The wanted window start; compared with k below to choose one of the three branches.
            Dim snapStartTime As Double
            Dim i As Integer
            ' An elapsed time of zero is raised to 1, so the window set below runs from 0 to 1
            ' instead of having zero width.
            If (ElapsedTime = 0) Then
                ElapsedTime = 1
            End If

            ' Every branch below is driven by the flow table's time axis, so without flow samples
            ' there is no first time to compare and the method does nothing at all.
            If (snapShotsObj1.LastItem.FlowTable.Count > 0) Then


                m = snapShotsObj1.LastItem.FlowTable.dataTimeValues(snapShotsObj1.LastItem.FlowTable.dataTimeValues.Count - 1)
                ' Timestamp of the first flow sample. Comparing it with the window start decides
                ' whether the snapshot already starts in the right place, starts too early and
                ' must be trimmed, or starts too late and must be extended from an older snapshot.
                k = snapShotsObj1.LastItem.FlowTable.dataTimeValues(0)
                ' For example ElapsedTime 75 gives a window start of 15, and ElapsedTime 40 gives
                ' 0.
                If ElapsedTime >= 60 Then
                    snapStartTime = ElapsedTime - 60
                    prevSnapStartTime = snapStartTime
                Else
                    snapStartTime = 0
                End If
                ' Exact match: the last snapshot already begins at the window start, for example
                ' ElapsedTime 75 and k 15, so no samples are copied and the same object is only
                ' re-stamped. The test is exact equality on Double values, so a first time of
                ' 15.0000001 takes the trimming branch instead.
                If (snapStartTime = k) Then
                    l_snapshotvalues1 = snapShotsObj1.LastItem
                    ' Clearing and then re-adding the same object leaves snapShotsObj1 holding
                    ' only this one snapshot, now carrying its new start and end times.
                    snapShotsObj1.Clear()
                    ' This test uses > 60 while the one above uses >= 60; at exactly 60 both give
                    ' a start of 0, because 60 - 60 = 0, so the two agree.
                    If ElapsedTime > 60 Then
                        l_snapshotvalues1.StartTime = ElapsedTime - 60
                    Else
                        l_snapshotvalues1.StartTime = 0
                    End If

                    l_snapshotvalues1.EndTime = ElapsedTime
                    ' FullScreenView.isAutoTrue is passed on every Add in this method, to every
                    ' collection.
                    snapShotsObj1.Add(l_snapshotvalues1, FullScreenView.isAutoTrue)
                ElseIf (snapStartTime > k) Then
                    ' Start-too-early case: the snapshot still holds samples older than the
                    ' window, for example ElapsedTime 75 gives start 15 while k is 10, so a
                    ' trimmed copy is built from the first in-window sample onward.
                    l_snapshotvalues1 = snapShotsObj1.LastItem
                    ' Linear scan of the flow times for the first one at or after the window
                    ' start. With times 10, 12.5, 15, 17.5 and a start of 15, j becomes 2. Only
                    ' the flow table is searched, and the same j serves as the start index for all
                    ' six channels.
                    For i = 0 To l_snapshotvalues1.FlowTable.Count - 1

                        If snapStartTime <= l_snapshotvalues1.FlowTable.dataTimeValues(i) Then
                            j = i
                            Exit For
                        End If
                    Next
                    ' The trimmed data goes into a new object; the source snapshot is only read by
                    ' the copy loop below.
                    l_snapshotvalues2 = New BEWaveformData
                    Dim SNapShotNAme As String
                    ' Each new snapshot gets the key "S" followed by the counter value; a counter
                    ' of 3 yields "S3" and leaves the counter at 4. The key is also kept in the
                    ' shared skey field.
                    SNapShotNAme = "S" + CStr(snapSHCounter)
                    skey = SNapShotNAme
                    snapSHCounter = snapSHCounter + 1
                    ' Initialize is called with the new key, ParamsList and the source snapshot
                    ' before any sample is stored into the new snapshot's tables.
                    l_snapshotvalues2.Initialize(skey, ParamsList, l_snapshotvalues1, False)
                    Dim j_count As Integer

                    ' Loop bound is the larger of the flow table's main and Temp counts, for
                    ' example 120 main and 80 Temp samples gives 120. The same bound is used for
                    ' every channel, even though each channel then checks its own counts.
                    If l_snapshotvalues1.FlowTable.dataValues.Count > l_snapshotvalues1.FlowTable.dataValuesTemp.Count Then

                        j_count = l_snapshotvalues1.FlowTable.dataValues.Count
                    Else
                        j_count = l_snapshotvalues1.FlowTable.dataValuesTemp.Count
                    End If
                    ' For each index, each channel takes its main sample when its main array
                    ' reaches that index and otherwise falls back to its Temp array at the same
                    ' index. A channel whose arrays are both shorter than the index stores nothing
                    ' there, so channels in the new snapshot can end up with different lengths.
                    For i = j To j_count - 1
                        ' Value, time and X are copied together as one triple from parallel arrays
                        ' at the same index, so the time and X arrays are read as if they are at
                        ' least as long as the value array they go with.
                        If l_snapshotvalues1.FlowTable.dataValues.Count > 0 AndAlso l_snapshotvalues1.FlowTable.dataValues.Count > i Then
                            If l_snapshotvalues1.FlowTable.dataValues IsNot Nothing AndAlso l_snapshotvalues1.FlowTable.dataValues.Count > 0 Then
                                l_snapshotvalues2.FlowTable.StoreSnapshotResult(l_snapshotvalues1.FlowTable.dataValues(i), l_snapshotvalues1.FlowTable.dataTimeValues(i), l_snapshotvalues1.FlowTable.dataXValues(i))
                            End If
                        ElseIf l_snapshotvalues1.FlowTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.FlowTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.FlowTable.dataValuesTemp.Count > i Then
                            l_snapshotvalues2.FlowTable.StoreSnapshotResult(l_snapshotvalues1.FlowTable.dataValuesTemp(i), l_snapshotvalues1.FlowTable.dataTimeValuesTemp(i), l_snapshotvalues1.FlowTable.dataXValuesTemp(i))
                        End If
                        ' Airway pressure follows the same main-then-Temp rule as flow, checked
                        ' against its own counts.
                        If l_snapshotvalues1.AirwayPressure.dataValues.Count > 0 AndAlso l_snapshotvalues1.AirwayPressure.dataValues.Count > i Then
                            If l_snapshotvalues1.AirwayPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues1.AirwayPressure.dataValues.Count > 0 Then
                                l_snapshotvalues2.AirwayPressure.StoreSnapshotResult(l_snapshotvalues1.AirwayPressure.dataValues(i), l_snapshotvalues1.AirwayPressure.dataTimeValues(i), l_snapshotvalues1.AirwayPressure.dataXValues(i))
                            End If
                        ElseIf l_snapshotvalues1.AirwayPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count > i Then
                            l_snapshotvalues2.AirwayPressure.StoreSnapshotResult(l_snapshotvalues1.AirwayPressure.dataValuesTemp(i), l_snapshotvalues1.AirwayPressure.dataTimeValuesTemp(i), l_snapshotvalues1.AirwayPressure.dataXValuesTemp(i))
                        End If
                        ' Volume follows the same rule, checked against its own counts.
                        If l_snapshotvalues1.VolumeTable.dataValues.Count > 0 AndAlso l_snapshotvalues1.VolumeTable.dataValues.Count > i Then
                            If l_snapshotvalues1.VolumeTable.dataValues IsNot Nothing AndAlso l_snapshotvalues1.VolumeTable.dataValues.Count > 0 Then
                                l_snapshotvalues2.VolumeTable.StoreSnapshotResult(l_snapshotvalues1.VolumeTable.dataValues(i), l_snapshotvalues1.VolumeTable.dataTimeValues(i), l_snapshotvalues1.VolumeTable.dataXValues(i))
                            End If
                        ElseIf l_snapshotvalues1.VolumeTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.VolumeTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.VolumeTable.dataValuesTemp.Count > i Then
                            l_snapshotvalues2.VolumeTable.StoreSnapshotResult(l_snapshotvalues1.VolumeTable.dataValuesTemp(i), l_snapshotvalues1.VolumeTable.dataTimeValuesTemp(i), l_snapshotvalues1.VolumeTable.dataXValuesTemp(i))
                        End If
                        ' High pressure follows the same rule, checked against its own counts.
                        If l_snapshotvalues1.HighPressure.dataValues.Count > 0 AndAlso l_snapshotvalues1.HighPressure.dataValues.Count > i Then
                            If l_snapshotvalues1.HighPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues1.HighPressure.dataValues.Count > 0 Then
                                l_snapshotvalues2.HighPressure.StoreSnapshotResult(l_snapshotvalues1.HighPressure.dataValues(i), l_snapshotvalues1.HighPressure.dataTimeValues(i), l_snapshotvalues1.HighPressure.dataXValues(i))
                            End If
                        ElseIf l_snapshotvalues1.HighPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.HighPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.HighPressure.dataValuesTemp.Count > i Then
                            l_snapshotvalues2.HighPressure.StoreSnapshotResult(l_snapshotvalues1.HighPressure.dataValuesTemp(i), l_snapshotvalues1.HighPressure.dataTimeValuesTemp(i), l_snapshotvalues1.HighPressure.dataXValuesTemp(i))
                        End If
                        ' Low pressure follows the same rule, checked against its own counts.
                        If l_snapshotvalues1.LowPressure.dataValues.Count > 0 AndAlso l_snapshotvalues1.LowPressure.dataValues.Count > i Then
                            If l_snapshotvalues1.LowPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues1.LowPressure.dataValues.Count > 0 Then
                                l_snapshotvalues2.LowPressure.StoreSnapshotResult(l_snapshotvalues1.LowPressure.dataValues(i), l_snapshotvalues1.LowPressure.dataTimeValues(i), l_snapshotvalues1.LowPressure.dataXValues(i))
                            End If
                        ElseIf l_snapshotvalues1.LowPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.LowPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.LowPressure.dataValuesTemp.Count > i Then
                            l_snapshotvalues2.LowPressure.StoreSnapshotResult(l_snapshotvalues1.LowPressure.dataValuesTemp(i), l_snapshotvalues1.LowPressure.dataTimeValuesTemp(i), l_snapshotvalues1.LowPressure.dataXValuesTemp(i))
                        End If
                        ' Oxygen follows the same rule and is the last of the six channels copied
                        ' at this index.
                        If l_snapshotvalues1.OxygenTable.dataValues.Count > 0 AndAlso l_snapshotvalues1.OxygenTable.dataValues.Count > i Then
                            If l_snapshotvalues1.OxygenTable.dataValues IsNot Nothing AndAlso l_snapshotvalues1.OxygenTable.dataValues.Count > 0 Then
                                l_snapshotvalues2.OxygenTable.StoreSnapshotResult(l_snapshotvalues1.OxygenTable.dataValues(i), l_snapshotvalues1.OxygenTable.dataTimeValues(i), l_snapshotvalues1.OxygenTable.dataXValues(i))
                            End If
                        ElseIf l_snapshotvalues1.OxygenTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.OxygenTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.OxygenTable.dataValuesTemp.Count > i Then
                            l_snapshotvalues2.OxygenTable.StoreSnapshotResult(l_snapshotvalues1.OxygenTable.dataValuesTemp(i), l_snapshotvalues1.OxygenTable.dataTimeValuesTemp(i), l_snapshotvalues1.OxygenTable.dataXValuesTemp(i))
                        End If
                    Next


                    ' The window on the trimmed snapshot matches the one computed above, for
                    ' example 15 to 75 for ElapsedTime 75, or 0 to ElapsedTime below a minute.
                    If ElapsedTime > 60 Then
                        l_snapshotvalues2.StartTime = ElapsedTime - 60
                    Else
                        l_snapshotvalues2.StartTime = 0
                    End If
                    l_snapshotvalues2.EndTime = ElapsedTime
                    ' The trimmed snapshot is appended without clearing, unlike the exact-match
                    ' branch, so snapShotsObj1 grows by one entry each time this branch runs.
                    snapShotsObj1.Add(l_snapshotvalues2, FullScreenView.isAutoTrue)
                ElseIf (snapStartTime < k) Then
                    ' Start-too-late case: the last snapshot's first sample comes after the window
                    ' start, for example ElapsedTime 75 with k 20, so the missing stretch from 15
                    ' to 20 is taken from an older snapshot and the last snapshot is appended
                    ' after it.
                    l_snapshotvalues = New BEWaveformData
                    Dim SNapShotNAme As String
                    SNapShotNAme = "S" + CStr(snapSHCounter)
                    skey = SNapShotNAme
                    snapSHCounter = snapSHCounter + 1
                    l_snapshotvalues1 = New BEWaveformData
                    l_snapshotvalues2 = New BEWaveformData
                    l_snapshotvalues1 = snapShotsObj1.LastItem
                    ' The merged snapshot is initialised from the last snapshot, in the same way
                    ' the trimming branch initialises its copy.
                    l_snapshotvalues.Initialize(skey, ParamsList, l_snapshotvalues1, False)


                    ' A merge needs a second snapshot, so with one entry nothing new is built here
                    ' and control falls through to re-stamping the existing last item.
                    If snapShotsObj1.Count > 1 Then
                        ' The older source is the entry at index Count - 1 of the snapShots list.
                        l_snapshotvalues2 = snapShotsObj1.snapShots(snapShotsObj1.Count - 1)

                        ' Same first-in-window search as in the trimming branch, but over the
                        ' older snapshot's flow times; j stays 0 if no time reaches the window
                        ' start.
                        For I = 0 To l_snapshotvalues2.FlowTable.Count - 1

                            If snapStartTime <= l_snapshotvalues2.FlowTable.dataTimeValues(I) Then
                                j = I
                                Exit For
                            End If
                        Next

                        ' The bound for the older slice comes from the older snapshot's flow
                        ' table, the larger of its main and Temp counts.
                        If l_snapshotvalues2.FlowTable.dataValues.Count > l_snapshotvalues2.FlowTable.dataValuesTemp.Count Then
                            count = l_snapshotvalues2.FlowTable.dataValues.Count
                        Else
                            count = l_snapshotvalues2.FlowTable.dataValuesTemp.Count
                        End If
                        For I = j To count - 1
                            ' Unlike the trimming branch, each channel here first compares its own
                            ' main and Temp counts. When main is longer it reads main, with a Temp
                            ' fallback for indexes past it; otherwise it reads only Temp. A flow
                            ' table with 50 main and 70 Temp samples is therefore read entirely
                            ' from Temp.
                            If l_snapshotvalues2.FlowTable.dataValues.Count > l_snapshotvalues2.FlowTable.dataValuesTemp.Count Then
                                If l_snapshotvalues2.FlowTable.dataValues.Count > 0 AndAlso l_snapshotvalues2.FlowTable.dataValues.Count > I Then
                                    If l_snapshotvalues2.FlowTable.dataValues IsNot Nothing AndAlso l_snapshotvalues2.FlowTable.dataValues.Count > 0 Then
                                        l_snapshotvalues.FlowTable.StoreSnapshotResult(l_snapshotvalues2.FlowTable.dataValues(I), l_snapshotvalues2.FlowTable.dataTimeValues(I), l_snapshotvalues2.FlowTable.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues2.FlowTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.FlowTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.FlowTable.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.FlowTable.StoreSnapshotResult(l_snapshotvalues2.FlowTable.dataValuesTemp(I), l_snapshotvalues2.FlowTable.dataTimeValuesTemp(I), l_snapshotvalues2.FlowTable.dataXValuesTemp(I))
                                End If
                            Else
                                ' Temp-only path: indexes at or past the Temp count are skipped,
                                ' so nothing is stored for them.
                                If l_snapshotvalues2.FlowTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.FlowTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.FlowTable.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.FlowTable.StoreSnapshotResult(l_snapshotvalues2.FlowTable.dataValuesTemp(I), l_snapshotvalues2.FlowTable.dataTimeValuesTemp(I), l_snapshotvalues2.FlowTable.dataXValuesTemp(I))
                                End If
                            End If
                            ' Airway pressure repeats the flow choice using its own counts, so it
                            ' may read a different array than flow does at the same index.
                            If l_snapshotvalues2.AirwayPressure.dataValues.Count > l_snapshotvalues2.AirwayPressure.dataValuesTemp.Count Then


                                If l_snapshotvalues2.AirwayPressure.dataValues.Count > 0 AndAlso l_snapshotvalues2.AirwayPressure.dataValues.Count > I Then
                                    If l_snapshotvalues2.AirwayPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues2.AirwayPressure.dataValues.Count > 0 Then
                                        l_snapshotvalues.AirwayPressure.StoreSnapshotResult(l_snapshotvalues2.AirwayPressure.dataValues(I), l_snapshotvalues2.AirwayPressure.dataTimeValues(I), l_snapshotvalues2.AirwayPressure.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues2.AirwayPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.AirwayPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.AirwayPressure.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.AirwayPressure.StoreSnapshotResult(l_snapshotvalues2.AirwayPressure.dataValuesTemp(I), l_snapshotvalues2.AirwayPressure.dataTimeValuesTemp(I), l_snapshotvalues2.AirwayPressure.dataXValuesTemp(I))
                                End If
                            Else
                                If l_snapshotvalues2.AirwayPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.AirwayPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.AirwayPressure.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.AirwayPressure.StoreSnapshotResult(l_snapshotvalues2.AirwayPressure.dataValuesTemp(I), l_snapshotvalues2.AirwayPressure.dataTimeValuesTemp(I), l_snapshotvalues2.AirwayPressure.dataXValuesTemp(I))
                                End If
                            End If
                            ' Volume repeats the same per-channel choice between main and Temp.
                            If l_snapshotvalues2.VolumeTable.dataValues.Count > l_snapshotvalues2.VolumeTable.dataValuesTemp.Count Then

                                If l_snapshotvalues2.VolumeTable.dataValues.Count > 0 AndAlso l_snapshotvalues2.VolumeTable.dataValues.Count > I Then
                                    If l_snapshotvalues2.VolumeTable.dataValues IsNot Nothing AndAlso l_snapshotvalues2.VolumeTable.dataValues.Count > 0 Then
                                        l_snapshotvalues.VolumeTable.StoreSnapshotResult(l_snapshotvalues2.VolumeTable.dataValues(I), l_snapshotvalues2.VolumeTable.dataTimeValues(I), l_snapshotvalues2.VolumeTable.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues2.VolumeTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.VolumeTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.VolumeTable.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.VolumeTable.StoreSnapshotResult(l_snapshotvalues2.VolumeTable.dataValuesTemp(I), l_snapshotvalues2.VolumeTable.dataTimeValuesTemp(I), l_snapshotvalues2.VolumeTable.dataXValuesTemp(I))
                                End If
                            Else
                                If l_snapshotvalues2.VolumeTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.VolumeTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.VolumeTable.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.VolumeTable.StoreSnapshotResult(l_snapshotvalues2.VolumeTable.dataValuesTemp(I), l_snapshotvalues2.VolumeTable.dataTimeValuesTemp(I), l_snapshotvalues2.VolumeTable.dataXValuesTemp(I))
                                End If
                            End If
                            ' High pressure repeats the same per-channel choice between main and
                            ' Temp.
                            If l_snapshotvalues2.HighPressure.dataValues.Count > l_snapshotvalues2.HighPressure.dataValuesTemp.Count Then

                                If l_snapshotvalues2.HighPressure.dataValues.Count > 0 AndAlso l_snapshotvalues2.HighPressure.dataValues.Count > I Then
                                    If l_snapshotvalues2.HighPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues2.HighPressure.dataValues.Count > 0 Then
                                        l_snapshotvalues.HighPressure.StoreSnapshotResult(l_snapshotvalues2.HighPressure.dataValues(I), l_snapshotvalues2.HighPressure.dataTimeValues(I), l_snapshotvalues2.HighPressure.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues2.HighPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.HighPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.HighPressure.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.HighPressure.StoreSnapshotResult(l_snapshotvalues2.HighPressure.dataValuesTemp(I), l_snapshotvalues2.HighPressure.dataTimeValuesTemp(I), l_snapshotvalues2.HighPressure.dataXValuesTemp(I))
                                End If
                            Else
                                If l_snapshotvalues2.HighPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.HighPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.HighPressure.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.HighPressure.StoreSnapshotResult(l_snapshotvalues2.HighPressure.dataValuesTemp(I), l_snapshotvalues2.HighPressure.dataTimeValuesTemp(I), l_snapshotvalues2.HighPressure.dataXValuesTemp(I))
                                End If
                            End If
                            ' Low pressure repeats the same per-channel choice between main and
                            ' Temp.
                            If l_snapshotvalues2.LowPressure.dataValues.Count > l_snapshotvalues2.LowPressure.dataValuesTemp.Count Then
                                If l_snapshotvalues2.LowPressure.dataValues.Count > 0 AndAlso l_snapshotvalues2.LowPressure.dataValues.Count > I Then
                                    If l_snapshotvalues2.LowPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues2.LowPressure.dataValues.Count > 0 Then
                                        l_snapshotvalues.LowPressure.StoreSnapshotResult(l_snapshotvalues2.LowPressure.dataValues(I), l_snapshotvalues2.LowPressure.dataTimeValues(I), l_snapshotvalues2.LowPressure.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues2.LowPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.LowPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.LowPressure.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.LowPressure.StoreSnapshotResult(l_snapshotvalues2.LowPressure.dataValuesTemp(I), l_snapshotvalues2.LowPressure.dataTimeValuesTemp(I), l_snapshotvalues2.LowPressure.dataXValuesTemp(I))
                                End If
                            Else
                                If l_snapshotvalues2.LowPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.LowPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.LowPressure.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.LowPressure.StoreSnapshotResult(l_snapshotvalues2.LowPressure.dataValuesTemp(I), l_snapshotvalues2.LowPressure.dataTimeValuesTemp(I), l_snapshotvalues2.LowPressure.dataXValuesTemp(I))
                                End If
                            End If


                            ' Oxygen repeats the same per-channel choice and finishes the older
                            ' slice for this index.
                            If l_snapshotvalues2.OxygenTable.dataValues.Count > l_snapshotvalues2.OxygenTable.dataValuesTemp.Count Then

                                If l_snapshotvalues2.OxygenTable.dataValues.Count > 0 AndAlso l_snapshotvalues2.OxygenTable.dataValues.Count > I Then
                                    If l_snapshotvalues2.OxygenTable.dataValues IsNot Nothing AndAlso l_snapshotvalues2.OxygenTable.dataValues.Count > 0 Then
                                        l_snapshotvalues.OxygenTable.StoreSnapshotResult(l_snapshotvalues2.OxygenTable.dataValues(I), l_snapshotvalues2.OxygenTable.dataTimeValues(I), l_snapshotvalues2.OxygenTable.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues2.OxygenTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.OxygenTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.OxygenTable.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.OxygenTable.StoreSnapshotResult(l_snapshotvalues2.OxygenTable.dataValuesTemp(I), l_snapshotvalues2.OxygenTable.dataTimeValuesTemp(I), l_snapshotvalues2.OxygenTable.dataXValuesTemp(I))
                                End If
                            Else
                                If l_snapshotvalues2.OxygenTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues2.OxygenTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues2.OxygenTable.dataValuesTemp.Count > I Then
                                    l_snapshotvalues.OxygenTable.StoreSnapshotResult(l_snapshotvalues2.OxygenTable.dataValuesTemp(I), l_snapshotvalues2.OxygenTable.dataTimeValuesTemp(I), l_snapshotvalues2.OxygenTable.dataXValuesTemp(I))
                                End If
                            End If
                        Next


                        ' Second pass appends the whole last snapshot after the older slice,
                        ' bounded by the last snapshot's own flow counts. Running it after the
                        ' first loop puts the older samples first and the newer ones after them in
                        ' each merged table.
                        If l_snapshotvalues1.FlowTable.dataValues.Count > l_snapshotvalues1.FlowTable.dataValuesTemp.Count Then

                            count = l_snapshotvalues1.FlowTable.dataValues.Count
                        Else
                            count = l_snapshotvalues1.FlowTable.dataValuesTemp.Count
                        End If
                        ' Starts at 0 rather than j, because every sample of the last snapshot
                        ' lies at or after k, which is already later than the window start.
                        For I = 0 To count - 1


                            ' Same main-or-Temp choice as above, with one more rule: a Temp sample
                            ' whose value is exactly 0 is not copied. Temp values 0.4, 0, 0.7
                            ' store only the first and third. Main samples are copied whatever
                            ' their value.
                            If l_snapshotvalues1.FlowTable.dataValues.Count > l_snapshotvalues1.FlowTable.dataValuesTemp.Count Then


                                If l_snapshotvalues1.FlowTable.dataValues.Count > 0 AndAlso l_snapshotvalues1.FlowTable.dataValues.Count > I Then
                                    If l_snapshotvalues1.FlowTable.dataValues IsNot Nothing AndAlso l_snapshotvalues1.FlowTable.dataValues.Count > 0 Then
                                        l_snapshotvalues.FlowTable.StoreSnapshotResult(l_snapshotvalues1.FlowTable.dataValues(I), l_snapshotvalues1.FlowTable.dataTimeValues(I), l_snapshotvalues1.FlowTable.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues1.FlowTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.FlowTable.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.FlowTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.FlowTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.FlowTable.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.FlowTable.StoreSnapshotResult(l_snapshotvalues1.FlowTable.dataValuesTemp(I), l_snapshotvalues1.FlowTable.dataTimeValuesTemp(I), l_snapshotvalues1.FlowTable.dataXValuesTemp(I))
                                    End If
                                End If
                            Else
                                ' Temp-only path with the same rule that zero-valued Temp samples
                                ' are left out.
                                If l_snapshotvalues1.FlowTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.FlowTable.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.FlowTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.FlowTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.FlowTable.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.FlowTable.StoreSnapshotResult(l_snapshotvalues1.FlowTable.dataValuesTemp(I), l_snapshotvalues1.FlowTable.dataTimeValuesTemp(I), l_snapshotvalues1.FlowTable.dataXValuesTemp(I))
                                    End If
                                End If
                            End If

                            ' Airway pressure from the last snapshot, with the same main-or-Temp
                            ' choice and zero-skipping for Temp values.
                            If l_snapshotvalues1.AirwayPressure.dataValues.Count > l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count Then

                                If l_snapshotvalues1.AirwayPressure.dataValues.Count > 0 AndAlso l_snapshotvalues1.AirwayPressure.dataValues.Count > I Then
                                    If l_snapshotvalues1.AirwayPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues1.AirwayPressure.dataValues.Count > 0 Then
                                        l_snapshotvalues.AirwayPressure.StoreSnapshotResult(l_snapshotvalues1.AirwayPressure.dataValues(I), l_snapshotvalues1.AirwayPressure.dataTimeValues(I), l_snapshotvalues1.AirwayPressure.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.AirwayPressure.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.AirwayPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.AirwayPressure.StoreSnapshotResult(l_snapshotvalues1.AirwayPressure.dataValuesTemp(I), l_snapshotvalues1.AirwayPressure.dataTimeValuesTemp(I), l_snapshotvalues1.AirwayPressure.dataXValuesTemp(I))
                                    End If
                                End If
                            Else
                                If l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.AirwayPressure.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.AirwayPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.AirwayPressure.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.AirwayPressure.StoreSnapshotResult(l_snapshotvalues1.AirwayPressure.dataValuesTemp(I), l_snapshotvalues1.AirwayPressure.dataTimeValuesTemp(I), l_snapshotvalues1.AirwayPressure.dataXValuesTemp(I))
                                    End If
                                End If
                            End If


                            ' Volume from the last snapshot, with the same main-or-Temp choice and
                            ' zero-skipping.
                            If l_snapshotvalues1.VolumeTable.dataValues.Count > l_snapshotvalues1.VolumeTable.dataValuesTemp.Count Then

                                If l_snapshotvalues1.VolumeTable.dataValues.Count > 0 AndAlso l_snapshotvalues1.VolumeTable.dataValues.Count > I Then
                                    If l_snapshotvalues1.VolumeTable.dataValues IsNot Nothing AndAlso l_snapshotvalues1.VolumeTable.dataValues.Count > 0 Then
                                        l_snapshotvalues.VolumeTable.StoreSnapshotResult(l_snapshotvalues1.VolumeTable.dataValues(I), l_snapshotvalues1.VolumeTable.dataTimeValues(I), l_snapshotvalues1.VolumeTable.dataXValues(I))
                                    End If

                                ElseIf l_snapshotvalues1.VolumeTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.VolumeTable.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.VolumeTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.VolumeTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.VolumeTable.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.VolumeTable.StoreSnapshotResult(l_snapshotvalues1.VolumeTable.dataValuesTemp(I), l_snapshotvalues1.VolumeTable.dataTimeValuesTemp(I), l_snapshotvalues1.VolumeTable.dataXValuesTemp(I))
                                    End If

                                End If
                            Else

                                If l_snapshotvalues1.VolumeTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.VolumeTable.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.VolumeTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.VolumeTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.VolumeTable.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.VolumeTable.StoreSnapshotResult(l_snapshotvalues1.VolumeTable.dataValuesTemp(I), l_snapshotvalues1.VolumeTable.dataTimeValuesTemp(I), l_snapshotvalues1.VolumeTable.dataXValuesTemp(I))
                                    End If

                                End If
                            End If

                            ' High pressure from the last snapshot, with the same main-or-Temp
                            ' choice and zero-skipping.
                            If l_snapshotvalues1.HighPressure.dataValues.Count > l_snapshotvalues1.HighPressure.dataValuesTemp.Count Then

                                If l_snapshotvalues1.HighPressure.dataValues.Count > 0 AndAlso l_snapshotvalues1.HighPressure.dataValues.Count > I Then
                                    If l_snapshotvalues1.HighPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues1.HighPressure.dataValues.Count > 0 Then
                                        l_snapshotvalues.HighPressure.StoreSnapshotResult(l_snapshotvalues1.HighPressure.dataValues(I), l_snapshotvalues1.HighPressure.dataTimeValues(I), l_snapshotvalues1.HighPressure.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues1.HighPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.HighPressure.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.HighPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.HighPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.HighPressure.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.HighPressure.StoreSnapshotResult(l_snapshotvalues1.HighPressure.dataValuesTemp(I), l_snapshotvalues1.HighPressure.dataTimeValuesTemp(I), l_snapshotvalues1.HighPressure.dataXValuesTemp(I))
                                    End If
                                End If
                            Else
                                If l_snapshotvalues1.HighPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.HighPressure.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.HighPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.HighPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.HighPressure.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.HighPressure.StoreSnapshotResult(l_snapshotvalues1.HighPressure.dataValuesTemp(I), l_snapshotvalues1.HighPressure.dataTimeValuesTemp(I), l_snapshotvalues1.HighPressure.dataXValuesTemp(I))
                                    End If
                                End If
                            End If

                            ' Low pressure from the last snapshot, with the same main-or-Temp
                            ' choice and zero-skipping.
                            If l_snapshotvalues1.LowPressure.dataValues.Count > l_snapshotvalues1.LowPressure.dataValuesTemp.Count Then

                                If l_snapshotvalues1.LowPressure.dataValues.Count > 0 AndAlso l_snapshotvalues1.LowPressure.dataValues.Count > I Then
                                    If l_snapshotvalues1.LowPressure.dataValues IsNot Nothing AndAlso l_snapshotvalues1.LowPressure.dataValues.Count > 0 Then
                                        l_snapshotvalues.LowPressure.StoreSnapshotResult(l_snapshotvalues1.LowPressure.dataValues(I), l_snapshotvalues1.LowPressure.dataTimeValues(I), l_snapshotvalues1.LowPressure.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues1.LowPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.LowPressure.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.LowPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.LowPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.LowPressure.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.LowPressure.StoreSnapshotResult(l_snapshotvalues1.LowPressure.dataValuesTemp(I), l_snapshotvalues1.LowPressure.dataTimeValuesTemp(I), l_snapshotvalues1.LowPressure.dataXValuesTemp(I))
                                    End If
                                End If
                            Else
                                If l_snapshotvalues1.LowPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.LowPressure.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.LowPressure.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.LowPressure.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.LowPressure.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.LowPressure.StoreSnapshotResult(l_snapshotvalues1.LowPressure.dataValuesTemp(I), l_snapshotvalues1.LowPressure.dataTimeValuesTemp(I), l_snapshotvalues1.LowPressure.dataXValuesTemp(I))
                                    End If
                                End If
                            End If


                            ' Oxygen from the last snapshot, the final channel of the merge, with
                            ' the same main-or-Temp choice and zero-skipping.
                            If l_snapshotvalues1.OxygenTable.dataValues.Count > l_snapshotvalues1.OxygenTable.dataValuesTemp.Count Then

                                If l_snapshotvalues1.OxygenTable.dataValues.Count > 0 AndAlso l_snapshotvalues1.OxygenTable.dataValues.Count > I Then
                                    If l_snapshotvalues1.OxygenTable.dataValues IsNot Nothing AndAlso l_snapshotvalues1.OxygenTable.dataValues.Count > 0 Then
                                        l_snapshotvalues.OxygenTable.StoreSnapshotResult(l_snapshotvalues1.OxygenTable.dataValues(I), l_snapshotvalues1.OxygenTable.dataTimeValues(I), l_snapshotvalues1.OxygenTable.dataXValues(I))
                                    End If
                                ElseIf l_snapshotvalues1.OxygenTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.OxygenTable.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.OxygenTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.OxygenTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.OxygenTable.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.OxygenTable.StoreSnapshotResult(l_snapshotvalues1.OxygenTable.dataValuesTemp(I), l_snapshotvalues1.OxygenTable.dataTimeValuesTemp(I), l_snapshotvalues1.OxygenTable.dataXValuesTemp(I))
                                    End If
                                End If


                            Else

                                If l_snapshotvalues1.OxygenTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.OxygenTable.dataValuesTemp(I) <> 0 Then
                                    If l_snapshotvalues1.OxygenTable.dataValuesTemp IsNot Nothing AndAlso l_snapshotvalues1.OxygenTable.dataValuesTemp.Count > 0 AndAlso l_snapshotvalues1.OxygenTable.dataValuesTemp.Count > I Then
                                        l_snapshotvalues.OxygenTable.StoreSnapshotResult(l_snapshotvalues1.OxygenTable.dataValuesTemp(I), l_snapshotvalues1.OxygenTable.dataTimeValuesTemp(I), l_snapshotvalues1.OxygenTable.dataXValuesTemp(I))
                                    End If
                                End If
                            End If
                        Next

                        ' The window on the merged snapshot uses the same start and end rule as
                        ' the other two branches.
                        If ElapsedTime > 60 Then
                            l_snapshotvalues.StartTime = ElapsedTime - 60
                        Else
                            l_snapshotvalues.StartTime = 0
                        End If
                        l_snapshotvalues.EndTime = ElapsedTime
                        ' The merged snapshot is appended, so snapShotsObj1 keeps its earlier
                        ' entries and gains this one.
                        snapShotsObj1.Add(l_snapshotvalues, FullScreenView.isAutoTrue)

                    End If
                End If
                ' Re-stamps whichever entry LastItem now returns, whichever branch ran or if none
                ' added anything. The snapshot and each of its six tables all get the same bounds;
                ' ElapsedTime 75 writes 15 and 75 to all of them.
                If ElapsedTime >= 60 Then
                    snapShotsObj1.LastItem.StartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.EndTime = ElapsedTime
                    ' Each table keeps its own start and end, so a channel added to the snapshot
                    ' would also need its bounds set here and in the branch below.
                    snapShotsObj1.LastItem.FlowTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.FlowTable.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.AirwayPressure.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.AirwayPressure.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.VolumeTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.VolumeTable.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.HighPressure.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.HighPressure.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.LowPressure.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.LowPressure.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.OxygenTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.OxygenTable.SnapShotStartTime = ElapsedTime - 60
                Else
                    ' Before a minute has passed the window is anchored at 0 for the snapshot and
                    ' all six tables; ElapsedTime 40 gives 0 to 40.
                    snapShotsObj1.LastItem.StartTime = 0
                    snapShotsObj1.LastItem.EndTime = ElapsedTime

                    snapShotsObj1.LastItem.FlowTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.FlowTable.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.AirwayPressure.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.AirwayPressure.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.VolumeTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.VolumeTable.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.HighPressure.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.HighPressure.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.LowPressure.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.LowPressure.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.OxygenTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.OxygenTable.SnapShotStartTime = 0

                End If
                ' InitSnapshot takes the end time first and the start time second, and runs only
                ' after all table bounds above are set.
                snapShotsObj1.LastItem.InitSnapshot(snapShotsObj1.LastItem.EndTime, snapShotsObj1.LastItem.StartTime, FullScreenView.isAutoTrue)
                ' Measurement tables are rebuilt after the last item has its final window and
                ' before that item is added to the output collections.
                CreateMeasurementTables()
                ' The same LastItem object goes into both snapshotObjtemp and snapShotsObj on
                ' every call that gets this far, so repeated calls add it again.
                snapshotObjtemp.Add(snapShotsObj1.LastItem, FullScreenView.isAutoTrue)
                snapShotsObj.Add(snapShotsObj1.LastItem, FullScreenView.isAutoTrue)
            End If
        Catch ex As GasFlowAnalyzerException
            ' All three handlers log the same message with the stack trace, then rethrow with a
            ' bare Throw, which keeps the original stack trace; the caller still has to handle the
            ' exception.
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            ' COMException, from System.Runtime.InteropServices, is caught on its own but handled
            ' exactly like the other two cases.
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            ' Any other exception is logged the same way and rethrown, so no failure is swallowed
            ' here.
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


#End Region

End Class
