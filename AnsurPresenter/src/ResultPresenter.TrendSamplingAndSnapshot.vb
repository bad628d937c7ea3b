' Collects trend samples and takes waveform snapshots for the result view of a running test.
' PerformTrendSampling either closes a sample from the current trend values into the last trend
' item or moves that item's start time forward. CreateSnapshot skips waveforms already captured,
' records new ones in snapShotsObj1, then hands off to the snapshot routine for the current test.
' Both methods log any exception and rethrow it to the caller.
Imports Common
Imports DeviceAccess
Imports System.Runtime.InteropServices
Imports Graph
Imports PlugInView
Imports AnsurWrapper

Partial Public Class ResultPresenter
    Inherits ResultData

#Region "Member Variables"
#End Region

#Region "Methods"
#Region "Public Methods"

    ''' <summary>
    ''' Perform trend sampling which is called after every update of data, 
    ''' if trend sample rate is not defined.Otherwise,it is called in TrendTimer_Tick Event.
    ''' </summary>
    ''' <param name="timeElapsed">elapsed time of test.</param>
    ''' <param name="brDetect">Action in case of breathadetect.</param>
    ''' <param name="unitname">unit to insert breathrates.</param>
    ''' <remarks></remarks>
    Public Sub PerformTrendSampling(ByVal timeElapsed As Integer, Optional ByVal brDetect As Boolean = False, Optional ByVal unitname As String = "")
        Try

            ' A sample is written only when breathRateChanged is set; otherwise the open trend
            ' item's start time is moved to timeElapsed.
            If breathRateChanged = True Then
                If Not trendData Is Nothing AndAlso Not trendData.LastItem Is Nothing Then
                    ' The sample is stamped with the ElapsedTime member, not the timeElapsed
                    ' argument.
                    trendData.LastItem.CreateSample(ccsCurrentTrendValues, ElapsedTime, unitname)
                End If
                ' The reset runs even when there is no trend item, so the next sample starts from
                ' cleared values.
                ccsCurrentTrendValues.ResetCalculations()
            Else
                If Not trendData Is Nothing AndAlso Not trendData.LastItem Is Nothing Then
                    trendData.LastItem.SetNewStartTime(timeElapsed)
                End If
            End If
        Catch ex As COMException
            LogError("ResultPResenter-Exception while Performing Trend Sampling", ex.StackTrace, EnumMessageType.Error)
            ' Throw rethrows the exception with its stack after logging, so callers still see the
            ' failure.
            Throw
        Catch ex As Exception
            LogError("ResultPResenter-Exception while Performing Trend Sampling", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Function to Perform Snapshot currently called for Full Breath Test only.
    ''' </summary>
    ''' <param name="iCurrentX">snapshot screen position</param>
    ''' <remarks></remarks>
    Public Sub CreateSnapshot(ByVal iCurrentX As Integer)
        Try

            ' A last snapshot whose EndTime equals the waveform's EndTime counts as already taken,
            ' so the method exits.
            If snapShotsObj.Count > 0 Then
                If snapShotsObj.LastItem.EndTime = waveformDataObj.EndTime Then
                    isSnapShotExistsValue = True
                    Exit Sub
                Else
                    isSnapShotExistsValue = False
                End If
            End If

            ' The waveform is added only when the list is empty or its last entry has a different
            ' Key, so repeated calls don't add it twice.
            If snapShotsObj1.Count = 0 Then
                snapShotsObj1.Add(waveformDataObj, FullScreenView.isAutoTrue)
            Else
                If snapShotsObj1.LastItem.Key <> waveformDataObj.Key Then
                    snapShotsObj1.Add(waveformDataObj, FullScreenView.isAutoTrue)
                End If
            End If

            Select Case testElementId
                Case PlugInConstants.FullBreadthParameterTestId
                    If snapShotsObj1.LastItem.FlowTable.Count > 0 Then
                        FullBreathSnapShot()
                    End If

                Case PlugInConstants.LeakTestId
                    ' Any one non-empty pressure table is enough for a leak test snapshot.
                    If snapShotsObj1.LastItem.AirwayPressure.Count > 0 Or snapShotsObj1.LastItem.LowPressure.Count > 0 Or _
                        snapShotsObj1.LastItem.HighPressure.Count > 0 Then
                        LeakTestSnapShot()
                    End If

                Case PlugInConstants.ContinuosFlowTestId
                    If snapShotsObj1.LastItem.FlowTable.Count > 0 Then
                        ContinuousFlowSnapShot()
                    End If

                ' Other test ids get no snapshot routine.
                Case Else

            End Select

        Catch ex As COMException
            LogError("Exception while creating snapshot.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while creating snapshot.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#End Region

End Class
