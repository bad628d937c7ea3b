' Declares the designer-generated half of a preferences UserControl: the child controls that make
' up its tabbed layout and the private fields that hold its state, presenter and view-interface
' references. The tabbed layout has unit, ventilator, gas-settings and advanced pages, with combo
' boxes, numeric spinners, labels, default buttons and a tool tip. The control implements
' ICustomControl, IDialog and IPreferenceView, so it can be hosted as a custom control and dialog
' while also acting as the view behind a preference presenter. None of the fields has an
' initializer, so each starts at its type's default (Nothing, False or 0) until assigned. Dispose
' releases the designer's component container before letting the base UserControl tear down the
' window and its children.
Imports PlugInPresenter
Imports AnsurTypeLib
Imports PlugInDTO
Imports Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PreferenceView
    Inherits System.Windows.Forms.UserControl
    Implements AnsurTypeLib.ICustomControl
    Implements AnsurTypeLib.IDialog
    Implements IPreferenceView

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees the base class still disposes its handle and child controls
        ' even if releasing the component container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing = True), not on the
            ' finalizer path, and only if it was ever created, since it can be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing the same disposing flag lets the base class choose between full cleanup and
            ' finalizer-only cleanup in the same way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets a Handles clause bind to the control's events, and Friend access
    ''' lets other code in this assembly reach the control directly; the generically numbered
    ''' labels, boxes and buttons keep their names as they stand.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' The TabPage fields hold the separate preference pages that tbctrlPreference switches
    ''' between.
    ''' </summary>
    Friend WithEvents tpAdvancedPage As System.Windows.Forms.TabPage
    Friend WithEvents lblAdvancedPageTitle As System.Windows.Forms.Label
    Friend WithEvents tpGasSettingsPage As System.Windows.Forms.TabPage
    Friend WithEvents lblGasPageTitle As System.Windows.Forms.Label
    Friend WithEvents gbGasCorrection As System.Windows.Forms.GroupBox
    Friend WithEvents gbGasSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblHumidityUnit As System.Windows.Forms.Label
    ''' <summary>
    ''' This spinner and the gas temperature spinner below belong to the gas settings page, next to
    ''' the gas correction group.
    ''' </summary>
    Friend WithEvents nudVTPlusMobileRelativeHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRelativeHumidity As System.Windows.Forms.Label
    Friend WithEvents nudGasTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGasTemperature As System.Windows.Forms.Label
    Friend WithEvents btnGasDefault As System.Windows.Forms.Button
    Friend WithEvents btnVentilatorDefault As System.Windows.Forms.Button
    Friend WithEvents tpUnitPage As System.Windows.Forms.TabPage
    Friend WithEvents tbctrlPreference As System.Windows.Forms.TabControl
    Friend WithEvents tpVentillatorPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The zeroing-mode and tidal-volume combo boxes come in parallel sets, one set per device
    ''' column labelled by the column header labels further down.
    ''' </summary>
    Friend WithEvents cboVTMobileZeroingMode As System.Windows.Forms.ComboBox
    Friend WithEvents cboVTMobileBiDirTidalVolume As System.Windows.Forms.ComboBox
    Friend WithEvents lblZeroingMode As System.Windows.Forms.Label
    Friend WithEvents cboVTPlusZeroingMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblTidalVolume As System.Windows.Forms.Label
    Friend WithEvents cboVTPlusBiDirTidalVolume As System.Windows.Forms.ComboBox
    Friend WithEvents lblVentilatorPageTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMonitorData As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblVT305Column As System.Windows.Forms.Label
    Friend WithEvents lblVTMobileColumnLabel As System.Windows.Forms.Label
    Friend WithEvents lblVTPlusColumn As System.Windows.Forms.Label
    ''' <summary>
    ''' These port combo boxes let each device column select its own pressure and flow port settings
    ''' independently.
    ''' </summary>
    Friend WithEvents cboVTMobilePressurePort As System.Windows.Forms.ComboBox
    Friend WithEvents cboVTMobileFlowPortSensor As System.Windows.Forms.ComboBox
    Friend WithEvents lblVT305ZeroingModeLabel As System.Windows.Forms.Label
    Friend WithEvents lblVT305TidalVolume As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents cboVT305PressurePort As System.Windows.Forms.ComboBox
    Friend WithEvents lblVT305FlowPortLabel As System.Windows.Forms.Label
    Friend WithEvents lblVTMobileBreathDetectThresholdUnit As System.Windows.Forms.Label
    Friend WithEvents lblVTMobileBreathDetectModeNotApplicable As System.Windows.Forms.Label
    ''' <summary>
    ''' The breath-detect threshold spinner is paired with a unit label and a not-applicable label.
    ''' </summary>
    Friend WithEvents nudVTMobileBreathDetectThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' Separate gas-setting group boxes keep one device's humidity and correction inputs apart from
    ''' the other's.
    ''' </summary>
    Friend WithEvents grpGasSettingVTPlusMobile As System.Windows.Forms.GroupBox
    Friend WithEvents grpGasSettingsVT305 As System.Windows.Forms.GroupBox
    Friend WithEvents gbVT305GasSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents nudVT305RelativeHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVT305RelativeHumidity As System.Windows.Forms.Label
    Friend WithEvents gbVT305GasCorrection As System.Windows.Forms.GroupBox
    Friend WithEvents grpUnitSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblFLowUnit As System.Windows.Forms.Label
    Friend WithEvents lblAirwayPressureUnit As System.Windows.Forms.Label
    ''' <summary>
    ''' The unit combo boxes on the unit page each pick the display unit for one measured quantity,
    ''' and btnUnitDefault sits alongside them on the same page.
    ''' </summary>
    Friend WithEvents cboIERatioUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lblHighPressureUnit As System.Windows.Forms.Label
    Friend WithEvents lblTemperatureUnit As System.Windows.Forms.Label
    Friend WithEvents lblIERatioUnit As System.Windows.Forms.Label
    Friend WithEvents cboBarometricPressureUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboFlowUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboLowPressureUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboAirwayPressureUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboVolumeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboTemperatureUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboHighPressureUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lblVolumeUnit As System.Windows.Forms.Label
    Friend WithEvents lblBarometricPressureUnit As System.Windows.Forms.Label
    Friend WithEvents lblLowPressureUnit As System.Windows.Forms.Label
    Friend WithEvents btnUnitDefault As System.Windows.Forms.Button
    Friend WithEvents pbHelpUnit As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These two fields are typed as custom controls rather than standard WinForms controls, so
    ''' their own events and behaviour come from those classes.
    ''' </summary>
    Friend WithEvents UcVT305CorrectionModeView1 As VT305CorrectionMode
    Friend WithEvents VT305GasTypeView As VT305GasTypeView
    Friend WithEvents lblVT305GasCorrectionText As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolTip is a component rather than a control, so it is not one of the form's child
    ''' controls and attaches text to other controls instead.
    ''' </summary>
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip

    ''Declarations and definitions of objects

    Private callBackObject As AnsurTypeLib.ICallBack
    ''' <summary>
    ''' Starts False on every new instance because it has no initializer.
    ''' </summary>
    Private initialized As Boolean
    ''' <summary>
    ''' Shared, so a single presenter reference is common to all PreferenceView instances; assigning
    ''' it from one instance replaces it for every other instance.
    ''' </summary>
    Private Shared preferencePresenterObject As PreferencePresenter
    ''' <summary>
    ''' This reference has the same interface type that the class itself implements.
    ''' </summary>
    Private IPreferenceViewObject As IPreferenceView
    ''' <summary>
    ''' These interface-typed references let the view work with its sub-views through the advanced,
    ''' gas type, correction-mode and VT305 contracts rather than through concrete control classes.
    ''' </summary>
    Private IAdvancedViewObject As IAdvancedView
    Private IGasTypeViewObject As IGasTypeView
    Private IVT305GasTypeViewObject As IVT305GasType
    Private ICorrectionModeViewObject As ICorrectionModeView
    Private IVT305CorrectionModeObject As IVT305CorrectionMode

    ''' <summary>
    ''' Starts as Nothing until an instance is assigned to it.
    ''' </summary>
    Private validateControlsClassObject As ValidateControlsClass
    Private docked As Boolean ' True if control is docked

    ''' <summary>
    ''' This reference has the same ICustomControl type that the class implements for its host.
    ''' </summary>
    Private ICustomControlObject As AnsurTypeLib.ICustomControl
    Private isLocked As Boolean
    ''' <summary>
    ''' Shared, so one count is kept across every instance for the life of the application domain,
    ''' starting at 0.
    ''' </summary>
    Private Shared clickCounter As Integer
    ''' <summary>
    ''' Paired with clickCounter but kept per instance, so each view has its own flag while the
    ''' count is shared.
    ''' </summary>
    Private timerStarted As Boolean
    Private commonClassObject As PlugInConstants
    ''' <summary>
    ''' Starts as Nothing, so it needs a StringBuilder assigned before any Append call on it.
    ''' </summary>
    Private HelpText As Text.StringBuilder
    ''' <summary>
    ''' Holds a PlugInDTO.Preference object and is Nothing until one is assigned.
    ''' </summary>
    Private preferenceDataObject As PlugInDTO.Preference
    ''' <summary>
    ''' Defaults to 0 until set.
    ''' </summary>
    Private keySelected As Integer

End Class
