' Exposes the setup view's test id, presenter, callback and per-test configuration objects to the
' host through ICustomSetupView, ICustomControl and IDialog, and handles locking and start-up for
' the plug-in. Initialize must run first. It casts the host's data to IConfigData, prepares the
' three embedded sub-views, creates the CustomSetupPresenter and hands it the test object chosen
' by TestId. The test-object properties pass straight through to that presenter, so they read and
' write its state. Locked then enables or disables groups of controls: the full-breath group for
' test ids 1000 and 3000, and the leak-test group for 2000.
Imports Common
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Common.Resources
Imports PlugInPresenter
Imports PlugInDTO
Imports AnsurTypeLib

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomSetupView, ICustomControl, IDialog

#Region "Controls"

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses can attach to them, and most
    ''' of them are switched on and off by the Locked setter below.
    ''' </summary>
    Friend WithEvents lblVT305ZeroingModeLabel As System.Windows.Forms.Label
    Friend WithEvents chkFBVT305PressurePort As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkVT305FBListBoxTidalVolume As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkVT305FBListBoxZeroMode As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkVT305FBListBoxFlowPort As System.Windows.Forms.CheckedListBox
    Friend WithEvents AdvanceViewControl As PlugInView.AdvanceView
    Friend WithEvents GasTypeViewControl As PlugInView.GasTypeView
    Friend WithEvents CorrectionModeViewControl As PlugInView.CorrectionModeView
    Friend WithEvents lblVT305FlowPortSensor As System.Windows.Forms.Label
    Friend WithEvents lblVT305TidalVolume As System.Windows.Forms.Label
    Friend WithEvents lblVT305ZeroingMode As System.Windows.Forms.Label
    Friend WithEvents cboFBAutomaticSnapshot As System.Windows.Forms.ComboBox
    Friend WithEvents chkFBAutomaticSnapShot As System.Windows.Forms.CheckBox
    Friend WithEvents cboLTAutomaticSnapshot As ComboBox
    Friend WithEvents chkLTAutomaticSnapShot As CheckBox

#End Region

#Region "ICustomSetupView Implementation"

    Public Event Change As EventHandler(Of EventArgs)

    Public Event UpdateObjects As EventHandler(Of EventArgs)

    ''' <summary>
    ''' Property to retrieve the Test Id
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TestId As Long Implements ICustomSetupView.TestId
        Get
            ' TestId picks the branch in both Locked and Initialize. Ids 1000 and 3000 use the
            ' full-breath controls and 2000 uses the leak-test controls. Any other value changes
            ' no control and loads no test object, so it must be set before Initialize runs.
            Return m_testId
        End Get
        Set(value As Long)
            m_testId = value
        End Set
    End Property

    ''' <summary>
    ''' Set the Control Interface pointer
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CustomControl As ICustomControl
        Get
            Return customControlInterface
        End Get
        Set(value As ICustomControl)
            ' Plain pass-through to the backing field; setting it does no validation and raises no
            ' event.
            customControlInterface = value
        End Set
    End Property

    ''' <summary>
    ''' Whether loading from the xml file.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LoadingXml As Boolean
        Get
            Return loadingFromFile
        End Get
        Set(value As Boolean)
            ' The setter only records the flag, so any behaviour that depends on it has to read
            ' it.
            loadingFromFile = value
        End Set
    End Property

    ''' <summary>
    ''' Create an object for class custompresenter.================================
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PresenterObject As CustomSetupPresenter
        Get
            ' Initialize replaces this with a new CustomSetupPresenter built around this view, so
            ' a presenter assigned before Initialize does not survive it.
            Return customSetupPresenterObject
        End Get
        Set(value As CustomSetupPresenter)
            customSetupPresenterObject = value
        End Set
    End Property

    ''' <summary>
    ''' Retrieve the setup values
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetValue() As String()
        ' Returns whatever setValueChange currently holds; the method computes nothing itself.
        Return setValueChange
    End Function

    ''' <summary>
    ''' Property to access the LeakTestObject
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LeakTestObject As ILeakTest
        Get
            ' This property and the three after it keep no state of their own. They read and write
            ' the presenter's interfaces, so they depend on PresenterObject being assigned, which
            ' Initialize does.
            Return PresenterObject.LeakTestInterface
        End Get
        Set(value As ILeakTest)
            PresenterObject.LeakTestInterface = value
        End Set
    End Property

    ''' <summary>
    ''' Property to access the FullBreath Parameter Test Object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FullBreathObject As IFullBreathParameterTest
        Get
            Return PresenterObject.FullBreathInterface
        End Get
        Set(value As IFullBreathParameterTest)
            PresenterObject.FullBreathInterface = value
        End Set
    End Property

    ''' <summary>
    ''' Property to access the Continuous flow Object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ContinuousFlowTestObject As IContinuousFlowTest
        Get
            Return PresenterObject.ContinuousFlowTestInterface
        End Get
        Set(value As IContinuousFlowTest)
            PresenterObject.ContinuousFlowTestInterface = value
        End Set
    End Property

    ''' <summary>
    ''' Property to access the PreferenceObject
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PreferenceInterface As IPreference
        Get
            Return PresenterObject.Preference
        End Get
        Set(value As IPreference)
            PresenterObject.Preference = value
        End Set
    End Property

    ''' <summary>
    ''' Maintains instance of host applications Callback.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CallBack As ICallBack Implements ICustomControl.CallBack
        Get
            ' Holds the host's callback for the ICustomControl contract. It is separate from
            ' CustomControl, which keeps an ICustomControl reference.
            Return callbackObject
        End Get
        Set(value As ICallBack)
            callbackObject = value
        End Set
    End Property
#End Region

#Region "IDialog Implementation"
    Public ReadOnly Property hWnd As Integer Implements IDialog.hWnd, ICustomControl.hWnd
        Get
            ' Reading Handle forces the window handle to be created if it does not exist yet, so
            ' querying hWnd early makes the control build its window.
            Return Handle.ToInt32
        End Get
    End Property

    Public Overloads Property Visible As Boolean Implements IDialog.Visible, ICustomControl.Visible
        Get
            ' Overloads hides the base Visible so that one property satisfies both interface
            ' members while passing straight through to the control's own visibility.
            Return MyBase.Visible
        End Get
        Set(value As Boolean)
            MyBase.Visible = value
        End Set
    End Property

#End Region

#Region "Initialize"

    ''' <summary>
    ''' Maps to the lock property of IDialog control
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Locked As Boolean Implements IDialog.Locked, ICustomControl.Locked

        Get
            ' Returns the last value stored by the setter, even when no controls were changed
            ' because the test id matched neither branch.
            Return controlLocked
        End Get

        Set(value As Boolean)
            Try
                ' Only a real change does anything. For example, setting Locked = True twice in a
                ' row disables the controls once, and the second call skips every assignment.
                If value <> controlLocked Then
                    'To lock all control based on configuration
                    controlLocked = value
                    ' The flag is stored before any control is touched. If an assignment below
                    ' throws, the empty Catch discards the exception, Locked already reports the
                    ' new value, and the remaining controls keep their old state. Ids 1000 and
                    ' 3000 share this full-breath branch.
                    If TestId = 1000L Or TestId = 3000L Then
                        'groupboxTestSettings
                        txtFBTestExecutionHours.Enabled = Not controlLocked
                        txtFBTestExecutionMinutes.Enabled = Not controlLocked
                        txtFBTestExecutionSeconds.Enabled = Not controlLocked
                        tblFBExecitionSlider.Enabled = Not controlLocked
                        chkFBIndefinite.Enabled = Not controlLocked

                        ' SUPPORT Variants Features
                        chkFBListBoxPressurePort.Enabled = Not controlLocked
                        chkFBListBoxFlowPort.Enabled = Not controlLocked

                        nudFBBreathDetectThreshold.Enabled = Not controlLocked
                        chkFBVTZeroMode.Enabled = Not controlLocked
                        chkFBVTTidalVolume.Enabled = Not controlLocked
                        chkFBListBoxBreathDetectionMode.Enabled = Not controlLocked

                        chkFBVTMTidalVolume.Enabled = Not controlLocked
                        chkFBVTMZeroingMode.Enabled = Not controlLocked

                        'SUPPORT VT 305 Variant ZeroMode,TidalVolume & FlowPort
                        chkVT305FBListBoxZeroMode.Enabled = Not controlLocked
                        chkVT305FBListBoxTidalVolume.Enabled = Not controlLocked
                        chkVT305FBListBoxFlowPort.Enabled = Not controlLocked
                        lblVT305ZeroingMode.Enabled = Not controlLocked
                        lblVT305TidalVolume.Enabled = Not controlLocked
                        chkFBVT305PressurePort.Enabled = Not controlLocked
                        lblVT305FlowPortSensor.Enabled = Not controlLocked

                        cboFBParameterView.Enabled = Not controlLocked
                        cboFBLimitsApply.Enabled = Not controlLocked   ' groupboxStandardParameters Tab
                        lblFBLimitsApply.Enabled = Not controlLocked
                        lblFBParameterView.Enabled = Not controlLocked
                        lblFBPredefinedSettings.Enabled = Not controlLocked
                        cboFBPredefiendSettings.Enabled = Not controlLocked   ' groupboxParameterSetting 3 Tabs

                        ' These columns are made read-only on both lock and unlock, and only for
                        ' test id 1000. Nothing here sets them back to editable. The column check
                        ' skips the grids while they have no columns yet.
                        If (TestId <> 3000L) AndAlso dgvFBParameterView.Columns.Count > 0 AndAlso dgvFBStandardParameters.Columns.Count > 0 Then
                            dgvFBParameterView.Columns("Checked").ReadOnly = True
                            dgvFBParameterView.Columns("DisplayName").ReadOnly = True
                            dgvFBParameterView.Columns("Settings").ReadOnly = True
                            dgvFBParameterView.Columns("Unit").ReadOnly = True
                            dgvFBStandardParameters.Columns("DisplayName").ReadOnly = True
                            dgvFBStandardParameters.Columns("Unit").ReadOnly = True
                        End If

                        nudFBBreathDetectThreshold.Enabled = Not controlLocked    ' groupBoxGraphSettings Tab
                        chkFBBreathToStack.Enabled = Not controlLocked
                        chkFBStackedVolumeList.Enabled = Not controlLocked
                        chkFBTrendGraph.Enabled = Not controlLocked
                        chkFBTrendTimeTitle.Enabled = Not controlLocked
                        txtFBTrendHoursValue.Enabled = Not controlLocked
                        txtFBTrendMinutesValue.Enabled = Not controlLocked
                        txtFBTrendSecondsValue.Enabled = Not controlLocked
                        rdbFBNumberOfbreath.Enabled = Not controlLocked
                        rdbFBSamplingPeriod.Enabled = Not controlLocked
                        txtFBSamplingMinute.Enabled = Not controlLocked
                        txtFBSamplingSeconds.Enabled = Not controlLocked
                        nudFBNoOfBreath.Enabled = Not controlLocked
                        nudFBBreathStack.Enabled = Not controlLocked
                        chkFBAutomaticSnapShot.Enabled = Not controlLocked
                        cboFBAutomaticSnapshot.Enabled = Not controlLocked

                        'Analyte Tab
                        CorrectionModeViewControl.Enabled = Not controlLocked

                        'Advance Tab
                        AdvanceViewControl.txtExpiratoryMolecularWeight.Enabled = Not controlLocked
                        ' The Advance tab is toggled field by field, including its gas calculator
                        ' button, while the gas-type and correction-mode views are toggled as
                        ' whole controls.
                        AdvanceViewControl.txtExpiratoryViscosity.Enabled = Not controlLocked
                        AdvanceViewControl.txtInspiratoryMolecularWeight.Enabled = Not controlLocked
                        AdvanceViewControl.txtInspiratoryViscosity.Enabled = Not controlLocked
                        AdvanceViewControl.nudExpiratoryRelativeHumidity.Enabled = Not controlLocked
                        AdvanceViewControl.nudExpiratoryTemperature.Enabled = Not controlLocked
                        AdvanceViewControl.nudInspiratoryRelativeHumidity.Enabled = Not controlLocked
                        AdvanceViewControl.nudInspiratoryTemperature.Enabled = Not controlLocked
                        AdvanceViewControl.btnGasCalculator.Enabled = Not controlLocked

                        'Gas tab
                        GasTypeViewControl.Enabled = Not controlLocked

                        ' The skip, N/A and auto-advance boxes and the leak-test group boxes are
                        ' toggled here too, so a lock taken under a full-breath id also freezes
                        ' the leak-test settings.
                        chkSkipButton.Enabled = Not controlLocked
                        chkNAButton.Enabled = Not controlLocked
                        chkAutoAdvance.Enabled = Not controlLocked
                        gbLTParameterSetting.Enabled = Not controlLocked
                        gbLTTestSettings.Enabled = Not controlLocked
                        gbLTGraphSetting.Enabled = Not controlLocked

                        'AutomaticSnapShOt
                        chkFBAutomaticSnapShot.Enabled = Not controlLocked
                        cboFBAutomaticSnapshot.Enabled = Not controlLocked
                        chkFBBreathToStack.Enabled = Not controlLocked
                        nudFBBreathStack.Enabled = Not controlLocked
                        chkFBStackedVolumeList.Enabled = Not controlLocked
                        chkFBTrendGraph.Enabled = Not controlLocked
                        chkFBTrendTimeTitle.Enabled = Not controlLocked
                        txtFBTrendHoursValue.Enabled = Not controlLocked
                        txtFBTrendMinutesValue.Enabled = Not controlLocked
                        txtFBTrendSecondsValue.Enabled = Not controlLocked
                        rdbFBSamplingPeriod.Enabled = Not controlLocked
                        txtFBSamplingMinute.Enabled = Not controlLocked
                        txtFBSamplingSeconds.Enabled = Not controlLocked
                        rdbFBNumberOfbreath.Enabled = Not controlLocked
                        nudFBNoOfBreath.Enabled = Not controlLocked
                        GasTypeViewControl.Enabled = Not controlLocked

                    ElseIf TestId = 2000L Then
                        'groupboxTestSettings
                        txtLTExecutionHours.Enabled = Not controlLocked
                        ' This is the leak-test branch for id 2000. It also toggles
                        ' chkFBVT305PressurePort, which the full-breath branch switches as well,
                        ' so that box follows the lock under all three ids.
                        txtLTExecutionMinute.Enabled = Not controlLocked
                        txtLTTextExecutionSeconds.Enabled = Not controlLocked
                        tbLTExecutionSlider.Enabled = Not controlLocked
                        chkLTListBoxPressurePort.Enabled = Not controlLocked
                        'PF-Varients
                        chkFBVT305PressurePort.Enabled = Not controlLocked
                        chkVT305LTListBoxPressurePort.Enabled = Not controlLocked
                        chkLTIndefinite.Enabled = Not controlLocked

                        'groupboxParameterSettings
                        dgvLTParametergrid.Enabled = Not controlLocked

                        nudLTComplianceValue.Enabled = Not controlLocked
                        cboLTLimitsApply.Enabled = Not controlLocked
                        ' Under id 2000 the Settings column of the full-breath parameter grid is
                        ' hidden on lock and on unlock alike, once the grid has columns; this
                        ' setter never makes it visible again.
                        If (dgvFBParameterView.Columns.Count > 0) Then
                            dgvFBParameterView.Columns("Settings").Visible = False
                        End If        ' groupBoxGraphSettings Tab

                        chkLTTrendGraph.Enabled = Not controlLocked
                        chkLTTrendTimeTitle.Enabled = Not controlLocked
                        txtLTTrendHoursValue.Enabled = Not controlLocked
                        txtLTTrendMinutesValue.Enabled = Not controlLocked
                        txtLTTrendSecondsValue.Enabled = Not controlLocked
                        rdbLTSamplingPeriod.Enabled = Not controlLocked
                        txtLTSamplingMinute.Enabled = Not controlLocked
                        txtLTSamplingSeconds.Enabled = Not controlLocked     ' GasFlow Tab

                        ' The whole gas-settings group box is toggled, so every control inside it
                        ' follows the lock without being listed.
                        gbGasSettings.Enabled = Not controlLocked
                        chkSkipButton.Enabled = Not controlLocked
                        chkNAButton.Enabled = Not controlLocked
                        chkAutoAdvance.Enabled = Not controlLocked
                        chkLTAutomaticSnapShot.Enabled = Not controlLocked
                        cboLTAutomaticSnapshot.Enabled = Not controlLocked

                        ' The full-breath group boxes are switched here too, in the same way that
                        ' the full-breath branch switches the leak-test group boxes.
                        gbFBTestSettings.Enabled = Not controlLocked
                        gbFBParameterSettings.Enabled = Not controlLocked
                        gbFBGraphSettings.Enabled = Not controlLocked
                    End If

                End If
            Catch ex As Exception

            End Try
        End Set
    End Property


    ''' <summary>
    ''' Initialize the plugin, part of ICustomControl Interface
    ''' </summary>
    ''' <param name="vInData"></param>
    ''' <remarks></remarks>
    Public Sub Initialize(vInData As Object) Implements ICustomControl.Initialize
        ' The order matters: the window is created, the host data is checked, the three sub-view
        ' presenters are set up, then the main presenter is built and loaded, and LoadCFControl
        ' runs last.
        Try
            ' initialized is True only while the sub-views and the presenter load. Its value is
            ' copied into each sub-view's Initialize property, and it is cleared once
            ' LoadUserControl has returned.
            Me.initialized = True
            ' The grids get their windows before the presenter binds and fills them: Mono's
            ' DataGridView binds its rows anew when its window is made, dropping each Unit cell's
            ' choices.
            Me.CreateControl()
            ' CType throws InvalidCastException when vInData is not an IConfigData, and the
            ' general Catch logs and rethrows it. A Nothing argument passes the cast and is
            ' stopped by the check below.
            Me.configDataObject = CType(vInData, IConfigData)
            ' configObject keeps the same host object so that its FullBreathObject,
            ' LeakTestObject, ContinuousFlowTestObject and PreferenceObject members can be read
            ' when loading.
            Me.configObject = vInData
            If Me.configDataObject Is Nothing Then
                Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If
            Me.AdvanceViewControl.InitializeAdvancedPresenter()
            Me.GasTypeViewControl.InitializeGasTypePresenter()
            Me.CorrectionModeViewControl.InitialiseCorrectionModePresenter()
            Me.AdvanceViewControl.Initialize = Me.initialized
            Me.GasTypeViewControl.Initialize = Me.initialized
            Me.CorrectionModeViewControl.Initialize = Me.initialized
            ' A new presenter is built on every call, replacing any earlier one together with the
            ' test interfaces it held.
            Me.PresenterObject = New CustomSetupPresenter(Me)
            ' TestId picks which test object the presenter loads, always paired with the host's
            ' PreferenceObject. For example, TestId 2000 passes LeakTestObject. Any other id loads
            ' nothing but still goes on to LoadCFControl.
            If Me.testId = 1000L Then
                Me.PresenterObject.LoadUserControl(Me.configObject.FullBreathObject, Me.configObject.PreferenceObject)
            ElseIf Me.testId = 2000L Then
                Me.PresenterObject.LoadUserControl(Me.configObject.LeakTestObject, Me.configObject.PreferenceObject)
            ElseIf Me.testId = 3000L Then
                Me.PresenterObject.LoadUserControl(Me.configObject.ContinuousFlowTestObject, Me.configObject.PreferenceObject)
            End If

            Me.initialized = False
            ' These helpers are created only after the presenter has finished loading the user
            ' control.
            Me.commonObject = New PlugInConstants
            Me.validateControlsClassObject = New ValidateControlsClass

            Me.LoadCFControl()
        Catch ex As GasFlowAnalyzerException
            ' Each Catch logs the stack trace under the same message and rethrows with Throw,
            ' which keeps the original exception and its stack for the host. The specific
            ' exception types must stay ahead of Exception, or they would never be reached.
            LogError("Exception when initializing the class.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As COMException
            LogError("Exception when initializing the class.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogError("Exception when initializing the class.", ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

#End Region

End Class
