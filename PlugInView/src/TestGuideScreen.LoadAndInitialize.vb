' Supplies the test guide form's load-time setup, its one-time wiring to a test element and test
' setup, and graph clearing. The Load handler and initialize both read and write shared form
' fields such as ITestElementobj, commonClassObject and testDescription; Load relies on initialize
' having already assigned the first two. initialize routes through ApplyTestGuideSettings, which
' raises an event for listeners to set button states, and through InitResultView, which fills the
' result controls and the full-screen view from any stored result. Every method that catches
' exceptions logs the message with the current time and stack trace, then rethrows, so callers
' still see the failure.
#Region " Option Statements "

Option Strict Off
Option Explicit On

#End Region

#Region " Imports "

Imports ansurCore
Imports AnsurTypeLib
Imports Common
Imports DVP_Resources
Imports PlugInConstants = Common.PlugInConstants
Imports Globals = ansurCore.globals
Imports Globals1 = Common.globals
Imports GraphLibrary
Imports PlugInDTO
Imports PlugInPresenter
Imports ccrpTimers6
Imports System.Globalization
#End Region

#Region " TestGuideScreen Class "

Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements ITestGuideView

#Region " Properties "

    ''' <summary>
    ''' Get or sets the Starting Time of a Test
    ''' </summary>
    ''' <value>Time of Starting Test</value>
    ''' <returns>Time of Starting Test</returns>
#Disable Warning BC42301
    ''' <exclude />
    Public Property TestProcedureStartTime() As Date
#Enable Warning BC42301
        Get
            Return Me.TestprocedureStartTimeField
        End Get
        Set(ByVal Value As Date)
            Me.TestprocedureStartTimeField = Value
        End Set
    End Property

    ''' <summary>
    ''' Get or sets the Start Time
    ''' </summary>
    Public Property StartTime() As Date
        Get
            Return Me.StartTimeField
        End Get
        Set(ByVal Value As Date)
            Me.StartTimeField = Value
        End Set
    End Property

    ''' <summary>
    ''' Get or sets the End Time
    ''' </summary>
    Public Property EndTime() As Date
        Get
            Return Me.EndTimeField
        End Get
        Set(ByVal Value As Date)
            Me.EndTimeField = Value
        End Set
    End Property

    ''' <summary>
    ''' Get or sets whether the automatic trend is enabled
    ''' </summary>
    Public Property IsAutomaticTrendEnabled() As Boolean
        Get
            Return Me.isAutomaticTrend
        End Get
        Set(ByVal Value As Boolean)
            Me.isAutomaticTrend = Value
        End Set
    End Property

    ''' <summary>
    ''' Disables the close button of the window.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' 512 is the Win32 CS_NOCLOSE class style bit. It is ORed into the base class style so
            ' the other styles are kept, and it greys out the window's close box.
            cp.ClassStyle = cp.ClassStyle Or 512
            Return cp
        End Get
    End Property

#Disable Warning BC42301

#Disable Warning BC42301
#Enable Warning BC42301

#Disable Warning BC42301

#Disable Warning BC42301
#Enable Warning BC42301

#Disable Warning BC42301
#Enable Warning BC42301

#End Region

#Region " Methods "

#Region " Event Handlers "
#Disable Warning BC42301
#Disable Warning BC42301
#Enable Warning BC42301

    ''' <summary>
    ''' Load the Test Guide Screen
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">An <see cref="T:System.EventArgs" /> that contains the 
    ''' event data.</param>
    Private Sub FormTestGuide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Try

            Dim rm As New GResourceLocatorClass
            ' The reminder timer stays off while the form is being set up.
            tmrVTMAutoReminder.Enabled = False
            Me.Icon = Icon.FromHandle(CType(CType(rm.RES_LoadIcon(EIconResourceID__.ICON_MODULE_ICO), stdole.Picture).Handle, System.IntPtr))

            Me.BackColor = System.Drawing.Color.FromArgb(198, 219, 255)
            UcMinMAxAvg1.Visible = True
            If ITestElementobj.Info.Description.Length >= 6 Then
                If ITestElementobj.Info.Description.Substring(0, 5) = "{\rtf" Then
                    UcMinMAxAvg1.tbTestDesc.Rtf = ITestElementobj.Info.Description
                ElseIf ITestElementobj.Info.Description.Substring(0, 6) = "<html>" Then
                    UcMinMAxAvg1.SetHTMLControl(ITestElementobj.Info.Description)
                ElseIf ITestElementobj.Info.Description.Substring(0, 4) = "http" Then
                    UcMinMAxAvg1.SetLinkControl(ITestElementobj.Info.Description)
                ElseIf testDescription = String.Empty Then
                    UcMinMAxAvg1.tbTestDesc.Text = ITestElementobj.Info.Description
                ElseIf testDescription <> String.Empty Then
                    If testDescription.StartsWith("{\rtf", System.StringComparison.Ordinal) Then
                        UcMinMAxAvg1.tbTestDesc.Rtf = testDescription
                    ElseIf testDescription.StartsWith("<html>", System.StringComparison.Ordinal) Then
                        UcMinMAxAvg1.SetHTMLControl(testDescription)
                    ElseIf testDescription.StartsWith("http", System.StringComparison.Ordinal) Then
                        UcMinMAxAvg1.SetLinkControl(testDescription)
                    End If
                End If
            Else
                UcMinMAxAvg1.tbTestDesc.Text = ITestElementobj.Info.Description
            End If

            ' When the guide is not auto-advancing, a new high-resolution timer is created and the
            ' guide is reset. The Stop button is disabled and its disabled image is shown, so no
            ' stop is offered before a run starts.
            If Not AutoAdvanceTag Then
                Timer_MccrpTimer = New ccrpTimer
                ResetTestGuide()

                AxXTgToolbar.TBarBtnStop.Enabled = False

                AxXTgToolbar.TBarBtnStop.Image = My.Resources.Stop_dis
            End If

            tbComment.Visible = False
            UcDeviceUnderTest1.Visible = False
            UcHelpScreen1.Visible = False

            ' The waveform panel starts visible only when both conditions hold; in every other
            ' case it is hidden.
            If autoAdv = True And ITestElementobj.ID = 2 Then
                UCWaveform.Visible = True
            Else
                UCWaveform.Visible = False
            End If

            ' The waveform control is told which test is executing, so data it receives can be
            ' matched to this test.
            UCWaveform.TestIDExecuting = ITestElementobj.TestID

            ' Both fields are cleared after the description logic above has read testDescription,
            ' so a stale value cannot leak into the next load.
            commentDetails = String.Empty
            testDescription = String.Empty
            lblTabDescription.Text = ITestElementobj.Info.Name

            ResultViewPresenter.str_LabelName = ITestElementobj.Info.Name

            ' Tab 1 gets its normal image and every other tab gets its "_dis" image, so the
            ' description tab appears to be the active one.
            btnTab1.Image = My.Resources.img_1

            TabHelp.Image = My.Resources.img_5_dis
            btnTab2.Image = My.Resources.img_2_dis
            btnTab3.Image = My.Resources.img_3_dis
            TabWaveform1.Image = My.Resources.img_4_dis
            btnMTIData.Image = My.Resources.img_6_dis

            ' If a test is already running, the waveform tab's click handler is called directly so
            ' the form opens on the live waveform. The trend is then cleared on the next line.
            If isRunning Then
                TabWaveform_Click(sender, e)
            End If

            UCWaveform.clearTrend()

            ' Each tooltip text is looked up through the language set in the "VTPlus" section, so
            ' the tooltips follow the selected language.
            Me.ToolTip1.SetToolTip(Me.btnTab1, commonClassObject.LanguageSet.Translate("VTPlus", _
                                                                                   "20909::Test Description"))
            Me.ToolTip1.SetToolTip(btnTab2, commonClassObject.LanguageSet.Translate("VTPlus", _
                                                                                   "20910::Comments"))
            Me.ToolTip1.SetToolTip(btnTab3, commonClassObject.LanguageSet.Translate("VTPlus", _
                                                                                   "20911::Device Under Test"))
            Me.ToolTip1.SetToolTip(TabWaveform1, commonClassObject.LanguageSet.Translate("VTPlus", _
                                                                                   "20912::WaveForm"))
            Me.ToolTip1.SetToolTip(btnMTIData, commonClassObject.LanguageSet.Translate("VTPlus", _
                                                                                   "20335::MTI Data"))
            Me.ToolTip1.SetToolTip(TabHelp, commonClassObject.LanguageSet.Translate("VTPlus", _
                                                                                   "20991::User drawings"))

            Me.ToolTip1.Active = True

            ' The Next button is enabled only when a prior result check has allowed it.
            If resultCheckNext = True Then
                EnableNextButton()
            End If

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)
            ' A bare Throw rethrows the same exception and keeps its original stack trace for the
            ' caller.
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#Region "Initialization"

    ''' <summary>
    ''' Initializes the testGuide Plugin with the configuration data.
    ''' Configuration data is retriever from the ITestsetUp and the
    ''' ITestElement assosciated as its part.
    ''' </summary>
    ''' <param name="iteOwner">Test Element Object</param>
    ''' <param name="ITestSetUp">TestSetup Object</param>
    Public Sub initialize(ByVal iteOwner As Object, ByVal ITestSetUp As ITestSetup, ByVal testcount As Integer)
        Try
            Dim clsglobalsObj As New GAnsurCoreUtils
            ' The zeroing reminder is flagged as visible again each time the guide is initialized.
            VTMobileZeroingMode.isReminderVisible = True
            ' A fresh constants object is created here, and its LanguageSet is used for all
            ' translations in this form, including those done later in Load.
            commonClassObject = New PlugInConstants
            ' DirectCast throws InvalidCastException when iteOwner is not an ITestElement. That
            ' exception lands in the generic Catch below, where it is logged and rethrown.
            ITestElementobj = DirectCast(iteOwner, ITestElement)
            ITestSetUp = ITestSetUp

            ' The shared serial number is reset so a value from a previous test is not carried
            ' into this one.
            PlugInConstants.SerialNumber = Nothing

            TestID = ITestElementobj.TestID

#Disable Warning BC42016 ' Implicit conversion from 'int' to 'long'.
            ' The full-screen controls are initialized first. The waveform is then given the test
            ' ID before LoadUsercontrols, because the controls are loaded for that ID.
            UCFullScreen.InitializeUserControls()

            UCWaveform.CTestID = TestID
#Enable Warning BC42016 ' Implicit conversion from 'int' to 'long'.

            UCWaveform.LoadUsercontrols()

            Me.lblDeviceSerialNumber.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20334::Serial Number")

            If Not ITestElementobj Is Nothing Then
                ' For the leak test, the graph title key is chosen from the configured pressure
                ' port: high, low or airway. Any other value uses the "no items selected" text.
                ' Gas settings are disabled in the toolbar for this test.
                If ITestElementobj.TestID = Common.PlugInConstants.LeakTestId Then
                    TestResultView.IsLeakTest = True
                    Dim ltppObj As Object
                    Dim ltp As Preference
                    Dim strLTParam As String
                    ' Option Strict Off allows the late-bound access to PreferenceObject here. The
                    ' configuration is used without a compile-time type.
                    ltppObj = ITestElementobj.Configuration
                    ltp = ltppObj.PreferenceObject
                    If ltp.VentilatorTestSettings.VTPlus.PressurePort.SetValue = Common.EnumProximal.PROXIMAL_HIGHPRESSURE Then       'flag indicates that the Sensor is set to High Pressure
                        strLTParam = "20264::HighPressure"
                    ElseIf ltp.VentilatorTestSettings.VTPlus.PressurePort.SetValue = Common.EnumProximal.PROXIMAL_LOWPRESSURE Then
                        strLTParam = "20263::LowPressure"

                    ElseIf ltp.VentilatorTestSettings.VTPlus.PressurePort.SetValue = Common.EnumProximal.PROXIMAL_AIRWAYPRESSURE Then
                        strLTParam = "20262::AirwayPressure"
                    Else
                        strLTParam = "20835::(No Items Selected)"
                    End If
                    AxXTgToolbar.GasSettingsToolStripMenuItem.Enabled = False
                    UCWaveform.LoadLTGraphTitleText(strLTParam)
                Else
                    TestResultView.IsLeakTest = False
                End If
            End If

            ' The full-screen view is placed in the same parent form as the waveform control.
            UCFullScreen.Parent = UCWaveform.ParentForm

            totalCount = testcount

            Dim TestGuideCaption As String
            TestGuideCaption = clsglobalsObj.CreateTestGuideCaption(ITestElementobj)
            ' The form's current bounds are stored in rectObj just before the
            ' default-configuration event is raised. Any handler that reads rectObj therefore sees
            ' up-to-date values.
            rectObj.iLeft = Me.Left
            rectObj.iTop = Me.Top
            rectObj.iWidth = Me.Width
            rectObj.iHeight = Me.Height
            RaiseEvent TestGuide_LoadDefaultConfigData()

            ' Listeners set the button states at this point, before the result view is built.
            ApplyTestGuideSettings()

            ' False means the standard (non-trend) result view is built from the selected
            ' standards.
            InitResultView(ITestSetUp.SelectedStandards, False)

            UcDeviceUnderTest1.Initialize(ITestSetUp)
            ' Any comment already stored with the element's result is shown in the comment box.
            If Not ITestElementobj.Result Is Nothing Then
                tbComment.Text = ITestElementobj.Result.Comment
            End If

            UcMinMAxAvg1.tbTestDesc.Text = testDescription

            ' Two presenters are created. One is bound to this view through Initialize; the other
            ' is constructed with the view and used to translate the control captions, including
            ' the caption built above.
            testGuidePresenterObject = New TestGuidePresenter
            testGuidePresenterObject.Initialize(Me)
            testPresenterObject = New TestGuidePresenter(Me)
            testPresenterObject.TranslateTestGuideControls(TestGuideCaption)

            ' The comparison is exact and case-sensitive, so the status label is forced visible
            ' only for this exact text.
            If lblTestStatus.Text = "NOT APPLICABLE" Then
                lblTestStatus.Visible = True
            End If

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)

            Throw

        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)

            Throw

        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Clear the Graph Points.
    ''' </summary>
    Public Sub ClearGraph()

        ' When the main waveform has no pipeline yet, the graphs are resumed through an event
        ' instead of being cleared.
        If Not Me.UCWaveform.gphPipeline Is Nothing Then
            Me.UCWaveform.gphPipeline.Clear()
        Else
            RaiseEvent ResumeWaveFormGraphs()
        End If

        ' The three full-screen graphs are cleared only if their pipelines exist. Their trends,
        ' like the main waveform's, are cleared unconditionally below.
        If Not Me.UCFullScreen.UcGraphsBottom.gphPipeline Is Nothing Then
            Me.UCFullScreen.UcGraphsBottom.gphPipeline.Clear()
        End If

        If Not Me.UCFullScreen.UcGraphsMiddle.gphPipeline Is Nothing Then
            Me.UCFullScreen.UcGraphsMiddle.gphPipeline.Clear()
        End If

        If Not Me.UCFullScreen.UcGraphsTop.gphPipeline Is Nothing Then
            Me.UCFullScreen.UcGraphsTop.gphPipeline.Clear()
        End If

        UCWaveform.clearTrend()
        UCFullScreen.UcGraphsBottom.clearTrend()
        UCFullScreen.UcGraphsMiddle.clearTrend()
        UCFullScreen.UcGraphsTop.clearTrend()

    End Sub
    ''' <summary>
    ''' Control Test Result ,FullScreen
    ''' and progress bar.
    ''' </summary>
    ''' <param name="iscSelected">Selected Test Standards </param>
    ''' <param name="fIsTrendTest">True if Switch to Trend Button is clicked </param>
    Private Sub InitResultView(ByVal iscSelected As IStandardColl, ByVal fIsTrendTest As Boolean)

        Try
            ' The result control and the toolbar are both given LImitValuesListdefault, so they
            ' work from the same default limit values.
            UcTestResult1.Initialize(Me, ITestElementobj, iscSelected, fIsTrendTest, LImitValuesListdefault)
            AxXTgToolbar.initialize(iscSelected, LImitValuesListdefault)
            UcTestResult1.Visible = True

            Dim DocResult As IResultData = ITestElementobj.Result

            ' The full-screen result display is filled only for a stored result whose status is
            ' Pass or Fail. A missing result or any other status leaves it untouched.
            If DocResult IsNot Nothing Then
                If DocResult.Status = EResultStatus.erPass Or _
                    DocResult.Status = EResultStatus.erFail Then
                    UCFullScreen.Initialize(ITestElementobj, Me, False, Nothing, False, 0, False, 0, "", "")
                    UCFullScreen.DisplayResults(DocResult, Me)
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception when initializing the class." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' function to apply the button status to the Test Guide.
    ''' </summary>
    Private Sub ApplyTestGuideSettings()
        Try

            ' Button states are set by whoever handles this event. An exception from a handler
            ' comes back through this call, where it is logged and rethrown.
            RaiseEvent TestGuide_GetButtonStatus()

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while applying the button status to the Test Guide." + _
                        System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                        ex.StackTrace, EnumMessageType.Error)
            Throw

        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while applying the button status to the Test Guide." + _
                              System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                              ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while applying the button status to the Test Guide." + _
                                     System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + _
                                     ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Process Button Click Event for the "No Selected Item" button 
    ''' in the Result Control
    ''' </summary>
    ''' <param name="sKey">Resource ID Of the Object Clicked</param>
    Private Sub ProcessBtn(ByVal sKey As String)

    End Sub

#End Region

End Class

#End Region
