Imports Common
Imports PlugInPresenter
Imports System.Collections.Generic
Imports PlugInDTO
Imports System.Windows.Forms
Imports Graph
Imports DeviceAccess
Imports AnsurTypeLib

Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements ITestGuideView

    ''' <summary>
    ''' Event will be triggered when change of Record Option creates new record 
    ''' </summary>
    ''' <param name="iCurrentX">Start of Record option range in viewport</param>
    ''' <remarks></remarks>
    Private Sub UCFullScreen_RecordOption(ByVal iCurrentX As Integer, ByVal triggerdFrom As String) Handles UCFullScreen.StartRecordOPtion
        Try
            Dim resultObj As Object = ITestElementobj.Result
            If StopCheck Then
                resultObj.StartRecordOption(iCurrentX, True)
            Else
                resultObj.StartRecordOption(iCurrentX)
            End If
            ' A stopped test or a "Reset" trigger only starts the record option; neither adds it
            ' to the view nor shows the duplicate message.
            If (Not StopCheck) AndAlso triggerdFrom <> "Reset" Then
                If Not resultObj.IsRecordOptionExists Then
                    UCFullScreen.AddRecordOPtion(resultObj.RecordOption.lastitem)
                    UCFullScreen.UpdateWaveformReferences(resultObj.WaveformData)
                Else
                    MsgBox("RecordOption is already created for this span of time.", 0, commonClassObject.LanguageSet.Translate("20341::VT Gas Flow Analyzer", "20001::VTPlus"))
                End If
            End If
            resultObj = Nothing
            EnableManualZeroTools()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A snapshot requested from the full-screen view is made by the test element's result, which
    ''' tells whether this waveform was captured already. A new snapshot is added to the view, and
    ''' the view takes the live waveform the result goes on with.
    ''' </summary>
    Private Sub UCFullScreen_CreateSnapshot(ByVal iCurrentX As Integer) Handles UCFullScreen.CreateSnapshot
        Try
            Dim resultObj As Object = ITestElementobj.Result
            Dim snapshotCount As Integer = resultObj.Snapshots.Count
            resultObj.CreateSnapshot(iCurrentX)
            UCFullScreen.IsSnapShotExists = resultObj.IsSnapShotExists
            If resultObj.Snapshots.Count > snapshotCount Then
                UCFullScreen.AddSnapshot(resultObj.Snapshots.LastItem)
                UCFullScreen.UpdateWaveformReferences(resultObj.WaveformData)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Before a record starts, the full-screen view takes the result's record data to record into.
    ''' </summary>
    Private Sub UCFullScreen_BeforeStartRecordOPtion() Handles UCFullScreen.BeforeStartRecordOPtion
        Try
            UCFullScreen.InitialWaverecordData(CObj(ITestElementobj.Result).WaveformDataRecord)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub UCFullScreen_ExitFullScreen() Handles UCFullScreen.ExitFullScreen
        Try
            SetDisplayMode(FullScreenDisplayMode.Windowed)
            ' Cleared only after SetDisplayMode returns, so the flag stays True if switching
            ' fails.
            fullscreenCheck = False
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' update measured values and highlights the range selected 
    ''' </summary>
    ''' <param name="StandardValues">list of measured test guide resylts</param>
    ''' <remarks></remarks>
    Private Sub AxXTgToolbar_UpdateGridValues(ByVal StandardValues As Object) Handles AxXTgToolbar.UpdateGridValues
        UcTestResult1.BindResultSet(CType(StandardValues, List(Of TestGuideResults)), Nothing, True, "", "")
        If Not String.IsNullOrEmpty(AxXTgToolbar.lblStadard.Text) Then
            ' Skips the first 19 characters of the label text; the text must be at least 19
            ' characters long or Substring throws.
            TestResultView.selectedStandard = AxXTgToolbar.lblStadard.Text.Substring(19).Trim()
            Dim stdalph As String = String.Empty
            Dim limitObject As ILimitData = ITestElementobj.Limits
            ' Standards are read from index 1 to Count; if several share the selected name, the
            ' last match's alpha name is used.
            For i As Integer = 1 To limitObject.Standards.Count
                If limitObject.Standards(i).CompleteName = TestResultView.selectedStandard Then
                    stdalph = limitObject.Standards(i).AlphaName
                End If
            Next
            ' The standard is looked up by both alpha name and complete name, then handed to the
            ' full-screen view to highlight its ranges.
            Dim standard As IStandard = limitObject.Standards(0, stdalph, TestResultView.selectedStandard)
            UCFullScreen.SelectStandard(standard)
        End If
        
    End Sub

End Class
