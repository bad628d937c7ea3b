' Switches the test guide form between its content tabs and fills the graph selector for a running
' test. Every tab handler first hides the full-screen button and the graph selector. Then, unless
' StopCheck is set, it recolors the form, gives the clicked tab its active image and the other
' five their disabled image, shows one content control while hiding the other five, and sets the
' tab description label. Any exception is logged with a timestamp and stack trace and then
' rethrown. PopulateCmbSelectGraph adds waveform titles to the graph selector only while
' isRunning, choosing the channels by the current test ID.
#Region "Imports"

Imports PlugInPresenter
Imports Common
Imports DeviceAccess
#End Region

#Region "Class TestGuideScreen Event Handlers"
Partial Public Class TestGuideScreen : Inherits System.Windows.Forms.Form : Implements ITestGuideView

#Region "Member Variable"

    ''' <summary>
    ''' Used to convert string from one language to corresponding language
    ''' </summary>
    ''' <remarks>Added for MultiLanguage</remarks>
    Private gtranslateobj As New ansurCore.GTranslateClass
    ''' <summary>
    ''' Used for reading properties file
    ''' </summary>
    ''' <remarks>Added for MultiLanguage Changes</remarks>
    Private gAnsurCoreUtilsObj As New ansurCore.GAnsurCoreUtils
    ''' <summary>
    ''' Created once per form instance; it is not used by the code in this class part.
    ''' </summary>
    Private rectObj As RECTP = New RECTP()
    Public ConfigDataObj As Object = New Object()

    Private testStarted As Boolean = False
    ''' <summary>
    ''' This list contain the limit values of the selected test.
    ''' </summary>
    Public LImitValuesListdefault As New List(Of KeyValuePair(Of Object, String))
    Private byteList As New List(Of Byte)

#End Region

    ''' <summary>
    ''' Fields declared with Dim at class level are Private; each of these lists starts empty for
    ''' every new form instance.
    ''' </summary>
    Dim listOfSnapshotKeys As New List(Of String)
    Dim listOfRecordOption As New List(Of String)
    Dim listOfTrend As New List(Of String)

    ''' <summary>
    ''' Public and initially False; nothing in this part of the class reads or writes it.
    ''' </summary>
    Public resultCheckNext As Boolean = False
    Dim fullscreenCheck As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before anything else, because every handler below uses
    ''' designer-created controls that exist only after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the test description tab, backed by UcMinMAxAvg1. Its label takes the test element's
    ''' own name, which goes through no translation, unlike the other tabs.
    ''' </summary>
    Private Sub btnTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTab1.Click
        Try

            ' These two are hidden before StopCheck is tested, so they disappear even when the tab
            ' itself is left unchanged.
            btnFullScreenView.Visible = False
            cmbSelectGraph.Visible = False

            ' While StopCheck is True, the click changes nothing else and the previously shown tab
            ' stays in place.
            If Not StopCheck Then


                ' Each tab has its own background color so the user can tell which one is active;
                ' this tab uses light blue, RGB(198, 219, 255).
                BackColor = Color.FromArgb(198, 219, 255)
                btnTab1.Image = My.Resources.img_1
                TabHelp.Image = My.Resources.img_5_dis
                btnTab2.Image = My.Resources.img_2_dis
                btnTab3.Image = My.Resources.img_3_dis
                TabWaveform1.Image = My.Resources.img_4_dis
                btnMTIData.Image = My.Resources.img_6_dis

                UcMinMAxAvg1.Visible = True
                ' tbComment is reused by the comments tab, so hiding it here is what keeps two
                ' content controls from showing together.
                tbComment.Visible = False 'hide the commn control. teh control is heare to genarize teh interface to anyc dependednt programs. like gas flow analyzer program
                pnlMTIData.Visible = False
                UcDeviceUnderTest1.Visible = False
                UcHelpScreen1.Visible = False
                UCWaveform.Visible = False

                ' If ITestElementobj or its Info is Nothing, the resulting NullReferenceException
                ' falls to the general Catch below, is logged and rethrown.
                lblTabDescription.Text = ITestElementobj.Info.Name
            End If

        Catch gasexp As GasFlowAnalyzerException
            ' The specific exception types must come before the general Exception catch, or that
            ' catch would take them first. Throw without an argument keeps the original stack
            ' trace, and because this is an event handler, the rethrown exception reaches the
            ' Windows Forms message loop.
            LogMessages(Me, "Exception while loading the Test Description component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & gasexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comexp As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while loading the Test Description component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & comexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogMessages(Me, "Exception while loading the Test Description component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shows the comments tab, which consists of the shared tbComment text box.
    ''' </summary>
    Private Sub btnTab2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTab2.Click
        Try


            btnFullScreenView.Visible = False
            cmbSelectGraph.Visible = False
            If Not StopCheck Then

                BackColor = Color.FromArgb(255, 255, 192)
                btnTab2.Image = My.Resources.img_2
                btnTab1.Image = My.Resources.img_1_dis
                btnTab3.Image = My.Resources.img_3_dis
                TabHelp.Image = My.Resources.img_5_dis
                TabWaveform1.Image = My.Resources.img_4_dis
                btnMTIData.Image = My.Resources.img_6_dis


                ' The box becomes read-only while a test is running and editable otherwise, and
                ' this is checked again on every click. A test that starts or stops while this tab
                ' is already showing keeps the earlier setting until the tab is clicked again.
                tbComment.Visible = True
                'isRunning is True meaning Test are getting executed. So Comment box should be Read only.
                If isRunning = True Then
                    tbComment.ReadOnly = True
                Else
                    tbComment.ReadOnly = False
                End If
                ' Set on every visit; it only makes sure long comments can be scrolled.
                tbComment.ScrollBars = ScrollBars.Vertical
                UcMinMAxAvg1.Visible = False
                pnlMTIData.Visible = False
                UcDeviceUnderTest1.Visible = False
                UcHelpScreen1.Visible = False
                UCWaveform.Visible = False

                ' The label text comes from the language set, using the same section name and key
                ' format as the DUT and Help tabs.
                lblTabDescription.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20910::Comments")
            End If

        Catch gasexp As GasFlowAnalyzerException
            LogMessages(Me, "Exception while loading the Comment component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & gasexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comexp As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while loading the Comment component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & comexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogMessages(Me, "Exception while loading the Comment component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shows the device-under-test tab. The user control stays visible while a test runs, but its
    ''' grid is disabled so its values cannot be edited during execution.
    ''' </summary>
    Private Sub btnTab3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTab3.Click
        Try

            btnFullScreenView.Visible = False
            cmbSelectGraph.Visible = False

            If Not StopCheck Then


                BackColor = Color.FromArgb(214, 247, 223)
                btnTab3.Image = My.Resources.img_3
                btnTab1.Image = My.Resources.img_1_dis
                btnTab2.Image = My.Resources.img_2_dis
                TabWaveform1.Image = My.Resources.img_4_dis
                TabHelp.Image = My.Resources.img_5_dis
                btnMTIData.Image = My.Resources.img_6_dis


                UcDeviceUnderTest1.Visible = True
                'isRunning is True meaning Test are getting executed. So DUT grid should be disabled.
                If isRunning = True Then
                    ' Only the inner grid is disabled, not UcDeviceUnderTest1 itself, so the rest
                    ' of that control keeps its enabled state.
                    UcDeviceUnderTest1.dgvDeviceUnderTest.Enabled = False
                Else
                    UcDeviceUnderTest1.dgvDeviceUnderTest.Enabled = True
                End If
                UcMinMAxAvg1.Visible = False
                tbComment.Visible = False
                UcHelpScreen1.Visible = False
                UCWaveform.Visible = False
                pnlMTIData.Visible = False
                lblTabDescription.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20911::Device Under Test")
            End If
        Catch gasexp As GasFlowAnalyzerException
            LogMessages(Me, "Exception while loading the DUT component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & gasexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comexp As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while loading the DUT component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & comexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogMessages(Me, "Exception while loading the DUT component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Shows the help tab and, on each visit, re-translates the help tree's node captions so they
    ''' follow the current language.
    ''' </summary>
    Private Sub TabHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabHelp.Click
        Try


            btnFullScreenView.Visible = False
            cmbSelectGraph.Visible = False


            If Not StopCheck Then

                ' Here the label is set before the images and visibility, unlike the other tabs;
                ' the order has no effect because nothing in between reads it.
                lblTabDescription.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20913::Help")
                BackColor = Color.FromArgb(240, 240, 240)
                TabHelp.Image = My.Resources.img_5
                btnTab1.Image = My.Resources.img_1_dis
                btnTab2.Image = My.Resources.img_2_dis
                btnTab3.Image = My.Resources.img_3_dis
                TabWaveform1.Image = My.Resources.img_4_dis
                btnMTIData.Image = My.Resources.img_6_dis

                UcMinMAxAvg1.Visible = False
                tbComment.Visible = False
                UcHelpScreen1.Visible = True
                UcDeviceUnderTest1.Visible = False
                UCWaveform.Visible = False
                pnlMTIData.Visible = False

                ' Nodes are looked up by key. If a key is missing from the tree, the indexer
                ' returns Nothing, the chained access throws, and the HELP error is logged and
                ' rethrown, leaving the remaining captions untranslated.
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20992::How to attach a ventilator to:")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN1").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20993::The VT PLUS and VTPLUS HF")
                ' The same translation key is used for each "On Y Piece" node under the different
                ' device branches, so all of them show identical text.
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN1").Nodes("VTPlusonYPiece").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20995::On Y Piece")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN1").Nodes("VTPlusInsp").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20996::On Inspiratory limb")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN1").Nodes("VTPlusExp").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20997::On Expiratory limb")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN2").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20994::The VT Mobile")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN2").Nodes("VTMonYpiece").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20995::On Y Piece")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN2").Nodes("VTMonInsp").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20996::On Inspiratory limb")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN2").Nodes("VTMonExp").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20997::On Expiratory limb")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN3").Text = commonClassObject.LanguageSet.Translate("VTPlus", "00000::The VT 305")
                UcHelpScreen1.tvHelpMenu.Nodes("N1").Nodes("CN3").Nodes("VT305onYPiece").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20995::On Y Piece")
                ' N2 and N3 reuse the device captions from N1, so one translation change updates
                ' the device names in all three branches.
                UcHelpScreen1.tvHelpMenu.Nodes("N2").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20998::How to attach a wallmount pressure to the high pressure port of:")
                UcHelpScreen1.tvHelpMenu.Nodes("N2").Nodes("VTPlusHighPressure").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20993::The VT PLUS and VTPLUS HF")
                UcHelpScreen1.tvHelpMenu.Nodes("N2").Nodes("HighPressuretoVTM").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20994::The VT Mobile")
                UcHelpScreen1.tvHelpMenu.Nodes("N3").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20999::How to measure a low pressure to the low pressure port of:")
                UcHelpScreen1.tvHelpMenu.Nodes("N3").Nodes("VTPlusLowPressue").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20993::The VT PLUS and VTPLUS HF")
                UcHelpScreen1.tvHelpMenu.Nodes("N3").Nodes("LowPressuretoVTM").Text = commonClassObject.LanguageSet.Translate("VTPlus", "20994::The VT Mobile")
            End If

        Catch gasexp As GasFlowAnalyzerException
            LogMessages(Me, "Exception while loading the HELP component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & gasexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch comexp As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while loading the HELP component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & comexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch exp As Exception
            LogMessages(Me, "Exception while loading the HELP component." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exp.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds selectable graph titles for the running test, one per channel that has data. A channel
    ''' counts only when its array in graphvalues has a length above zero. Titles are appended, and
    ''' the list is not cleared here first.
    ''' </summary>
    Private Sub PopulateCmbSelectGraph(ByVal graphvalues As GraphParameters)

        ' When no test is running, the selector is left exactly as it was.
        If isRunning Then
            ' The full breadth test can list up to six channels, always in this order: flow,
            ' airway pressure, volume, low pressure, high pressure, oxygen.
            If ITestElementobj.TestID = Common.PlugInConstants.FullBreadthParameterTestId Then

                If graphvalues.Flow.Length > 0 Then
                    cmbSelectGraph.Items.Add(Result.waveformdata.FlowTable.Title)
                End If
                If graphvalues.AirwayPressure.Length > 0 Then
                    cmbSelectGraph.Items.Add(Result.waveformdata.AirwayPressure.Title)
                End If
                If graphvalues.Volume.Length > 0 Then
                    cmbSelectGraph.Items.Add(Result.waveformdata.VolumeTable.Title)
                End If
                If graphvalues.LowPressure.Length > 0 Then
                    cmbSelectGraph.Items.Add(Result.waveformdata.LowPressure.Title)
                End If
                If graphvalues.HighPressure.Length > 0 Then
                    cmbSelectGraph.Items.Add(Result.waveformdata.HighPressure.Title)
                End If
                If graphvalues.Oxygen.Length > 0 Then
                    cmbSelectGraph.Items.Add(Result.waveformdata.OxygenTable.Title)
                End If
            ElseIf ITestElementobj.TestID = Common.PlugInConstants.LeakTestId Then
                ' The leak test lists at most one channel, the one on SelectedPressurePort, and
                ' takes its title from the clone data object rather than from the table. Any other
                ' port value adds nothing.
                If SelectedPressurePort = CommonPressure.Highpressure Then
                    If graphvalues.HighPressure.Length > 0 Then
                        cmbSelectGraph.Items.Add(Result.waveformdata.waveformHighPressureDataClone.Title)
                    End If
                ElseIf SelectedPressurePort = CommonPressure.Lowpressure Then
                    If graphvalues.LowPressure.Length > 0 Then
                        cmbSelectGraph.Items.Add(Result.waveformdata.waveformLowPressureDataClone.Title)
                    End If
                ElseIf SelectedPressurePort = CommonPressure.AirwayPressure Then
                    If graphvalues.AirwayPressure.Length > 0 Then
                        cmbSelectGraph.Items.Add(Result.waveformdata.waveformAirwayPressureDataClone.Title)
                    End If
                End If
            ElseIf ITestElementobj.TestID = Common.PlugInConstants.ContinuosFlowTestId Then

                ' The continuous flow test offers only flow and oxygen. Test IDs not matched by
                ' any branch add no items at all.
                If graphvalues.Flow.Length > 0 Then
                    cmbSelectGraph.Items.Add(Result.waveformdata.FlowTable.Title)
                End If
                If graphvalues.Oxygen.Length > 0 Then
                    cmbSelectGraph.Items.Add(Result.waveformdata.OxygenTable.Title)
                End If
            End If
            ' The first item is selected when there is one. For example, a continuous flow run
            ' with 500 flow samples and an empty oxygen array yields a single item, the flow
            ' title, at index 0. Setting SelectedIndex raises the combo box's SelectedIndexChanged
            ' event.
            If cmbSelectGraph.Items.Count > 0 Then
                cmbSelectGraph.SelectedIndex = 0
            End If
        End If
    End Sub

End Class
#End Region
