' Keeps a rolling 60-second snapshot of continuous-flow data and time ranges for record-option
' entries for the result presenter, and defines a holder class for per-channel record arrays.
' ContinuousFlowSnapShot reads the last item of snapShotsObj1 and reuses, trims or joins it so its
' window runs from ElapsedTime - 60 (or 0) to ElapsedTime. It then runs CreateMeasurementTables
' and registers that last item in snapshotObjtemp and snapShotsObj. StartRecordOption takes the
' time range of waveformRecordDataObj from the channel that matches testElementId and adds it to
' RecordOptionObj. If the range equals the previous entry it removes it again and sets
' isRecordOptionExistsValue. RecordStorageParameters holds fixed-size arrays for each channel and
' reports a graph type from its waveform state.
Imports System.Runtime.InteropServices
Imports Common
Imports PlugInView
Imports PlugInDTO
Imports Graph
Partial Public Class ResultPresenter
    Inherits AnsurWrapper.ResultData


    ''' <summary>
    ''' Builds the snapshot for the latest 60 seconds of continuous-flow data. The window start is
    ''' ElapsedTime - 60, or 0, and it is compared with the first time in the last snapshot's flow
    ''' table. If they are equal the last snapshot is reused, if the window starts later it is
    ''' trimmed, and if it starts earlier it is joined with the snapshot before it. Whatever ends up
    ''' as LastItem is then re-timed, initialised and added to the outer collections. Any exception
    ''' is logged and rethrown.
    ''' </summary>
    Private Sub ContinuousFlowSnapShot()
        Dim waveformDataSHObj As BEWaveformData, waveformDataSHObj1 As BEWaveformData, waveformDataSHObj2 As BEWaveformData
        Dim i As Integer, num2 As Double, startIndex As Integer
        Dim startTime As Double, startTime1 As Double, endTime As Double
        Dim endIndex As Integer
        Try

            ' A zero elapsed time is raised to 1, so the window written to the snapshot spans at
            ' least 0 to 1.
            If ElapsedTime = 0 Then
                ElapsedTime = 1
            End If
            ' With an empty flow table nothing happens: no snapshot is added, no times change and
            ' every collection is left as it was.
            If snapShotsObj1.LastItem.FlowTable.Count > 0 Then


                endTime = snapShotsObj1.LastItem.FlowTable.dataTimeValues(snapShotsObj1.LastItem.FlowTable.dataTimeValues.Count - 1)
                ' startTime1 is the oldest sample time held by the last snapshot; comparing it
                ' with the window start picks one of the three cases below.
                startTime1 = snapShotsObj1.LastItem.FlowTable.dataTimeValues(0)
                ' Example: ElapsedTime 90 gives a window start of 30, while ElapsedTime 45 gives
                ' 0, so the first minute always starts at zero.
                If ElapsedTime >= 60 Then
                    startTime = ElapsedTime - 60
                    num2 = startTime
                Else
                    startTime = 0
                End If
                ' Equal case: the last snapshot already starts at the window start, so it is not
                ' copied. The collection is cleared and the same object is re-added with new start
                ' and end times, leaving it as the only item.
                If startTime = startTime1 Then
                    waveformDataSHObj = snapShotsObj1.LastItem
                    snapShotsObj1.Clear()
                    ' At exactly 60 both branches give 0, so this > test and the >= test above
                    ' lead to the same start.
                    If ElapsedTime > 60 Then
                        waveformDataSHObj.StartTime = ElapsedTime - 60
                    Else
                        waveformDataSHObj.StartTime = 0
                    End If
                    waveformDataSHObj.EndTime = ElapsedTime
                    snapShotsObj1.Add(waveformDataSHObj, FullScreenView.isAutoTrue)


                ElseIf startTime > startTime1 Then
                    ' Later case: the last snapshot holds samples older than the window start, so
                    ' the samples from the window start onward are copied into a new snapshot.
                    waveformDataSHObj = snapShotsObj1.LastItem

                    'Calculated Flow and Oxygen First Result for Each 60 sec for Each Iteration
                    For i = 0 To waveformDataSHObj.FlowTable.Count - 1
                        ' Finds the first sample at or after the window start. For example,
                        ' samples every second from 0 to 90 with a start of 30 give startIndex 30.
                        ' If no sample qualifies, startIndex keeps its initial 0 and the copy
                        ' begins at the first sample.
                        If startTime <= waveformDataSHObj.FlowTable.dataTimeValues(i) Then
                            startIndex = i
                            Exit For
                        End If
                    Next i

                    waveformDataSHObj1 = New BEWaveformData()
                    ' skey and snapSHCounter belong to the object, so each new snapshot gets the
                    ' key "S" followed by the counter, and the counter keeps rising across calls.
                    skey = "S" & CStr(snapSHCounter)
                    snapSHCounter += 1
                    ' The new snapshot is initialised from the last one, with ParamsList and
                    ' False, before any samples are stored into its tables.
                    waveformDataSHObj1.Initialize(skey, ParamsList, waveformDataSHObj, False)
                    ' The copy runs up to the longer of the committed and Temp lists, so samples
                    ' found only in the Temp list are not cut off; 40 values and 55 Temp values
                    ' give an endIndex of 55.
                    If waveformDataSHObj.FlowTable.dataValues.Count > waveformDataSHObj.FlowTable.dataValuesTemp.Count Then
                        endIndex = waveformDataSHObj.FlowTable.dataValues.Count
                    Else
                        endIndex = waveformDataSHObj.FlowTable.dataValuesTemp.Count
                    End If

                    For i = startIndex To endIndex - 1
                        ' At each index the committed value is preferred, and the Temp value is
                        ' used only where the committed list is too short; an index that neither
                        ' list reaches is skipped. Oxygen uses the same index i, so it follows the
                        ' flow table's positions.
                        If waveformDataSHObj.FlowTable.dataValues.Count > 0 AndAlso waveformDataSHObj.FlowTable.dataValues.Count > i Then
                            If waveformDataSHObj.FlowTable.dataValues IsNot Nothing AndAlso waveformDataSHObj.FlowTable.dataValues.Count > 0 Then
                                waveformDataSHObj1.FlowTable.StoreSnapshotResult(waveformDataSHObj.FlowTable.dataValues(i), waveformDataSHObj.FlowTable.dataTimeValues(i), waveformDataSHObj.FlowTable.dataXValues(i))
                            End If
                        ElseIf waveformDataSHObj.FlowTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj.FlowTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj.FlowTable.dataValuesTemp.Count > i Then
                            waveformDataSHObj1.FlowTable.StoreSnapshotResult(waveformDataSHObj.FlowTable.dataValuesTemp(i), waveformDataSHObj.FlowTable.dataTimeValuesTemp(i), waveformDataSHObj.FlowTable.dataXValuesTemp(i))
                        End If
                        If waveformDataSHObj.OxygenTable.dataValues.Count > 0 AndAlso waveformDataSHObj.OxygenTable.dataValues.Count > i Then
                            If waveformDataSHObj.OxygenTable.dataValues IsNot Nothing AndAlso waveformDataSHObj.OxygenTable.dataValues.Count > 0 Then
                                waveformDataSHObj1.OxygenTable.StoreSnapshotResult(waveformDataSHObj.OxygenTable.dataValues(i), waveformDataSHObj.OxygenTable.dataTimeValues(i), waveformDataSHObj.OxygenTable.dataXValues(i))
                            End If
                        ElseIf waveformDataSHObj.OxygenTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj.OxygenTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj.OxygenTable.dataValuesTemp.Count > i Then
                            waveformDataSHObj1.OxygenTable.StoreSnapshotResult(waveformDataSHObj.OxygenTable.dataValuesTemp(i), waveformDataSHObj.OxygenTable.dataTimeValuesTemp(i), waveformDataSHObj.OxygenTable.dataXValuesTemp(i))
                        End If
                    Next i

                    ' The new snapshot gets the window times before it is added, and from then on
                    ' it is the new LastItem.
                    If ElapsedTime > 60 Then
                        waveformDataSHObj1.StartTime = ElapsedTime - 60
                    Else
                        waveformDataSHObj1.StartTime = 0
                    End If
                    waveformDataSHObj1.EndTime = ElapsedTime
                    snapShotsObj1.Add(waveformDataSHObj1, FullScreenView.isAutoTrue)

                ElseIf startTime < startTime1 Then
                    ' Earlier case: the last snapshot starts after the window start, so older
                    ' samples are needed. A new snapshot is built from the tail of the item at
                    ' position Count - 1 of snapShots, followed by the samples of the last
                    ' snapshot.
                    waveformDataSHObj2 = New BEWaveformData()
                    skey = "S" & CStr(snapSHCounter)
                    snapSHCounter += 1
                    waveformDataSHObj = New BEWaveformData()
                    waveformDataSHObj1 = New BEWaveformData()
                    waveformDataSHObj = snapShotsObj1.LastItem
                    ' The new snapshot is initialised from the last item, which also supplies the
                    ' second half of its samples.
                    waveformDataSHObj2.Initialize(skey, ParamsList, waveformDataSHObj, False)

                    'Calculated Flow and Oxygen First Result for Each 60 sec for Each Iteration
                    If snapShotsObj1.Count > 1 Then
                        ' count is not declared in this method, so setting it here and below
                        ' changes a value the object keeps after the call.
                        waveformDataSHObj1 = DirectCast(snapShotsObj1.snapShots(snapShotsObj1.Count - 1), BEWaveformData)
                        For i = 0 To waveformDataSHObj1.FlowTable.Count - 1
                            ' This is the same search as in the later case: the first sample at or
                            ' after the window start, or 0 if none qualifies.
                            If startTime <= waveformDataSHObj1.FlowTable.dataTimeValues(i) Then
                                startIndex = i
                                Exit For
                            End If
                        Next i

                        If waveformDataSHObj1.FlowTable.dataValues.Count > waveformDataSHObj1.FlowTable.dataValuesTemp.Count Then
                            count = waveformDataSHObj1.FlowTable.dataValues.Count
                        Else
                            count = waveformDataSHObj1.FlowTable.dataValuesTemp.Count
                        End If

                        For i = startIndex To count - 1
                            ' Unlike the later case, flow values are chosen by list size here.
                            ' When the Temp list is at least as long, only Temp values are copied,
                            ' even at indexes where a committed value exists.
                            If waveformDataSHObj1.FlowTable.dataValues.Count > waveformDataSHObj1.FlowTable.dataValuesTemp.Count Then
                                If waveformDataSHObj1.FlowTable.dataValues.Count > 0 AndAlso waveformDataSHObj1.FlowTable.dataValues.Count > i Then
                                    If waveformDataSHObj1.FlowTable.dataValues IsNot Nothing AndAlso waveformDataSHObj1.FlowTable.dataValues.Count > 0 Then
                                        waveformDataSHObj2.FlowTable.StoreSnapshotResult(waveformDataSHObj1.FlowTable.dataValues(i), waveformDataSHObj1.FlowTable.dataTimeValues(i), waveformDataSHObj1.FlowTable.dataXValues(i))
                                    End If
                                ElseIf waveformDataSHObj1.FlowTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj1.FlowTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj1.FlowTable.dataValuesTemp.Count > i Then
                                    waveformDataSHObj2.FlowTable.StoreSnapshotResult(waveformDataSHObj1.FlowTable.dataValuesTemp(i), waveformDataSHObj1.FlowTable.dataTimeValuesTemp(i), waveformDataSHObj1.FlowTable.dataXValuesTemp(i))
                                End If
                            Else
                                If waveformDataSHObj1.FlowTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj1.FlowTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj1.FlowTable.dataValuesTemp.Count > i Then
                                    waveformDataSHObj2.FlowTable.StoreSnapshotResult(waveformDataSHObj1.FlowTable.dataValuesTemp(i), waveformDataSHObj1.FlowTable.dataTimeValuesTemp(i), waveformDataSHObj1.FlowTable.dataXValuesTemp(i))
                                End If
                            End If
                            ' Oxygen in this pass still prefers the committed value at each index
                            ' and falls back to Temp, without comparing list sizes.
                            If waveformDataSHObj1.OxygenTable.dataValues.Count > 0 AndAlso waveformDataSHObj1.OxygenTable.dataValues.Count > i Then
                                If waveformDataSHObj1.OxygenTable.dataValues IsNot Nothing AndAlso waveformDataSHObj1.OxygenTable.dataValues.Count > 0 Then
                                    waveformDataSHObj2.OxygenTable.StoreSnapshotResult(waveformDataSHObj1.OxygenTable.dataValues(i), waveformDataSHObj1.OxygenTable.dataTimeValues(i), waveformDataSHObj1.OxygenTable.dataXValues(i))
                                End If
                            ElseIf waveformDataSHObj1.OxygenTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj1.OxygenTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj1.OxygenTable.dataValuesTemp.Count > i Then
                                waveformDataSHObj2.OxygenTable.StoreSnapshotResult(waveformDataSHObj1.OxygenTable.dataValuesTemp(i), waveformDataSHObj1.OxygenTable.dataTimeValuesTemp(i), waveformDataSHObj1.OxygenTable.dataXValuesTemp(i))
                            End If
                        Next i

                        If waveformDataSHObj.FlowTable.dataValues.Count > waveformDataSHObj.FlowTable.dataValuesTemp.Count Then
                            count = waveformDataSHObj.FlowTable.dataValues.Count
                        Else
                            count = waveformDataSHObj.FlowTable.dataValuesTemp.Count
                        End If

                        ' The last snapshot's samples are appended from index 0, after the older
                        ' item's tail. In this pass, flow Temp values equal to 0 are not copied.
                        For i = 0 To count - 1
                            If waveformDataSHObj.FlowTable.dataValues.Count > waveformDataSHObj.FlowTable.dataValuesTemp.Count Then
                                If waveformDataSHObj.FlowTable.dataValues.Count > 0 AndAlso waveformDataSHObj.FlowTable.dataValues.Count > i Then
                                    If waveformDataSHObj.FlowTable.dataValues IsNot Nothing AndAlso waveformDataSHObj.FlowTable.dataValues.Count > 0 Then
                                        waveformDataSHObj2.FlowTable.StoreSnapshotResult(waveformDataSHObj.FlowTable.dataValues(i), waveformDataSHObj.FlowTable.dataTimeValues(i), waveformDataSHObj.FlowTable.dataXValues(i))
                                    End If
                                ElseIf waveformDataSHObj.FlowTable.dataValuesTemp.Count > 0 AndAlso Not waveformDataSHObj.FlowTable.dataValuesTemp(i) = 0 Then
                                    If waveformDataSHObj.FlowTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj.FlowTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj.FlowTable.dataValuesTemp.Count > i Then
                                        waveformDataSHObj2.FlowTable.StoreSnapshotResult(waveformDataSHObj.FlowTable.dataValuesTemp(i), waveformDataSHObj.FlowTable.dataTimeValuesTemp(i), waveformDataSHObj.FlowTable.dataXValuesTemp(i))
                                    End If
                                End If
                            Else
                                If waveformDataSHObj.FlowTable.dataValuesTemp.Count > 0 AndAlso Not waveformDataSHObj.FlowTable.dataValuesTemp(i) = 0 Then
                                    If waveformDataSHObj.FlowTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj.FlowTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj.FlowTable.dataValuesTemp.Count > i Then
                                        waveformDataSHObj2.FlowTable.StoreSnapshotResult(waveformDataSHObj.FlowTable.dataValuesTemp(i), waveformDataSHObj.FlowTable.dataTimeValuesTemp(i), waveformDataSHObj.FlowTable.dataXValuesTemp(i))
                                    End If
                                End If
                            End If

                            ' Oxygen follows the same rule as flow in this pass: it chooses by
                            ' which of its own two lists is longer and skips Temp values equal to
                            ' 0.
                            If waveformDataSHObj.OxygenTable.dataValues.Count > waveformDataSHObj.OxygenTable.dataValuesTemp.Count Then
                                If waveformDataSHObj.OxygenTable.dataValues.Count > 0 AndAlso waveformDataSHObj.OxygenTable.dataValues.Count > i Then
                                    If waveformDataSHObj.OxygenTable.dataValues IsNot Nothing AndAlso waveformDataSHObj.OxygenTable.dataValues.Count > 0 Then
                                        waveformDataSHObj2.OxygenTable.StoreSnapshotResult(waveformDataSHObj.OxygenTable.dataValues(i), waveformDataSHObj.OxygenTable.dataTimeValues(i), waveformDataSHObj.OxygenTable.dataXValues(i))
                                    End If
                                ElseIf waveformDataSHObj.OxygenTable.dataValuesTemp.Count > 0 AndAlso Not waveformDataSHObj.OxygenTable.dataValuesTemp(i) = 0 Then
                                    If waveformDataSHObj.OxygenTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj.OxygenTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj.OxygenTable.dataValuesTemp.Count > i Then
                                        waveformDataSHObj2.OxygenTable.StoreSnapshotResult(waveformDataSHObj.OxygenTable.dataValuesTemp(i), waveformDataSHObj.OxygenTable.dataTimeValuesTemp(i), waveformDataSHObj.OxygenTable.dataXValuesTemp(i))
                                    End If
                                End If
                            Else
                                If waveformDataSHObj.OxygenTable.dataValuesTemp.Count > 0 AndAlso Not waveformDataSHObj.OxygenTable.dataValuesTemp(i) = 0 Then
                                    If waveformDataSHObj.OxygenTable.dataValuesTemp IsNot Nothing AndAlso waveformDataSHObj.OxygenTable.dataValuesTemp.Count > 0 AndAlso waveformDataSHObj.OxygenTable.dataValuesTemp.Count > i Then
                                        waveformDataSHObj2.OxygenTable.StoreSnapshotResult(waveformDataSHObj.OxygenTable.dataValuesTemp(i), waveformDataSHObj.OxygenTable.dataTimeValuesTemp(i), waveformDataSHObj.OxygenTable.dataXValuesTemp(i))
                                    End If
                                End If
                            End If
                        Next i

                        If ElapsedTime > 60 Then
                            waveformDataSHObj2.StartTime = ElapsedTime - 60
                        Else
                            waveformDataSHObj2.StartTime = 0
                        End If
                        waveformDataSHObj2.EndTime = ElapsedTime
                        snapShotsObj1.Add(waveformDataSHObj2, FullScreenView.isAutoTrue)
                    End If
                End If

                ' Whichever case ran, the current last item gets the window times on itself and on
                ' both tables. ElapsedTime 90 sets start 30 and end 90 everywhere; ElapsedTime 45
                ' sets 0 and 45.
                If ElapsedTime >= 60 Then
                    snapShotsObj1.LastItem.StartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.EndTime = ElapsedTime
                    snapShotsObj1.LastItem.FlowTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.FlowTable.SnapShotStartTime = ElapsedTime - 60
                    snapShotsObj1.LastItem.OxygenTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.OxygenTable.SnapShotStartTime = ElapsedTime - 60
                Else
                    snapShotsObj1.LastItem.StartTime = 0
                    snapShotsObj1.LastItem.EndTime = ElapsedTime
                    snapShotsObj1.LastItem.FlowTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.FlowTable.SnapShotStartTime = 0
                    snapShotsObj1.LastItem.OxygenTable.SnapShotEndTime = ElapsedTime
                    snapShotsObj1.LastItem.OxygenTable.SnapShotStartTime = 0
                End If

                ' InitSnapshot takes the end before the start and must follow the time assignments
                ' so it sees the new window. CreateMeasurementTables then runs before the item is
                ' registered in the two outer collections.
                snapShotsObj1.LastItem.InitSnapshot(snapShotsObj1.LastItem.EndTime, snapShotsObj1.LastItem.StartTime, FullScreenView.isAutoTrue)
                CreateMeasurementTables()
                ' The same last-item object is added to both snapshotObjtemp and snapShotsObj on
                ' each call that has flow data.
                snapshotObjtemp.Add(snapShotsObj1.LastItem, FullScreenView.isAutoTrue)
                snapShotsObj.Add(snapShotsObj1.LastItem, FullScreenView.isAutoTrue)
            End If

        Catch ex As Common.GasFlowAnalyzerException
            ' Each handler logs the stack trace under the same message and rethrows, so the caller
            ' still receives the original exception.
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("ResultPresenter-Exception while taking the leak test snap shot", ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds a record-option entry spanning the first to the last sample time of the channel that
    ''' matches testElementId. If that channel is keyed but has no samples, the method returns
    ''' without adding anything. When isStopTimer is True, the record timer is closed afterwards.
    ''' </summary>
    Public Sub StartRecordOption(ByVal iCurrentX As Integer, Optional ByVal isStopTimer As Boolean = False)
        Dim currentWaveformDataObj As BEWaveformData
        Dim previousRecordStartTime As Int64
        Dim previousEndTime As Int64

        Try
            ' These hold the previous entry's range. With no entries both stay 0, so a new range
            ' of 0 to 0 would count as a repeat.
            If (RecordOptionObj.Count > 0) Then
                previousEndTime = RecordOptionObj.LastItem.EndTime
                previousRecordStartTime = RecordOptionObj.LastItem.RecordStartTime
            End If
            ' currentWaveformDataObj refers to the same object as waveformRecordDataObj, so the
            ' times set below are written onto the recording data itself.
            currentWaveformDataObj = Me.waveformRecordDataObj

            If Me.testElementId = PlugInConstants.FullBreadthParameterTestId Then
                ' And does not short-circuit, so the count is read even when the key is Nothing;
                ' the range is taken only when both conditions hold.
                If Not (waveformRecordDataObj.FlowTable.Key Is Nothing) And waveformRecordDataObj.FlowTable.Count > 0 Then
                    'Set the graph x-axis default value
                    currentWaveformDataObj.RecordStartTime = waveformRecordDataObj.FlowTable.dataTimeValues(0)
                    currentWaveformDataObj.EndTime = waveformRecordDataObj.FlowTable.dataTimeValues(waveformRecordDataObj.FlowTable.dataTimeValues.Count - 1)
                Else
                    Exit Sub
                End If

            ElseIf Me.testElementId = PlugInConstants.LeakTestId Then
                ' Each keyed pressure channel overwrites the range in turn, so the last keyed one
                ' among airway, low and high decides it. Any keyed channel without samples ends
                ' the method before anything is recorded.
                With currentWaveformDataObj


                    If Not (.AirwayPressure.Key Is Nothing) Then
                        If waveformRecordDataObj.AirwayPressure.Count > 0 Then
                            'Set the graph x-axis default value
                            currentWaveformDataObj.RecordStartTime = waveformRecordDataObj.AirwayPressure.dataTimeValues(0)
                            currentWaveformDataObj.EndTime = waveformRecordDataObj.AirwayPressure.dataTimeValues(waveformRecordDataObj.AirwayPressure.dataTimeValues.Count - 1)
                        Else
                            Exit Sub
                        End If
                    End If
                    If Not (.LowPressure.Key Is Nothing) Then
                        If waveformRecordDataObj.LowPressure.Count > 0 Then
                            'Set the graph x-axis default value
                            currentWaveformDataObj.RecordStartTime = waveformRecordDataObj.LowPressure.dataTimeValues(0)
                            currentWaveformDataObj.EndTime = waveformRecordDataObj.LowPressure.dataTimeValues(waveformRecordDataObj.LowPressure.dataTimeValues.Count - 1)
                        Else
                            Exit Sub
                        End If
                    End If
                    If Not (.HighPressure.Key Is Nothing) Then
                        If waveformRecordDataObj.HighPressure.Count > 0 Then
                            'Set the graph x-axis default value
                            currentWaveformDataObj.RecordStartTime = waveformRecordDataObj.HighPressure.dataTimeValues(0)
                            currentWaveformDataObj.EndTime = waveformRecordDataObj.HighPressure.dataTimeValues(waveformRecordDataObj.HighPressure.dataTimeValues.Count - 1)
                        Else
                            Exit Sub
                        End If
                    End If
                End With
            ElseIf Me.testElementId = PlugInConstants.ContinuosFlowTestId Then
                ' Continuous flow uses the flow table just as the full-breadth test does.
                If Not (waveformRecordDataObj.FlowTable.Key Is Nothing) And waveformRecordDataObj.FlowTable.Count > 0 Then
                    'Set the graph x-axis default value
                    currentWaveformDataObj.RecordStartTime = waveformRecordDataObj.FlowTable.dataTimeValues(0)
                    currentWaveformDataObj.EndTime = waveformRecordDataObj.FlowTable.dataTimeValues(waveformRecordDataObj.FlowTable.dataTimeValues.Count - 1)
                Else
                    Exit Sub
                End If

            End If

            ' For any other test element id no range is set, and the object's existing times are
            ' used. CreateRecordMeasurements runs before InitRecordOption receives the end and
            ' start times.
            CreateRecordMeasurements()
            currentWaveformDataObj.InitRecordOption(currentWaveformDataObj.EndTime, currentWaveformDataObj.RecordStartTime)
            RecordOptionObj.Add(currentWaveformDataObj)
            ' The entry is added first and then compared with the previous last entry. If start
            ' and end both match, it is removed by key and isRecordOptionExistsValue is set to
            ' True; a previous range of 10 to 70 and a new range of 10 to 70 leave the list
            ' unchanged.
            If previousEndTime = RecordOptionObj.LastItem.EndTime And previousRecordStartTime = RecordOptionObj.LastItem.RecordStartTime Then
                isRecordOptionExistsValue = True
                RecordOptionObj.Remove(RecordOptionObj.LastItem.Key)
            Else
                isRecordOptionExistsValue = False
            End If

            If isStopTimer Then
                currentWaveformDataObj.CloseRecordTimer()
            End If

        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while recording waveform.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while recording waveform.", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub


End Class

''' <summary>
''' Holds per-channel value arrays and keys for a record-option entry, and exposes graph metadata
''' through IGraphDataParent.
''' </summary>
Public Class RecordStorageParameters
    Implements Graph.IGraphDataParent


    '''<summary> 
    ''' Test element ID 
    '''</summary> 
    Private iTestElement As Integer

    Private commentValue As String
    Private keyValue As String

    Private keyWaveformValue As String
    Private keyValueRecord As String
    Private titleValue As String

    Enum WaveformDataState
        Live
        SnapShot
        RecordOPtion
    End Enum

    Public Sub New()


    End Sub


    '''<summary> 
    ''' FLOW Array values for Record Option Test elements 
    '''</summary> 
    Private dVolume(13) As Double
    ''' <summary>
    ''' Each array is declared with upper bound 13, so it has 14 elements, indexes 0 to 13. The
    ''' properties below hand out and replace these arrays by reference, so a caller editing a
    ''' returned array changes the stored values.
    ''' </summary>
    Private dFlow(13) As Double
    Private dAirwayPressure(13) As Double
    Private dLowPressure(13) As Double
    Private dHighPressure(13) As Double
    Private dBarametricPress(13) As Double
    Private dOxygen(13) As Double

    ''' <summary>
    ''' FlowRecord Of Record option
    ''' </summary>
    Public Property FlowRecord() As Double()
        Get
            Return dFlow
        End Get
        Set(ByVal value As Double())
            dFlow = value
        End Set
    End Property


    ''' <summary>
    ''' VolumeRecord
    ''' </summary>
    Public Property VolumeRecord() As Double()
        Get
            Return dVolume
        End Get
        Set(ByVal value As Double())
            dVolume = value
        End Set
    End Property


    ''' <summary>
    ''' AirwayPressureRecord
    ''' </summary>
    Public Property AirwayPressureRecord() As Double()
        Get
            Return dAirwayPressure
        End Get
        Set(ByVal value As Double())
            dAirwayPressure = value
        End Set
    End Property

    ''' <summary>
    ''' LowPressure
    ''' </summary>
    Public Property LowPressureRecord() As Double()
        Get
            Return dLowPressure
        End Get
        Set(ByVal value As Double())
            dLowPressure = value
        End Set
    End Property


    ''' <summary>
    ''' HighPressure
    ''' </summary>
    Public Property HighPressureRecord() As Double()
        Get
            Return dHighPressure
        End Get
        Set(ByVal value As Double())
            dHighPressure = value
        End Set
    End Property

    ''' <summary>
    ''' Barametric press
    ''' </summary>
    Public Property BarametricPress() As Double()
        Get
            Return dBarametricPress
        End Get
        Set(ByVal value As Double())
            dBarametricPress = value
        End Set
    End Property


    ''' <summary>
    ''' OxygenRecord
    ''' </summary>
    Public Property OxygenRecord() As Double()
        Get
            Return dOxygen
        End Get
        Set(ByVal value As Double())
            dOxygen = value
        End Set
    End Property
    Private dCounter As Double

    Public Property CounterRecord() As Double
        Get
            Return dCounter
        End Get
        Set(ByVal value As Double)
            dCounter = value
        End Set
    End Property

    ''' <summary>
    ''' This field starts at Live, the first enum member, and no member of this class changes it, so
    ''' ParentType returns WaveformGraph.
    ''' </summary>
    Private waveFormState As WaveformDataState
    Public ReadOnly Property ParentType() As Graph.GraphType Implements Graph.IGraphDataParent.ParentType
        Get

            ' Maps the state to a graph type: Live to WaveformGraph, SnapShot to SnapshotGraph and
            ' RecordOPtion to RecordOption.
            Select Case waveFormState
                Case WaveformDataState.Live
                    Return Graph.GraphType.WaveformGraph
                Case WaveformDataState.SnapShot
                    Return Graph.GraphType.SnapshotGraph
                Case WaveformDataState.RecordOPtion
                    Return Graph.GraphType.RecordOption
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Comment, KeyRecord and Title are read-only, and their backing fields are not set in this
    ''' class, so they return Nothing.
    ''' </summary>
    Public ReadOnly Property Comment() As String Implements Graph.IGraphDataParent.Comment
        Get
            Return commentValue
        End Get
    End Property

    Public Property Key() As String Implements Graph.IGraphDataParent.Key
        Get
            Return keyValue
        End Get
        Set(ByVal value As String)
            keyValue = value
        End Set
    End Property


    ''' <summary>
    ''' KeyWaveform is a second key kept alongside Key and is not part of IGraphDataParent.
    ''' </summary>
    Public Property KeyWaveform() As String
        Get
            Return keyWaveformValue
        End Get
        Set(ByVal Value As String)
            keyWaveformValue = Value
        End Set
    End Property

    Public ReadOnly Property KeyRecord() As String Implements Graph.IGraphDataParent.KeyRecord
        Get
            Return keyValueRecord
        End Get
    End Property

    Public ReadOnly Property Title() As String Implements Graph.IGraphDataParent.Title
        Get
            Return titleValue
        End Get
    End Property

End Class
