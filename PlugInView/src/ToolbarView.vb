' Hosts the test toolbar. Button clicks and context-menu picks become events for the hosting
' screen, while the control itself only swaps images, labels and progress-bar visibility. Stop
' raises StopNewTest with a ByRef flag that subscribers may set, and the control reacts to that
' flag after the raise returns. The standards submenu is rebuilt by initialize from a
' selected-standards collection and a list pairing limit-value objects with display names. The
' chosen pair's object is raised through UpdateGridValues and stored in
' TestGuideScreen.defaultresultobj, and its key names are copied into the shared actuallist, while
' shared fields keep the selection across rebuilds.
Imports PlugInConstants = Common.PlugInConstants
Imports System.ComponentModel

Public Class ToolbarView
    Inherits System.Windows.Forms.UserControl


    Public Event StartNewTest()
    Public Event AbortNewTest()
    ''' <summary>
    ''' ByRef flag: the raiser declares it False and reads it after the raise, and any handler that
    ''' sets it True makes the toolbar switch to its stopped appearance.
    ''' </summary>
    Public Event StopNewTest(ByRef stopTestExecution As Boolean)
    Public Event FilterStopNewTest(ByRef stopTestExecution As Boolean)
    Public Event PreviousNewTest()
    Public Event NANewTest()
    Public Event SkipTest()
    Public Event NextNewTest()
    Public Event ResetCalc()
    ''' <summary>
    ''' The zero-menu handlers always pass "Automatic" first, and the second argument is the code
    ''' they have just stored in SelectedZeroMode.
    ''' </summary>
    Public Event ZeroingMode(ByVal zeroingMode As String, ByVal manualZeroMode As String)
    Public Event GasSettings()
    Public Event ChangeFilteringModeForVT305()
    Public Event CheckWhichDeviceisConnected()
    ''' <summary>
    ''' Carries the Key object of one limit-value pair, and is raised before actuallist is refilled
    ''' from that same object.
    ''' </summary>
    Public Event UpdateGridValues(ByVal StandardValues As Object)

    ''' <summary>
    ''' Shared, so it holds the last zeroing code chosen from the menu for any code that reads it
    ''' without a reference to the instance.
    ''' </summary>
    Public Shared SelectedZeroMode As String
    ''' <summary>
    ''' Pairs of (limit-value object, standard display name). The object is used late-bound, so it
    ''' must expose Count and an indexer whose items have KeyName.
    ''' </summary>
    Public LImitValuesListOrig As List(Of KeyValuePair(Of Object, String))

    Public Event StopTimer()
    Public Event StartTimer()

    ''' <summary>
    ''' Created in the constructor and again in Load and on every standards-menu click, and used in
    ''' this class only for its LanguageSet translator.
    ''' </summary>
    Dim commonClassObject As PlugInConstants
    ''' <summary>
    ''' Shared name of the standard shown as selected. It survives initialize calls, so a rebuild
    ''' can re-check the same entry while it is still offered.
    ''' </summary>
    Public Shared str_prevchecked As String
    ''' <summary>
    ''' Name the user last clicked in the standards submenu. It is cleared when the selected
    ''' collection is empty or no longer contains str_prevchecked.
    ''' </summary>
    Dim str_checked As String
    ''' <summary>
    ''' Shared list of the KeyName values of the limit-value object last pushed through
    ''' UpdateGridValues. Each refill clears it first, so it mirrors exactly one object.
    ''' </summary>
    Public Shared actuallist As New List(Of String)


    ''' <summary>
    ''' Shared reference to the toolbar last initialized. initialize always ends by storing Me here,
    ''' so other classes can reach that instance.
    ''' </summary>
    Public Shared _ToolBarObj As ToolbarView
    Public Sub SetTestToolBar(ByRef ToolBarObj As ToolbarView)
        _ToolBarObj = ToolBarObj
    End Sub

    Private Sub TBarBtnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnAbort.Click

        ' The shared stop flag is set before the raise, so it is already true when any
        ' AbortNewTest handler runs.
        VT305FilteringOption.FilterSettingStopStatus = True
        RaiseEvent AbortNewTest()

    End Sub

    Private Sub TBarBtnStart_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnStart.Click


        ' Flips between the pause and start icons by identity comparison with the resource
        ' objects. When the image is neither, it stays unchanged and the event is still raised.
        If TBarBtnStart.Image Is My.Resources.pause Then
            TBarBtnStart.Image = My.Resources.Start

        ElseIf TBarBtnStart.Image Is My.Resources.Start Then
            TBarBtnStart.Image = My.Resources.pause
        End If

        RaiseEvent StartNewTest()
    End Sub


    ''' <summary>
    ''' Subscribers receive StopNewTest once, after FilterSettingStopStatus is set as
    ''' TBarBtnStop_Click does. Nothing happens unless
    ''' TestGuideScreen.isRunning is true.
    ''' </summary>
    Public Sub StopTestVT305Filter()

        ' This guard leaves the stop flag untouched when no test runs, unlike the Stop button,
        ' which sets it unconditionally.
        If TestGuideScreen.isRunning Then

            ' Starts False, so the status change below happens only if a handler sets it True.
            Dim stopTestExecution As Boolean
            VT305FilteringOption.FilterSettingStopStatus = True
            RaiseEvent StopNewTest(stopTestExecution)

            ' This uses the flag set by the handlers of the raise above.
            If stopTestExecution Then
                lblStadard.Visible = True
                pbProgressBar.Enabled = False
                pbProgressBar.Visible = False
                lblTestStatus.Visible = True
                lblStadard.Visible = True
            End If

        End If


    End Sub


    ''' <summary>
    ''' Same stop sequence as StopTestVT305Filter, but without the isRunning check.
    ''' </summary>
    Private Sub TBarBtnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnStop.Click

        VT305FilteringOption.FilterSettingStopStatus = True


        Dim stopTestExecution As Boolean
        RaiseEvent StopNewTest(stopTestExecution)
        ' When a handler confirms the stop, the progress bar is disabled and hidden, and the
        ' status and standard labels are shown in its place.
        If stopTestExecution Then
            lblStadard.Visible = True
            pbProgressBar.Enabled = False
            pbProgressBar.Visible = False
            lblTestStatus.Visible = True
            lblStadard.Visible = True
        End If

    End Sub

    Private Sub TBarBtnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnPrev.Click
        RaiseEvent PreviousNewTest()
    End Sub

    Private Sub TBarBTnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBTnNext.Click
        RaiseEvent NextNewTest()
    End Sub

    Private Sub TBarBtnNA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnNA.Click
        RaiseEvent NANewTest()
    End Sub

    Private Sub TBarBtnSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnSkip.Click

        RaiseEvent SkipTest()
    End Sub

    ''' <summary>
    ''' Any mouse click on the tools button opens the context menu at the pointer position, measured
    ''' relative to the button.
    ''' </summary>
    Private Sub tBarTools_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tBarTools.MouseClick
        ContextMenuStrip1.Show(tBarTools, e.Location)
    End Sub


    Private Sub tBarTools_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tBarTools.Cursor = Cursors.Hand

    End Sub

    ''' <summary>
    ''' Acts only when the item is checked after the click. A click that unchecks it raises nothing
    ''' and keeps SelectedZeroMode. The other four zero items are cleared so the five behave as one
    ''' exclusive group.
    ''' </summary>
    Private Sub ZeroAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroAllToolStripMenuItem.Click

        If ZeroAllToolStripMenuItem.Checked Then


            ZeroAllToolStripMenuItem.Checked = True
            ZeroFlowToolStripMenuItem.Checked = False
            ZeroHighPressureToolStripMenuItem.Checked = False
            ZeroLowPressureToolStripMenuItem.Checked = False
            ZeroCalibrationO2SensorToolStripMenuItem.Checked = False
            ' Stored in the shared field before the raise, so a subscriber may read either the
            ' argument or SelectedZeroMode and get the same value.
            SelectedZeroMode = "2"
            ' Refresh repaints the control at once, so the cleared checks are drawn before the
            ' ZeroingMode handlers run.
            Me.Refresh()

            RaiseEvent ZeroingMode("Automatic", SelectedZeroMode)

        End If

    End Sub

    ''' <summary>
    ''' Same exclusive-check pattern as the zero-all item, storing "F" as the code.
    ''' </summary>
    Private Sub ZeroFlowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroFlowToolStripMenuItem.Click

        If ZeroFlowToolStripMenuItem.Checked Then
            ZeroAllToolStripMenuItem.Checked = False
            ZeroHighPressureToolStripMenuItem.Checked = False
            ZeroLowPressureToolStripMenuItem.Checked = False
            ZeroCalibrationO2SensorToolStripMenuItem.Checked = False
            SelectedZeroMode = "F"
            Me.Refresh()

            RaiseEvent ZeroingMode("Automatic", SelectedZeroMode)
        End If


    End Sub

    ''' <summary>
    ''' Same exclusive-check pattern, storing "H" as the code.
    ''' </summary>
    Private Sub ZeroHighPressureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroHighPressureToolStripMenuItem.Click

        If ZeroHighPressureToolStripMenuItem.Checked Then
            ZeroFlowToolStripMenuItem.Checked = False
            ZeroAllToolStripMenuItem.Checked = False
            ZeroLowPressureToolStripMenuItem.Checked = False
            ZeroCalibrationO2SensorToolStripMenuItem.Checked = False
            SelectedZeroMode = "H"
            Me.Refresh()
            RaiseEvent ZeroingMode("Automatic", SelectedZeroMode)
        End If

    End Sub

    ''' <summary>
    ''' Same exclusive-check pattern, storing "L" as the code.
    ''' </summary>
    Private Sub ZeroLowPressureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroLowPressureToolStripMenuItem.Click

        If ZeroLowPressureToolStripMenuItem.Checked Then
            ZeroFlowToolStripMenuItem.Checked = False
            ZeroAllToolStripMenuItem.Checked = False
            ZeroHighPressureToolStripMenuItem.Checked = False
            ZeroCalibrationO2SensorToolStripMenuItem.Checked = False
            SelectedZeroMode = "L"
            Me.Refresh()
            RaiseEvent ZeroingMode("Automatic", SelectedZeroMode)
        End If

    End Sub

    Private Sub ZeroCalibrationO2SensorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroCalibrationO2SensorToolStripMenuItem.Click
        If ZeroCalibrationO2SensorToolStripMenuItem.Checked Then
            ZeroFlowToolStripMenuItem.Checked = False
            ZeroAllToolStripMenuItem.Checked = False
            ZeroHighPressureToolStripMenuItem.Checked = False
            ZeroLowPressureToolStripMenuItem.Checked = False
            ' Unlike the single-character codes of the other four items, this mode passes the
            ' whole translation key string as its code.
            SelectedZeroMode = "20147::Zero/Calibration O2% Sensor"
            Me.Refresh()
            RaiseEvent ZeroingMode("Automatic", SelectedZeroMode)
        End If
    End Sub

    Private Sub PbPauseResume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbPauseResume.Click

        ' The label text doubles as the state. "Pause" means a click pauses the test, and any
        ' other text resumes it.
        If LblPauseResume.Text = "Pause" Then
            LblPauseResume.Text = "Resume"
            PbPauseResume.Image = My.Resources.resume3


            ''We need to stop the timer first.If we are not stoping the timer then the test is not going to pause.
            RaiseEvent StopTimer()


            pbProgressBar.Enabled = False
            pbProgressBar.Visible = False
            ' While paused, the progress bar is hidden and the status label carries the translated
            ' paused message instead.
            lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20300:: Test is paused.")

        Else
            LblPauseResume.Text = "Pause"
            PbPauseResume.Image = My.Resources.Pause3

            ''We need to start the timer again. So that the timer will continue from the point it was on.
            RaiseEvent StartTimer()

            pbProgressBar.Enabled = True
            pbProgressBar.Visible = True
            lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20301 ::Test is in Progress.")
            ' After resuming, the label, button and information icon are hidden again, returning
            ' to the state Load leaves them in.
            LblPauseResume.Visible = False
            PbPauseResume.Visible = False
            informationIcon.Visible = False
        End If
    End Sub

    Private Sub ToolbarView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The translator is recreated here before the tooltips are set. The tooltips are assigned
        ' only in this handler.
        commonClassObject = New Common.PlugInConstants
        LblPauseResume.Visible = False
        PbPauseResume.Visible = False
        informationIcon.Visible = False
        ToolTip5.SetToolTip(TBarBtnAbort, commonClassObject.LanguageSet.Translate("VTPlus", "20313::Abort test and return to Ansur (Esc)"))
        ToolTip5.SetToolTip(TBarBtnPrev, commonClassObject.LanguageSet.Translate("VTPlus", "20314::Go to previous test (Ctrl+B)"))
        ToolTip5.SetToolTip(TBarBTnNext, commonClassObject.LanguageSet.Translate("VTPlus", "20315::Go to next test (Ctrl+N)"))
        ToolTip5.SetToolTip(TBarBtnStop, commonClassObject.LanguageSet.Translate("VTPlus", "20316::Stop automatic test (Ctrl+E)"))
        ToolTip5.SetToolTip(TBarBtnStart, commonClassObject.LanguageSet.Translate("VTPlus", "20317::Start automatic test (F9)"))
        ToolTip5.SetToolTip(TBarBtnNA, commonClassObject.LanguageSet.Translate("VTPlus", "20318::Flag test as not applciable (Ctrl+A)"))
        ToolTip5.SetToolTip(TBarBtnSkip, commonClassObject.LanguageSet.Translate("VTPlus", "20319::Skip this test and goto next (Ctrl+K)"))
        ToolTip5.SetToolTip(tBarTools, commonClassObject.LanguageSet.Translate("VTPlus", "20320::Additional features for this test"))
        ToolTip5.Active = True
    End Sub

    ''' <summary>
    ''' Rebuilds the standards submenu. With an empty selection, every limit-value pair is pushed
    ''' through UpdateGridValues in order, and the selection memory and standard label are cleared.
    ''' Otherwise each selected standard becomes a checkable item, the first is checked and
    ''' labelled, and only the pair whose display name matches the remembered selection is pushed to
    ''' the grid and stored as defaultresultobj.
    ''' </summary>
    Public Sub initialize(ByVal iscSelected As AnsurTypeLib.IStandardColl, ByVal LImitValuesListdefault As List(Of KeyValuePair(Of Object, String)))


        Dim menustripcount As Integer = 0
        Dim setcheckedcount As Boolean
        ' Kept for the reset and menu-click handlers, which look pairs up in it by display name.
        LImitValuesListOrig = LImitValuesListdefault

        ' Clearing first means repeated calls never pile up duplicate menu items.
        ToolStripMenuItem1.DropDownItems.Clear()

        If iscSelected.Count = 0 Then
            str_prevchecked = Nothing

            str_checked = Nothing  'Set the value empty 

            ' Each pass clears actuallist before filling it. With pairs A then B, UpdateGridValues
            ' fires twice, but actuallist ends holding only B's key names.
            For i As Integer = 0 To LImitValuesListOrig.Count - 1

                actuallist.Clear()

                RaiseEvent UpdateGridValues(LImitValuesListOrig(i).Key)

                For j As Integer = 0 To LImitValuesListOrig(i).Key.Count - 1
                    actuallist.Add(LImitValuesListOrig(i).Key(j).KeyName)

                Next
            Next

            Me.lblStadard.Text = Nothing
        Else



            ' The collection is indexed from 1, unlike the zero-based list loops. setcheckedcount
            ' records whether the remembered standard is still among those offered.
            For k As Integer = 1 To iscSelected.Count
                If str_prevchecked = iscSelected(k).CompleteName Then
                    setcheckedcount = True
                End If
                ToolStripMenuItem1.DropDownItems.Add(iscSelected(k).CompleteName)
            Next

            ' If the remembered standard is gone, both memories are cleared so the first item
            ' becomes the default below.
            If Not setcheckedcount Then
                str_prevchecked = Nothing
                str_checked = Nothing  'Set the value empty
            End If

            ' Every item is made checkable and compared with the remembered name, but only the
            ' first item, when menustripcount is 1, receives the default check and label.
            For Each bx As ToolStripMenuItem In ToolStripMenuItem1.DropDownItems
                bx.CheckOnClick = True
                menustripcount += 1

                If menustripcount = 1 Then
                    ' With no memory, the first item's text becomes the remembered selection,
                    ' whether or not it is the translated user-defined entry.
                    If (str_prevchecked) Is Nothing Then
                        If bx.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::User defined") Then
                            str_prevchecked = commonClassObject.LanguageSet.Translate("VTPlus", "20974::User defined")
                            bx.Checked = True
                        Else
                            str_prevchecked = bx.Text 'Set the value for initial firt item in the menustrip or free text
                        End If


                    End If
                    bx.Checked = True
                    ' The bare text is shown only when the item equals the untranslated key,
                    ' ignoring case. Any other item X is shown as the translated prefix, a space,
                    ' then X.
                    If bx.Text.ToUpper = ("20974::User defined").ToUpper Then
                        Me.lblStadard.Text = bx.Text
                    Else
                        Me.lblStadard.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20400::Selected Standard:") & " " & bx.Text
                    End If
                End If


                ' A user-defined item resets the memory only while no click has been recorded in
                ' str_checked. Otherwise the clicked name is restored to the memory and label if
                ' it is offered and is not the user-defined entry.
                If (bx.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::User defined")) And (str_checked) Is Nothing Then
                    str_prevchecked = bx.Text  'Its just to set the default value.the default value setting 
                    Me.lblStadard.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20400::Selected Standard:") & " " & bx.Text
                Else
                    For Each item2 As ToolStripMenuItem In ToolStripMenuItem1.DropDownItems
                        If item2.Text = str_checked Then
                            If Not (str_checked) = (commonClassObject.LanguageSet.Translate("VTPlus", "20974::User defined")) Then

                                str_prevchecked = str_checked
                                Me.lblStadard.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20400::Selected Standard:") & " " & str_checked
                            End If
                        End If
                    Next
                End If

                ' A pair is pushed only when its display name equals both this item's text and the
                ' remembered selection, so items other than the remembered one never change the
                ' grid or defaultresultobj.
                For i As Integer = 0 To LImitValuesListOrig.Count - 1


                    If bx.Text.ToString = LImitValuesListOrig(i).Value.ToString And (str_prevchecked) = bx.Text.ToString Then
                        actuallist.Clear()

                        RaiseEvent UpdateGridValues(LImitValuesListOrig(i).Key)
                        TestGuideScreen.defaultresultobj = LImitValuesListOrig(i).Key

                        For j As Integer = 0 To LImitValuesListOrig(i).Key.Count - 1
                            actuallist.Add(LImitValuesListOrig(i).Key(j).KeyName)
                        Next
                    End If

                Next

                bx.CheckOnClick = True 'Without reset the value datagrid is cleared
                If (str_prevchecked) = bx.Text And bx.Checked = True Then

                    bx.Checked = True
                End If

            Next
        End If

        ' Runs on both branches, so the shared reference always points at the instance most
        ' recently initialized.
        SetTestToolBar(Me)
    End Sub

    ''' <summary>
    ''' Pushes every pair in list order, as initialize does for an empty selection, so the grid,
    ''' defaultresultobj and actuallist end on the last pair. Any exception, including one from a
    ''' list that initialize never set, is reported as its stack trace, and then ResetCalc is not
    ''' raised.
    ''' </summary>
    Public Sub ResetCalculationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCalculationsToolStripMenuItem.Click

        Try
            For i As Integer = 0 To LImitValuesListOrig.Count - 1


                actuallist.Clear()

                RaiseEvent UpdateGridValues(LImitValuesListOrig(i).Key)
                TestGuideScreen.defaultresultobj = LImitValuesListOrig(i).Key

                For j As Integer = 0 To LImitValuesListOrig(i).Key.Count - 1
                    actuallist.Add(LImitValuesListOrig(i).Key(j).KeyName)
                Next
            Next

            RaiseEvent ResetCalc()
        Catch ex As Exception

            MessageBox.Show(ex.StackTrace.ToString)
        End Try


    End Sub


    ''' <summary>
    ''' Makes the submenu checks match str_prevchecked using a case-sensitive, culture-aware
    ''' compare. Items before the match are unchecked, the match is checked, and the loop stops
    ''' there, leaving later items as they were. With an empty or null memory, every item is
    ''' unchecked.
    ''' </summary>
    Private Sub reinit()
        For Each it As ToolStripMenuItem In ToolStripMenuItem1.DropDownItems
            it.CheckOnClick = True

            If Not String.IsNullOrEmpty(str_prevchecked) And 0 = String.Compare(str_prevchecked, it.Text) Then

                it.Checked = True
                it.CheckState = CheckState.Checked
                Exit For

            Else

                it.Checked = False
                it.CheckState = CheckState.Unchecked
            End If
        Next

    End Sub
    ''' <summary>
    ''' Gives single selection by checking only the clicked item, found by reference equality. For
    ''' that item the label is updated, its pair is pushed to the grid, both memories take its text,
    ''' and reinit re-syncs the checks.
    ''' </summary>
    Private Sub ToolStripMenuItem1_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripMenuItem1.DropDownItemClicked
        commonClassObject = New Common.PlugInConstants
        Dim i As Integer
        For Each x As ToolStripMenuItem In ToolStripMenuItem1.DropDownItems
            x.Checked = ReferenceEquals(x, e.ClickedItem)

            If x.Checked Then

                ' Same label rule as in initialize: the bare text only when it equals the
                ' untranslated key, ignoring case, and otherwise the translated prefix.
                If x.Text.ToUpper = ("20974::User defined").ToUpper Then
                    Me.lblStadard.Text = x.Text
                Else
                    Me.lblStadard.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20400::Selected Standard:") & " " & x.Text
                End If

                ' With only one offered standard the grid update is skipped. initialize has
                ' already pushed that standard's pair when its name appears in the list.
                If ToolStripMenuItem1.DropDownItems.Count > 1 Then
                    For i = 0 To LImitValuesListOrig.Count - 1

                        If x.Text.ToString = LImitValuesListOrig(i).Value.ToString Then

                            actuallist.Clear()
                            RaiseEvent UpdateGridValues(LImitValuesListOrig(i).Key)
                            TestGuideScreen.defaultresultobj = LImitValuesListOrig(i).Key
                            For j As Integer = 0 To LImitValuesListOrig(i).Key.Count - 1
                                actuallist.Add(LImitValuesListOrig(i).Key(j).KeyName)
                            Next
                        End If

                    Next
                End If

                str_prevchecked = x.Text
                str_checked = x.Text
                x.CheckOnClick = True
                x.CheckState = CheckState.Checked
                ' reinit runs after str_prevchecked takes the clicked text, so it checks that item
                ' and unchecks the ones before it.
                reinit()
            End If
        Next
        ' Runs after the loop, so when no pair matched the clicked name it copies the previous
        ' defaultresultobj unchanged.
        DeviceAccess.DeviceConfiguration.totalParametersselected = TestGuideScreen.defaultresultobj

    End Sub




    ''' <summary>
    ''' Puts the toolbar into its running layout. Progress and status are shown and the standard
    ''' label is hidden. Next, previous, NA, skip and start are disabled with their dimmed images,
    ''' and stop is enabled.
    ''' </summary>
    Public Sub AutoAdvance()
        pbProgressBar.Enabled = True
        pbProgressBar.Visible = True
        lblTestStatus.Visible = True
        lblStadard.Visible = False
        TBarBTnNext.Image = My.Resources.Resources.right_arrow_dis
        TBarBTnNext.Enabled = False
        TBarBtnPrev.Image = My.Resources.Resources.left_arrow_dis
        TBarBtnNA.Image = My.Resources.Resources.NA_dis
        TBarBtnSkip.Image = My.Resources.Resources.Skip_dis
        TBarBtnPrev.Enabled = False
        TBarBtnNA.Enabled = False
        TBarBtnSkip.Enabled = False
        TBarBtnStop.Enabled = True
        TBarBtnStop.Image = My.Resources.Resources._Stop
        TBarBtnStart.Enabled = False
        TBarBtnStart.Image = My.Resources.Resources.Start_dis


    End Sub
    Private Sub informationIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles informationIcon.Click
        Dim mobileMsg As VTMobileZeroingMode
        ' A new window object is created on every click of the information icon.
        mobileMsg = New VTMobileZeroingMode("Automatic Reminder")
        mobileMsg.BringToFront()
        mobileMsg.TitleTranslate()
        mobileMsg.Show()

    End Sub

    Public Sub New()

        commonClassObject = New PlugInConstants
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub TBarBtnAbort_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBarBtnAbort.MouseHover
        TBarBtnAbort.Image = My.Resources.Resources.Delete_Sel
    End Sub

    Private Sub TBarBtnAbort_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBarBtnAbort.MouseLeave
        TBarBtnAbort.Image = My.Resources.Resources.Delete
    End Sub

    ''' <summary>
    ''' Previous swaps to its highlighted image on hover and back on leave, but only while enabled,
    ''' so the dimmed image set by AutoAdvance is kept.
    ''' </summary>
    Private Sub TBarBtnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBarBtnPrev.MouseHover
        If TBarBtnPrev.Enabled Then
            TBarBtnPrev.Image = My.Resources.Resources.left_arrow_Sel
        End If
    End Sub

    Private Sub TBarBtnPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBarBtnPrev.MouseLeave
        If TBarBtnPrev.Enabled Then
            TBarBtnPrev.Image = My.Resources.Resources.left_arrow
        End If
    End Sub

    ''' <summary>
    ''' Re-syncs the checks with the remembered selection whenever the pointer rests on the
    ''' standards menu.
    ''' </summary>
    Private Sub ToolStripMenuItem1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.MouseHover
        reinit()
    End Sub

    Private Sub tBarTools_MouseHover_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBarTools.MouseHover
        tBarTools.Image = My.Resources.Resources.Tools_sel
    End Sub

    ''' <summary>
    ''' The normal tools image is restored on leave only while the button is enabled.
    ''' </summary>
    Private Sub tBarTools_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBarTools.MouseLeave
        If tBarTools.Enabled Then
            tBarTools.Image = My.Resources.Resources.Tools1
        End If

    End Sub

    Private Sub TBarBTnNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBarBTnNext.MouseLeave
        If TBarBTnNext.Enabled Then
            TBarBTnNext.Image = My.Resources.Resources.right_arrow
        End If

    End Sub

    Private Sub TBarBTnNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBarBTnNext.MouseHover

        TBarBTnNext.Image = My.Resources.Resources.right_arrow_Sel

    End Sub

    Private Sub TBarBtnStop_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnStop.MouseHover

        TBarBtnStop.Image = My.Resources.Resources.Stop_Sel

    End Sub

    ''' <summary>
    ''' As with the other buttons, the normal image returns on leave only while the button is
    ''' enabled, so a disabled button keeps its dimmed image from AutoAdvance.
    ''' </summary>
    Private Sub TBarBtnStop_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnStop.MouseLeave
        If TBarBtnStop.Enabled Then
            TBarBtnStop.Image = My.Resources.Resources._Stop
        End If

    End Sub

    ''' <summary>
    ''' The leave handler restores the normal start image only while the button is enabled, keeping
    ''' the dimmed image after AutoAdvance.
    ''' </summary>
    Private Sub TBarBtnStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnStart.MouseLeave
        If TBarBtnStart.Enabled Then
            TBarBtnStart.Image = My.Resources.Resources.Start
        End If

    End Sub

    Private Sub TBarBtnStart_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnStart.MouseHover

        TBarBtnStart.Image = My.Resources.Resources.Start_Sel

    End Sub

    Private Sub TBarBtnNA_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnNA.MouseHover

        TBarBtnNA.Image = My.Resources.Resources.NA_Sel

    End Sub

    ''' <summary>
    ''' The leave handler restores the normal NA image only while the button is enabled.
    ''' </summary>
    Private Sub TBarBtnNA_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnNA.MouseLeave
        If TBarBtnNA.Enabled Then
            TBarBtnNA.Image = My.Resources.Resources.NA
        End If
    End Sub

    ''' <summary>
    ''' The leave handler restores the normal skip image only while the button is enabled.
    ''' </summary>
    Private Sub TBarBtnSkip_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnSkip.MouseLeave
        If TBarBtnSkip.Enabled Then
            TBarBtnSkip.Image = My.Resources.Resources.Skip
        End If
    End Sub

    Private Sub TBarBtnSkip_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarBtnSkip.MouseHover

        TBarBtnSkip.Image = My.Resources.Resources.Skip_Sel

    End Sub

    Private Sub GasSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GasSettingsToolStripMenuItem.Click
        RaiseEvent GasSettings()
    End Sub
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Subscribers are asked to check the connected device first. The filtering item is then
        ' enabled only when no test is running, and otherwise keeps the state it already had.
        RaiseEvent CheckWhichDeviceisConnected()
        If Not TestGuideScreen.isRunning Then
            FilteringModeToolStripMenuItem.Enabled = True
        End If

    End Sub

    Private Sub FilteringModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilteringModeToolStripMenuItem.Click
        ' ShowDialog opens the shared filter dialog modally, so the toolbar waits until the dialog
        ' closes.
        TestGuideScreen.changeFilterMode.ShowDialog()
    End Sub

    Private Sub tBarTools_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBarTools.Click

    End Sub
End Class
