' Part of the test guide form: it declares the form's display mode enum, a sequential rectangle
' structure and the delegate signatures for its events, and handles the smaller toolbar, tab,
' timer and text box events. On Timer2's tick, device bytes move from
' deviceConfigObj.RefStByteList into byteList and pass through ParameterValues; CommunicationError
' logs any remainder before the batch is cleared. The graph choice is kept in the shared
' BEWaveformData.SelectedGraph. Changing it rebuilds the UCWaveform pipeline through SyncWaveForm
' from the Result field that SetItc sets, so SetItc has to run before the graph selector is used.
' The serial number lives in Common.PlugInConstants.SerialNumber: it is read when the MTI tab
' opens and written back when its text box loses focus.
Imports AnsurLng
Imports AnsurTypeLib
Imports Graph.Waveform
Imports System.Runtime.InteropServices
Imports Graph
Imports System.Management
Imports PlugInDTO
Imports Common.PlugInConstants
Imports DeviceAccess

Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form

#Region "Members"

#End Region

#Region "Enum"
    'Display Mode of full screen .
    Public Enum FullScreenDisplayMode
        ''' <summary>
        ''' No member has the value 0, so a variable of this type left at its default matches
        ''' neither FullScreen nor Windowed.
        ''' </summary>
        FullScreen = 1
        Windowed = 2
    End Enum
#End Region

#Region "Structure"
    ''' <summary>
    ''' Sequential layout keeps the four fields in their declared order in memory; each Long is 64
    ''' bits, so the structure spans 32 bytes.
    ''' </summary>
    <StructLayoutAttribute(LayoutKind.Sequential)>
    Public Structure RECTP
        Dim iTop As Long
        Dim iLeft As Long
        Dim iWidth As Long
        Dim iHeight As Long
    End Structure
#End Region

#Region "Custom Deligate"
    ''' <summary>
    ''' Signatures of the form's events. The ones with ByRef arguments (StopTestEventHandler's flag
    ''' and the three lists of TestGuide_ResetGraphEventHandler) let a handler write values back to
    ''' the code that raised the event.
    ''' </summary>
    Public Delegate Sub AutoAdvanceEventHandler()
    Public Delegate Sub GetCommentEventHandler()
    Public Delegate Sub ResumeWaveFormGraphsEventHandler()
    Public Delegate Sub StopTestEventHandler(ByRef flag As Boolean)
    Public Delegate Sub TestGuide_AbortTestEventHandler()
    Public Delegate Sub TestGuide_ClearGraphEventHandler()
    Public Delegate Sub TestGuide_GetButtonStatusEventHandler()
    Public Delegate Sub TestGuide_GraphValuesEventHandler(ByVal _objGraphsValues As DeviceAccess.GraphParameters, ByVal brdetect As Boolean, ByVal fzero As Boolean, ByVal calibration As Boolean)
    Public Delegate Sub TestGuide_LoadDefaultConfigDataEventHandler()
    Public Delegate Sub TestGuide_NATestEventHandler()
    Public Delegate Sub TestGuide_NextTestEventHandler()
    Public Delegate Sub TestGuide_PreviousButtonEventHandler()
    Public Delegate Sub TestGuide_ResetGraph1EventHandler()
    Public Delegate Sub TestGuide_ResetGraphEventHandler(ByRef listOfSnapshotKeys As List(Of String), ByRef listOfRecordOption As List(Of String), ByRef listOfTrend As List(Of String))
    Public Delegate Sub TestGuide_SkipEventHandler()
    Public Delegate Sub TestGuide_StartingTestEventHandler(ByVal defaultresultobj As List(Of TestGuideResults), ByVal instrumentName As String)
    Public Delegate Sub TestGuide_TimerTickEventHandler()
    Public Delegate Sub TestGuide_StopTestEventHandler(ByVal status As String)
    Public Delegate Sub UpdateCommentEventHandler(ByVal sender As Object, ByVal e As System.EventArgs, ByVal value As String)
    Public Delegate Sub UpdateElapsedTimeEventHandler(ByVal iElapsedTime As Integer)
    Public Delegate Sub UpdateGasSettingsEventHandler()
    Public Delegate Sub UpdateParameterResultEventHandler(ByVal resultObject As Object)
    Public Delegate Sub UpdateSerialNumberEventHandler(ByVal sender As Object, ByVal e As System.EventArgs, ByVal value As String)
    Public Delegate Sub UpdateTimerDataEventHandler(ByVal StartTime As String, ByVal TestProcedureEndTime As String, ByVal TestProcedureStartTime As String)
    Public Delegate Sub TestGuide_TrendValuesEventHandler(ByVal ListTestGuideResults As List(Of TestGuideResults), ByVal IERatioValu As Double, ByVal stackedVolumeCalculated As Double)
    Public Delegate Sub tmrGetDeviceDataTickEventHandler()
#End Region


    Private Sub btnMTIData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMTIData.Click
        ' The full screen button, graph selector and serial number field are set up whatever
        ' StopCheck holds; only the tab switch below depends on it.
        btnFullScreenView.Visible = False
        cmbSelectGraph.Visible = False
        Me.txtDeviceSerialNumber.Text = Common.PlugInConstants.SerialNumber
        Me.lblDeviceSerialNumber.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20334::Serial Number")

        ' The field is read-only by default and editable only when the connected device is VT305;
        ' edits are written back in txtDeviceSerialNumber_Leave and LostFocus.
        txtDeviceSerialNumber.Cursor = Nothing
        txtDeviceSerialNumber.ReadOnly = True
        If DeviceConnectedName = "VT305" Then
            txtDeviceSerialNumber.ReadOnly = False

        End If
        ' The tab switch runs only while StopCheck is False: the MTI button gets its active image,
        ' the five other tab buttons get their _dis images, and pnlMTIData is shown in place of
        ' the other panels.
        If StopCheck = False Then
            Me.BackColor = System.Drawing.Color.FromArgb(255, 241, 239, 226)
            Me.btnMTIData.Image = My.Resources.img_6
            Me.btnTab1.Image = My.Resources.img_1_dis
            Me.btnTab2.Image = My.Resources.img_2_dis
            Me.btnTab3.Image = My.Resources.img_3_dis
            Me.TabWaveform1.Image = My.Resources.img_4_dis
            Me.TabHelp.Image = My.Resources.img_5_dis

            pnlMTIData.Visible = True
            UcMinMAxAvg1.Visible = False
            UcDeviceUnderTest1.Visible = False
            UcHelpScreen1.Visible = False

            UCWaveform.Visible = False
            tbComment.Visible = False

            lblTabDescription.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20335::MTI Data")

        End If
    End Sub

    Public Function SetMarqueeSpeed()

        ' More parameters give a lower MarqueeAnimationSpeed, the delay in milliseconds between
        ' marquee steps, so the bar moves faster; for example, 10 parameters fall in 8 to 14 and
        ' give 80. A count of 24 or more matches no branch and leaves the speed as it was.
        If TotalparamCount <= 7 Then
            AxXTgToolbar.pbProgressBar.MarqueeAnimationSpeed = 100
        ElseIf TotalparamCount >= 8 And TotalparamCount <= 14 Then
            AxXTgToolbar.pbProgressBar.MarqueeAnimationSpeed = 80
        ElseIf TotalparamCount >= 15 And TotalparamCount <= 21 Then
            AxXTgToolbar.pbProgressBar.MarqueeAnimationSpeed = 60
        ElseIf TotalparamCount >= 22 And TotalparamCount <= 23 Then
            AxXTgToolbar.pbProgressBar.MarqueeAnimationSpeed = 40
        End If

    End Function

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' With On Error Resume Next, a failing statement is skipped and the tick goes on to the
        ' next one, so timerStatus is still set False at the end.
        On Error Resume Next

        Dim errorSource As Object

        ' The timer is switched off for this tick and is not restarted in this method.
        Timer2.Enabled = False

        ' Bytes are taken only when the device list holds some and flag is 0; And evaluates both
        ' sides.
        If deviceConfigObj.RefStByteList.Count > 0 And flag = 0 Then

            System.Threading.Thread.Sleep(2)

            ' Copies the pending bytes, then removes the same count from the front of the device
            ' list. For example, with 12 bytes waiting and byteList empty, 12 are copied and the
            ' first 12 removed, so bytes that arrive after the copy are kept.
            byteList.AddRange(deviceConfigObj.RefStByteList)
            deviceConfigObj.RefStByteList.RemoveRange(0, byteList.Count)
            deviceConfigObj.ParameterValues(byteList)
            CommunicationError(deviceConfigObj, errorSource, byteList)
            ' Clearing after CommunicationError drops any leftover bytes, so the next tick starts
            ' with an empty byteList and the RemoveRange count matches only the new copy.
            byteList.Clear()
        End If
        timerStatus = False

    End Sub

    ' What ParameterValues leaves in the batch formed no whole packet, and is dropped with the batch:
    ' a communication error, logged, and its source handed back.
    Private Sub CommunicationError(ByVal deviceConfig As Object, ByRef errorSource As Object, ByVal unparsed As List(Of Byte))
        If unparsed.Count > 0 Then
            errorSource = deviceConfig
            Common.LogClass.LogMessages(Me, "Communication error: " & unparsed.Count & " bytes from the device formed no whole packet.", Common.EnumMessageType.Error)
        End If
    End Sub

    Public Sub SetItc(ByVal iteowner As Object, ByVal itsSetup As ITestSetup, ByVal LImitValuesLi As List(Of KeyValuePair(Of Object, String)))

        ' The toolbar is set up with the setup's selected standards and the limit values before
        ' the owner is stored.
        AxXTgToolbar.initialize(itsSetup.SelectedStandards, LImitValuesLi)
        ITestElementobj = iteowner
        ' The owner's result, whose waveform titles the graph selector lists.
        Result = ITestElementobj.Result
        ' TestID decides, in AxXTgToolbar_CheckWhichDeviceisConnected, whether the gas settings
        ' item is enabled.
        TestID = ITestElementobj.TestID

    End Sub

    Public Sub StoreTestGuideSettings()
        If ITestSetupObj IsNot Nothing Then
            ' The setup is cast to CTestSetup to reach WindowData, which stores this form's handle
            ' as a 32-bit integer; with no setup nothing is stored.
            Dim ct As ansurCore.CTestSetup = ITestSetupObj
            ct.WindowData.Store(Me.Handle.ToInt32)
        End If
    End Sub

    Public Sub ResetTestDuration(ByVal time As Integer)
        iTestDuration = time

    End Sub

    ''' <summary>
    ''' This Function is used to set Autoadvance ,remainder to visible and  image property of pause resume button to Pause.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub vtMobileObject_PauseResume() Handles vtmMobileZeroingmode.PauseResume
        isAutomaticRemainder = True
        AxXTgToolbar.LblPauseResume.Visible = True
        AxXTgToolbar.PbPauseResume.Visible = True
        AxXTgToolbar.informationIcon.Visible = True
        AxXTgToolbar.PbPauseResume.Image = My.Resources.Pause3

        VTMobileZeroingMode.isReminderVisible = False
    End Sub
    ''' <summary>
    ''' Carries no Handles clause, so it runs only if wired up elsewhere;
    ''' cmbSelectGraph_SelectedIndexChanged_1 is the one bound to the combo here, and it does the
    ''' same.
    ''' </summary>
    Private Sub cmbSelectGraph_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If BEWaveformData.SelectedGraph <> cmbSelectGraph.SelectedItem Then
            BEWaveformData.SelectedGraph = cmbSelectGraph.SelectedItem
            Me.SyncWaveForm(Result, ShowPreviousData)
        End If
    End Sub


    Private Sub UCFullScreen_ClearLoopPipeline(ByVal title As String) Handles UCFullScreen.ClearLoopPipeline
        ' CObj makes the call late-bound, so ClearLoopPipeline is looked up on the result object
        ' at run time.
        CObj(ITestElementobj.Result).ClearLoopPipeline(title)
    End Sub

    Private Sub UcTestResult1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcTestResult1.Load
    End Sub


    Private Sub AxXTgToolbar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxXTgToolbar.Load
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub AxXTgToolbar_ChangeUICues(ByVal sender As System.Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles AxXTgToolbar.ChangeUICues
    End Sub

    Private Sub AxXTgToolbar_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxXTgToolbar.ClientSizeChanged
    End Sub

    Private Sub AxXTgToolbar_CheckWhichDeviceisConnected() Handles AxXTgToolbar.CheckWhichDeviceisConnected
        ' Nothing changes unless a test is running. Only a VT305 gets the filtering mode item;
        ' VTMobile and VT305 copy their flags from deviceConfigObj, and any other device sets
        ' bVTPlus.
        If isRunning Then
            If DeviceConnectedName = "VTMobile" Then

                frmGasSettings.bVTMobile = deviceConfigObj.bVTMobile
                AxXTgToolbar.FilteringModeToolStripMenuItem.Enabled = False
            ElseIf DeviceConnectedName = "VT305" Then
                frmGasSettings.bVT305 = deviceConfigObj.bVT305
                AxXTgToolbar.FilteringModeToolStripMenuItem.Enabled = True
            Else
                AxXTgToolbar.FilteringModeToolStripMenuItem.Enabled = False
                frmGasSettings.bVTPlus = True
            End If

            ' Gas settings stay disabled for the leak test, whose ID SetItc stored in TestID.
            If TestID <> Common.PlugInConstants.LeakTestId Then
                AxXTgToolbar.GasSettingsToolStripMenuItem.Enabled = True
            Else
                AxXTgToolbar.GasSettingsToolStripMenuItem.Enabled = False
            End If

        End If
    End Sub
    Private Sub AxXTgToolbar_GasSettings() Handles AxXTgToolbar.GasSettings
        ' A new dialog is built on each request, loaded with the preferences, shown modally and
        ' disposed once closed; Refresh then repaints this form.
        gasSettingsEventForm = New frmGasSettings
        gasSettingsEventForm.InitializeGasSettingsPresenter(ConfigDataObj.PreferenceObject)
        gasSettingsEventForm.BringToFront()
        gasSettingsEventForm.TopMost = True
        gasSettingsEventForm.ShowDialog()
        gasSettingsEventForm.Dispose()

        Me.Refresh()
    End Sub

    Private Sub cmbSelectGraph_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSelectGraph.SelectedIndexChanged
        ' The pipeline is rebuilt only when the choice differs from the shared SelectedGraph, so
        ' picking the graph already shown does nothing; SelectedItem is an Object, so the
        ' comparison is late-bound.
        If BEWaveformData.SelectedGraph <> cmbSelectGraph.SelectedItem Then
            BEWaveformData.SelectedGraph = cmbSelectGraph.SelectedItem
            Me.SyncWaveForm(Result, ShowPreviousData)
        End If
    End Sub

    Private Sub txtDeviceSerialNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDeviceSerialNumber.KeyDown
    End Sub
    Private Sub txtDeviceSerialNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeviceSerialNumber.Leave
        ' Leave and LostFocus both run this pair of steps, so one focus change can write the
        ' number and raise UpdateSerialNumber twice.
        Common.PlugInConstants.SerialNumber = txtDeviceSerialNumber.Text
        RaiseEvent UpdateSerialNumber(sender, e, Common.PlugInConstants.SerialNumber)
    End Sub

    Private Sub txtDeviceSerialNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeviceSerialNumber.LostFocus
        Common.PlugInConstants.SerialNumber = txtDeviceSerialNumber.Text
        RaiseEvent UpdateSerialNumber(sender, e, Common.PlugInConstants.SerialNumber)
    End Sub

    ''' <summary>
    ''' Translates a text of the plug-in's language set, for callers that hold no screen.
    ''' </summary>
    Public Shared Function AutoGetTrans(ByVal text As String) As String
        ' A fresh PlugInConstants is built on each call to reach its LanguageSet, with the same
        ' VTPlus section the screen's own translations use.
        Return New Common.PlugInConstants().LanguageSet.Translate("VTPlus", text)
    End Function

    ''' <summary>
    ''' Shows the result's waveform data on the test guide's graph; a waveform already running
    ''' there goes on from its current position.
    ''' </summary>
    Public Sub SyncWaveForm(ByVal resultObject As Object, ByVal previousData As Boolean)
        Dim counter As Integer
        ' A waveform already on UCWaveform keeps its x position, passed on as counter. With no
        ' graph data, or with another graph type, counter stays 0 and the pipeline starts at the
        ' left.
        If UCWaveform.GraphData IsNot Nothing AndAlso UCWaveform.GraphData.GraphType = GraphType.WaveformGraph Then
            counter = UCWaveform.CurrentX
        End If
        ' WaveformData is read late-bound from resultObject, so any object with that member can be
        ' passed.
        UCWaveform.CreatePipeLine(SelectedWaveform(resultObject.WaveformData), counter, previousData)
    End Sub

    ''' <summary>
    ''' The display copy of the graph chosen in cmbSelectGraph (the flow's while none is), the one
    ''' BEWaveformData.Display draws; the pipeline takes one graph, not the whole waveform data.
    ''' </summary>
    Private Shared Function SelectedWaveform(ByVal data As BEWaveformData) As IGraphData
        ' The five pressure, volume and oxygen copies are checked in this order, and the first
        ' with a key and the selected title wins. A copy whose title matches but whose Key is
        ' Nothing is passed over, so a keyless volume copy titled as selected falls through to the
        ' flow copy.
        For Each copy As BEGraphData In {data.waveFormAirwayPressureDataClone, data.waveFormLowPressureDataClone, data.waveFormHighPressureDataClone, data.waveFormVolumeDataClone, data.waveFormoxygenDataClone}
            If copy IsNot Nothing AndAlso copy.Key IsNot Nothing AndAlso copy.Title = BEWaveformData.SelectedGraph Then Return copy
        Next
        Return data.waveFormDataClone
    End Function

    ''' <summary>
    ''' As SyncWaveForm, after the calculation was reset: the waveform starts again at the left.
    ''' </summary>
    Public Sub SyncWaveFormAfterResetCalc(ByVal resultObject As Object, ByVal previousData As Boolean)
        ' Position 0 is passed whatever graph is showing, unlike SyncWaveForm, which keeps
        ' CurrentX for a waveform graph.
        UCWaveform.CreatePipeLine(SelectedWaveform(resultObject.WaveformData), 0, previousData)
    End Sub
End Class
