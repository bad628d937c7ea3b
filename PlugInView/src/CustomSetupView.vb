' Declares CustomSetupView, which is compiled only when the CONFIG_VT305 symbol is not defined. It
' is a WinForms UserControl that also takes on AnsurTypeLib's ICustomControl and IDialog contracts
' and PlugInPresenter's ICustomSetupView. It holds the designer-owned pieces: the disposal
' override, the component container and every child control field. It also holds the private state
' fields and the two public events that the class's other members share. With CONFIG_VT305
' defined, the compiler sees none of this type, so any code that names CustomSetupView must sit
' under the same condition.
#If Not (CONFIG_VT305) Then
Imports System.Management
Imports System.Math


Imports PlugInView.My.Resources
Imports AnsurTypeLib
Imports System.ComponentModel
Imports PlugInPresenter
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements AnsurTypeLib.ICustomControl
    Implements AnsurTypeLib.IDialog
    Implements PlugInPresenter.ICustomSetupView

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base class is disposed even if releasing the component
        ' container throws; without it the control's window handle and child controls could
        ' outlive a failed disposal.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), not
            ' from a finalizer, where managed objects may already be gone. The null check covers
            ' the case where no designer component was ever added, which leaves the container
            ' Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing the same flag on lets UserControl apply the same managed-versus-finalizer
            ' distinction when it frees its handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
    ''' field moves its handlers to that instance. Friend scope lets any code in this assembly reach
    ''' the controls directly.
    ''' </summary>
    Friend WithEvents pnlCustomSecreen As System.Windows.Forms.Panel
    Friend WithEvents lstCustomSetupList As System.Windows.Forms.ListBox
    ''' <summary>
    ''' The LT-prefixed controls group the settings that belong to the LT test screen: device
    ''' selection, execution time, parameters, trend graph and limits.
    ''' </summary>
    Friend WithEvents gbLTTestSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbLTDeviceSelection As System.Windows.Forms.GroupBox
    Friend WithEvents chkLTListBoxPressurePort As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblLTPressurePort As System.Windows.Forms.Label
    Friend WithEvents gbLTExecutionTime As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This TrackBar and the hour, minute and second text boxes below both present the execution
    ''' time, so code that changes one must keep the other in step.
    ''' </summary>
    Friend WithEvents tbLTExecutionSlider As System.Windows.Forms.TrackBar
    Friend WithEvents chkLTIndefinite As System.Windows.Forms.CheckBox
    Friend WithEvents lblLTExecutionMinute As System.Windows.Forms.Label
    Friend WithEvents txtLTExecutionMinute As System.Windows.Forms.TextBox
    Friend WithEvents txtLTExecutionHours As System.Windows.Forms.TextBox
    Friend WithEvents lblLTTestDuration As System.Windows.Forms.Label
    ''' <summary>
    ''' The FB-prefixed controls mirror the LT set for the FB screen and add stacked-volume,
    ''' breath-detection and per-device port and zeroing choices.
    ''' </summary>
    Friend WithEvents gbFBGraphSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbFBTrendSetting As System.Windows.Forms.GroupBox
    Friend WithEvents chkFBTrendGraph As System.Windows.Forms.CheckBox
    Friend WithEvents lblFBSamplingMinute As System.Windows.Forms.Label
    Friend WithEvents txtFBSamplingSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtFBSamplingMinute As System.Windows.Forms.TextBox
    Friend WithEvents nudFBNoOfBreath As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Both radio buttons sit in the same trend-setting group, so WinForms lets only one be checked
    ''' at a time, selecting either breath count or sampling period.
    ''' </summary>
    Friend WithEvents rdbFBNumberOfbreath As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFBSamplingPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents lblFBSamplingSeconds As System.Windows.Forms.Label
    Friend WithEvents gbFBStackedVolumeSetting As System.Windows.Forms.GroupBox
    Friend WithEvents lblFBStackedVolumeCalculatedFor As System.Windows.Forms.Label
    Friend WithEvents chkFBStackedVolumeList As System.Windows.Forms.CheckedListBox
    Friend WithEvents nudFBBreathStack As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkFBBreathToStack As System.Windows.Forms.CheckBox
    Friend WithEvents gbFBParameterSettings As System.Windows.Forms.GroupBox
    Friend WithEvents dgvFBStandardParameters As System.Windows.Forms.DataGridView
    Friend WithEvents cboFBLimitsApply As System.Windows.Forms.ComboBox
    Friend WithEvents lblFBLimitsApply As System.Windows.Forms.Label
    Friend WithEvents cboFBParameterView As System.Windows.Forms.ComboBox
    Friend WithEvents lblFBParameterView As System.Windows.Forms.Label
    Friend WithEvents lblFBPredefinedSettings As System.Windows.Forms.Label
    Friend WithEvents cboFBPredefiendSettings As System.Windows.Forms.ComboBox
    Friend WithEvents dgvFBParameterView As System.Windows.Forms.DataGridView
    Friend WithEvents gbLTParameterSetting As System.Windows.Forms.GroupBox
    Friend WithEvents dgvLTParametergrid As System.Windows.Forms.DataGridView
    Friend WithEvents gbFBTestSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbFBTestExecution As System.Windows.Forms.GroupBox
    Friend WithEvents chkFBIndefinite As System.Windows.Forms.CheckBox
    Friend WithEvents lblFBTestDuration As System.Windows.Forms.Label
    Friend WithEvents gbFBDeviceSetting As System.Windows.Forms.GroupBox
    Friend WithEvents nudFBBreathDetectThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFBBreathDetectThreshold As System.Windows.Forms.Label
    Friend WithEvents chkFBVTMZeroingMode As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBVTMZeroMode As System.Windows.Forms.Label
    Friend WithEvents chkFBListBoxBreathDetectionMode As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBVTMTidalVolume As System.Windows.Forms.Label
    Friend WithEvents chkFBListBoxFlowPort As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkFBListBoxPressurePort As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBPressurePort As System.Windows.Forms.Label
    Friend WithEvents lblFBFlowPort As System.Windows.Forms.Label
    Friend WithEvents gbTestGuideSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbGasSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbFBVTMobile As System.Windows.Forms.GroupBox
    Friend WithEvents gbFBVTPlus As System.Windows.Forms.GroupBox
    Friend WithEvents lblFBVTZeroMode As System.Windows.Forms.Label
    Friend WithEvents chkFBVTZeroMode As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkFBVTTidalVolume As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBVTTidalVolume As System.Windows.Forms.Label
    Friend WithEvents chkFBVTMTidalVolume As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBBreathDetectionMode As System.Windows.Forms.Label
    Friend WithEvents nudLTComplianceValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLTComplianceText As System.Windows.Forms.Label
    Friend WithEvents lblLTComplianceUnit As System.Windows.Forms.Label
    Friend WithEvents gbLTGraphSetting As System.Windows.Forms.GroupBox
    Friend WithEvents gbLTTrendSetting As System.Windows.Forms.GroupBox
    Friend WithEvents chkLTTrendGraph As System.Windows.Forms.CheckBox
    Friend WithEvents lblLTSamplingMinute As System.Windows.Forms.Label
    Friend WithEvents txtLTSamplingSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtLTSamplingMinute As System.Windows.Forms.TextBox
    Friend WithEvents rdbLTSamplingPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents lblLTSamplingSeconds As System.Windows.Forms.Label
    Friend WithEvents cboLTLimitsApply As System.Windows.Forms.ComboBox
    Friend WithEvents lblLTLimitsApply As System.Windows.Forms.Label
    ''' <summary>
    ''' The help panel, icon and label are one unit for showing guidance text next to the settings.
    ''' </summary>
    Friend WithEvents helpPanel As System.Windows.Forms.Panel
    Friend WithEvents informationIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblLTTestExecutionSeconds As System.Windows.Forms.Label
    Friend WithEvents txtLTTextExecutionSeconds As System.Windows.Forms.TextBox
    Friend WithEvents lblLTExecutionHours As System.Windows.Forms.Label
    Friend WithEvents lblLTTrendHoursLabel As System.Windows.Forms.Label
    Friend WithEvents txtLTTrendMinutesValue As System.Windows.Forms.TextBox
    Friend WithEvents txtLTTrendHoursValue As System.Windows.Forms.TextBox
    Friend WithEvents lblLTTrendMinutesLabel As System.Windows.Forms.Label
    Friend WithEvents chkLTTrendTimeTitle As System.Windows.Forms.CheckBox
    Friend WithEvents lblFBTrendHoursLabel As System.Windows.Forms.Label
    Friend WithEvents txtFBTrendMinutesValue As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTrendMinutesLabel As System.Windows.Forms.Label
    Friend WithEvents chkFBTrendTimeTitle As System.Windows.Forms.CheckBox
    Friend WithEvents txtFBTrendHoursValue As System.Windows.Forms.TextBox
    Friend WithEvents txtHelpText As System.Windows.Forms.Label
    Friend WithEvents lblFBBreathDetectThresholdUnit As System.Windows.Forms.Label
    Friend WithEvents txtLTTrendSecondsValue As System.Windows.Forms.TextBox
    Friend WithEvents lblLTTrendSecondsLabel As System.Windows.Forms.Label
    Friend WithEvents txtFBTrendSecondsValue As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTrendSecondsLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' These three check boxes are declared outside any LT or FB group, so they are not tied to
    ''' either test screen.
    ''' </summary>
    Friend WithEvents chkAutoAdvance As System.Windows.Forms.CheckBox
    Friend WithEvents chkNAButton As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkipButton As System.Windows.Forms.CheckBox
    Friend WithEvents txtFBTestExecutionHours As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTestExecutionHours As System.Windows.Forms.Label
    Friend WithEvents txtFBTestExecutionSeconds As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTestExecutionSeconds As System.Windows.Forms.Label
    Friend WithEvents txtFBTestExecutionMinutes As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTestExecutionMinutes As System.Windows.Forms.Label
    Friend WithEvents tblFBExecitionSlider As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' A BackgroundWorker raises its DoWork event on a thread-pool thread, so a DoWork handler must
    ''' not touch the controls above directly; its ProgressChanged and RunWorkerCompleted events are
    ''' raised back on the creating thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' The VT305-named controls are still declared in this build, so the layout can create and hide
    ''' them even though the VT305 configuration symbol is not defined.
    ''' </summary>
    Friend WithEvents gbVT305LTSetting As System.Windows.Forms.GroupBox
    Friend WithEvents lblVt305LTPressurePort As System.Windows.Forms.Label
    Friend WithEvents chkVT305LTListBoxPressurePort As System.Windows.Forms.CheckedListBox
    Friend WithEvents gbFBVT305 As System.Windows.Forms.GroupBox
    Friend WithEvents lblVT305TidalVolumeLabel As System.Windows.Forms.Label
    Friend WithEvents lblVT305FlowPort As System.Windows.Forms.Label
    Friend WithEvents lblVT305PressurePort As System.Windows.Forms.Label
    Friend WithEvents lblVT305ZeroingModeLabel As System.Windows.Forms.Label
    Friend WithEvents chkFBVT305PressurePort As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkVT305FBListBoxTidalVolume As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkVT305FBListBoxZeroMode As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkVT305FBListBoxFlowPort As System.Windows.Forms.CheckedListBox
    ''' <summary>
    ''' These fields hold the project's own AdvanceView, GasTypeView and CorrectionModeView
    ''' controls, hosted as children; WithEvents lets this class handle events they raise.
    ''' </summary>
    Friend WithEvents AdvanceViewControl As AdvanceView
    Friend WithEvents GasTypeViewControl As GasTypeView
    Friend WithEvents CorrectionModeViewControl As CorrectionModeView
    Friend WithEvents lblVT305FlowPortSensor As System.Windows.Forms.Label
    Friend WithEvents lblVT305TidalVolume As System.Windows.Forms.Label
    Friend WithEvents lblVT305ZeroingMode As System.Windows.Forms.Label
    Friend WithEvents cboFBAutomaticSnapshot As System.Windows.Forms.ComboBox
    Friend WithEvents chkFBAutomaticSnapShot As System.Windows.Forms.CheckBox
    Friend WithEvents cboLTAutomaticSnapshot As System.Windows.Forms.ComboBox
    Friend WithEvents chkLTAutomaticSnapShot As System.Windows.Forms.CheckBox

#Region "Object Declaration"
    ''' <summary>
    ''' Holds the host's callback object; it stays Nothing until code assigns it, so any call
    ''' through it must come after that assignment.
    ''' </summary>
    Private callbackObject As AnsurTypeLib.ICallBack
    Private configDataObject As AnsurTypeLib.IConfigData
    ''' <summary>
    ''' Typed Object rather than an interface, so any member call on it is late-bound. That is
    ''' allowed only with Option Strict Off, and it fails at run time rather than at compile time.
    ''' </summary>
    Private configObject As Object
    ''' <summary>
    ''' Defaults to False, which makes it usable as a guard that stays off until setup code sets it.
    ''' </summary>
    Private initialized As Boolean
    ''' <summary>
    ''' Long is 64-bit in Visual Basic and defaults to 0 until assigned.
    ''' </summary>
    Private testId As Long
    Private customSetupPresenterObject As CustomSetupPresenter
    Private controlLocked As Boolean
    Private customControlInterface As AnsurTypeLib.ICustomControl
    Private controlDocked As Boolean
    Private dataFBgridLoaded As Boolean
    ''' <summary>
    ''' KeyValuePair is a structure, so this field is never Nothing. Before assignment it holds key
    ''' 0 and a Nothing value, and it is replaced as a whole because its Key and Value are
    ''' read-only.
    ''' </summary>
    Private keyValuePairObject As KeyValuePair(Of Integer, String)
    ''' <summary>
    ''' Defaults to False. It can serve to tell values being loaded into the controls apart from
    ''' edits made by the user.
    ''' </summary>
    Private loadingFromFile As Boolean
    Private validateControlsClassObject As Common.ValidateControlsClass
    ''' <summary>
    ''' The array reference is Nothing until code creates it, so indexing it or reading Length
    ''' before then throws NullReferenceException.
    ''' </summary>
    Private setValueChange As String()
    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private fields above it.
    ''' </summary>
    Dim commonObject As Common.PlugInConstants
    ''' <summary>
    ''' Uses the generic EventHandler(Of EventArgs) signature. In Visual Basic, RaiseEvent with no
    ''' subscribers does nothing, so raising it before anyone handles it is harmless.
    ''' </summary>
    Public Event Change As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Raised separately from Change, so subscribers can react to this event without handling every
    ''' Change notification.
    ''' </summary>
    Public Event UpdateObjects As EventHandler(Of EventArgs)
#End Region


End Class
#End If
