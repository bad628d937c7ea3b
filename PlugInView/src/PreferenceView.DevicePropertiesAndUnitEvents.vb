Option Explicit On

Imports Common
Imports System.Runtime.InteropServices

Partial Public Class PreferenceView
    Inherits System.Windows.Forms.UserControl
    Implements AnsurTypeLib.ICustomControl, PlugInPresenter.IPreferenceView, AnsurTypeLib.IDialog

    ''' <summary>
    ''' The presenter drives this view through IPreferenceView. It assigns caption text, fills each
    ''' combo one entry at a time, and reads or sets selections by index.
    ''' </summary>
    Public Property VTMobileFlowPortSensorCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VTMobileFlowPortSensorCombo
        Get
            ' The getter does not read the entries the setter appended; it casts DataSource
            ' instead. When DataSource is Nothing, VB converts it to the default pair, with key 0
            ' and text Nothing, and when it holds a list or any other object the cast throws
            ' InvalidCastException.
            Return CType(cboVTMobileFlowPortSensor.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            ' The combo shows the pair's text. The unit handlers below read the key back from
            ' SelectedItem.
            cboVTMobileFlowPortSensor.DisplayMember = "Value"
            ' ValueMember names the pair's Key property. It is reassigned with the same string on
            ' every append, so repeated assignments leave it as it was.
            cboVTMobileFlowPortSensor.ValueMember = "Key"
            ' Each assignment appends one key/text pair rather than replacing the list. The
            ' presenter therefore fills a combo by assigning once per entry, and the order of
            ' assignment fixes the indexes used by the matching SelectedIndex property. Assigning
            ' the same pair twice lists it twice.
            cboVTMobileFlowPortSensor.Items.Add(value)
        End Set
    End Property

    ''' <summary>
    ''' Caption properties are write-only, so the presenter can set a caption but never read it
    ''' back. Each one replaces the label's Text and does nothing else.
    ''' </summary>
    Public WriteOnly Property FlowPortSensorLabel() As String Implements PlugInPresenter.IPreferenceView.FlowPortSensorLabel
        Set(ByVal value As String)
            Me.lblFlowPort.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the position in cboVTPlusFlowPortSensor, not a key. The key of the chosen entry is
    ''' whatever pair sits at that position in Items.
    ''' </summary>
    Public Property VTPlusFlowPortSensorSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTPlusFlowPortSensorSelectedIndex
        Get
            ' Returns -1 while the combo is empty or nothing is selected, so a caller must check
            ' for -1 before treating the result as a position in its own list of entries.
            Return cboVTPlusFlowPortSensor.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            ' ComboBox accepts -1 to clear the selection and otherwise only indexes below the item
            ' count. Any other value throws ArgumentOutOfRangeException, so the entries must be
            ' added before an index is set.
            cboVTPlusFlowPortSensor.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' This index counts entries in the order VTMobileFlowPortSensorCombo appended them to the same
    ''' combo.
    ''' </summary>
    Public Property VTMobileFlowPortSensorSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTMobileFlowPortSensorSelectedIndex
        Get
            Return cboVTMobileFlowPortSensor.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            ' Example: if the presenter appended (3, text A) and then (7, text B), setting 1
            ' selects the second entry, whose key is 7. Setting 3 throws, because only positions 0
            ' and 1 exist.
            cboVTMobileFlowPortSensor.SelectedIndex = value
        End Set
    End Property

    Public WriteOnly Property PressurePortLabel() As String Implements PlugInPresenter.IPreferenceView.PressurePortLabel
        Set(ByVal value As String)
            Me.lblPressurePort.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the VT Plus pressure port list with the same one-pair-per-assignment rule as the flow
    ''' port combo. Reading the property back goes through DataSource, not Items.
    ''' </summary>
    Public Property VTPlusPressurePortCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VTPlusPressurePortCombo
        Get
            Return CType(cboVTPlusPressurePort.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            ' The string must name the pair's Value property. If it named no property of the item,
            ' the combo would fall back to the item's ToString text, which for a KeyValuePair
            ' reads like [key, text].
            cboVTPlusPressurePort.DisplayMember = "Value"
            cboVTPlusPressurePort.ValueMember = "Key"
            ' Items.Add does no duplicate check. If the combo's Sorted flag were on, entries would
            ' be placed alphabetically, and the positions used by VTPlusPressurePortSelectedIndex
            ' would no longer follow assignment order.
            cboVTPlusPressurePort.Items.Add(value)
        End Set
    End Property

    ''' <summary>
    ''' VT Mobile and VT305 pressure ports each have their own combo, so each list is filled and
    ''' indexed on its own, apart from the VT Plus one.
    ''' </summary>
    Public Property VTMobilePressurePortCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VTMobilePressurePortCombo
        Get
            Return CType(cboVTMobilePressurePort.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            cboVTMobilePressurePort.DisplayMember = "Value"
            cboVTMobilePressurePort.ValueMember = "Key"
            cboVTMobilePressurePort.Items.Add(value)
        End Set
    End Property

	Public Property VT305PressurePortCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VT305PressurePortCombo
		Get
			Return CType(cboVT305PressurePort.DataSource, KeyValuePair(Of Int32, String))
		End Get
		Set(ByVal value As KeyValuePair(Of Int32, String))
			cboVT305PressurePort.DisplayMember = "Value"
			cboVT305PressurePort.ValueMember = "Key"
			cboVT305PressurePort.Items.Add(value)
		End Set
	End Property

	''' <summary>
	''' Position in cboVTPlusPressurePort, counted in the order VTPlusPressurePortCombo added
	''' entries.
	''' </summary>
	Public Property VTPlusPressurePortSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTPlusPressurePortSelectedIndex
		Get
			Return cboVTPlusPressurePort.SelectedIndex
		End Get
		Set(ByVal value As Int32)
			cboVTPlusPressurePort.SelectedIndex = value
		End Set
	End Property

    Public Property VTMobilePressurePortSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTMobilePressurePortSelectedIndex
        Get
            Return cboVTMobilePressurePort.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            cboVTMobilePressurePort.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' The VT305 pressure port index refers only to cboVT305PressurePort's entries. The same number
    ''' can pick a different key in the other two pressure port combos.
    ''' </summary>
    Public Property VT305PressurePortSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VT305PressurePortSelectedIndex
        Get
            Return cboVT305PressurePort.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            cboVT305PressurePort.SelectedIndex = value
        End Set
    End Property

    Public WriteOnly Property BreathDetectThresholdLabel() As String Implements PlugInPresenter.IPreferenceView.BreathDetectThresholdLabel
        Set(ByVal value As String)
            Me.lblBreathDetectThreshold.Text = value
        End Set
    End Property

    Public Property VTPlusBreathDetectThresholdNumericUpDown() As Double Implements PlugInPresenter.IPreferenceView.VTPlusBreathDetectThresholdNumericUpDown
        Get
            ' The control holds a Decimal, and the presenter works in Double, so every numeric
            ' property converts both ways.
            Return Convert.ToDouble(nudVTPlusBreathDetectThreshold.Value)
        End Get
        Set(ByVal value As Double)
            ' New Decimal throws OverflowException for NaN, infinity or a magnitude beyond
            ' Decimal's range. NumericUpDown.Value then throws ArgumentOutOfRangeException outside
            ' the control's Minimum to Maximum. Decimal(Double) keeps at most 15 significant
            ' digits, so 0.1 arrives as 0.1 rather than its longer binary expansion.
            nudVTPlusBreathDetectThreshold.Value = New Decimal(value)
        End Set
    End Property

    ''' <summary>
    ''' Applies the same Decimal and Double round trip as the VT Plus threshold, here to the VT
    ''' Mobile control.
    ''' </summary>
    Public Property VTMobileBreathDetectThresholdNumericUpDown() As Double Implements PlugInPresenter.IPreferenceView.VTMobileBreathDetectThresholdNumericUpDown
        Get
            Return Convert.ToDouble(nudVTMobileBreathDetectThreshold.Value)
        End Get
        Set(ByVal value As Double)
            ' Example: 0.1234567890123456 has 16 significant digits, so New Decimal rounds it to
            ' 0.123456789012346. The getter then returns that rounded value, not the one assigned.
            nudVTMobileBreathDetectThreshold.Value = New Decimal(value)
        End Set
    End Property

    ''' <summary>
    ''' Breath detect mode has a combo only for VT Plus in this view. Its list follows the same
    ''' append rule as the other combos.
    ''' </summary>
    Public Property VTPlusBreathDetectModeCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VTPlusBreathDetectModeCombo
        Get
            Return CType(cboVTPlusBreathDetectMode.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            cboVTPlusBreathDetectMode.DisplayMember = "Value"
            cboVTPlusBreathDetectMode.ValueMember = "Key"
            cboVTPlusBreathDetectMode.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property BreathDetectModeLabel() As String Implements PlugInPresenter.IPreferenceView.BreathDetectModeLabel
        Set(ByVal value As String)
            ' The mode caption goes to the VT Plus label, matching the only breath-detect-mode
            ' combo this view exposes.
            Me.lblVTPlusBreathDetectMode.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Index into cboVTPlusBreathDetectMode, whose caption is set through BreathDetectModeLabel.
    ''' </summary>
    Public Property VTPlusBreathDetectModeSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTPlusBreathDetectModeSelectedIndex
        Get
            Return cboVTPlusBreathDetectMode.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            cboVTPlusBreathDetectMode.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Appends one pair to cboVTPlusBiDirTidalVolume per assignment. The pair's text is shown and
    ''' its key stays on the item.
    ''' </summary>
    Public Property VTPlusBiDirTidalVolumeCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VTPlusBiDirTidalVolumeCombo
        Get
            Return CType(cboVTPlusBiDirTidalVolume.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            cboVTPlusBiDirTidalVolume.DisplayMember = "Value"
            cboVTPlusBiDirTidalVolume.ValueMember = "Key"
            cboVTPlusBiDirTidalVolume.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property TidalVolumeLabel() As String Implements PlugInPresenter.IPreferenceView.TidalVolumeLabel
        Set(ByVal value As String)
            Me.lblTidalVolume.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Position in cboVTPlusBiDirTidalVolume, valid only after VTPlusBiDirTidalVolumeCombo has
    ''' added at least that many entries.
    ''' </summary>
    Public Property VTPlusBiDirTidalVolumeSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTPlusBiDirTidalVolumeSelectedIndex
        Get
            Return cboVTPlusBiDirTidalVolume.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            cboVTPlusBiDirTidalVolume.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' The VT Mobile tidal volume list is separate from the VT Plus one, so the two can hold
    ''' different entries and selections.
    ''' </summary>
    Public Property VTMobileBiDirTidalVolumeCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VTMobileBiDirTidalVolumeCombo
        Get
            Return CType(cboVTMobileBiDirTidalVolume.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            cboVTMobileBiDirTidalVolume.DisplayMember = "Value"
            cboVTMobileBiDirTidalVolume.ValueMember = "Key"
            cboVTMobileBiDirTidalVolume.Items.Add(value)
        End Set
    End Property

    ''' <summary>
    ''' This index is counted against cboVTMobileBiDirTidalVolume alone.
    ''' </summary>
    Public Property VTMobileBiDirTidalVolumeSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTMobileBiDirTidalVolumeSelectedIndex
        Get
            Return cboVTMobileBiDirTidalVolume.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            cboVTMobileBiDirTidalVolume.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Appends one zeroing mode pair for VT Plus. Order of assignment sets the positions read by
    ''' VTPlusZeroingModeSelectedIndex.
    ''' </summary>
    Public Property VTPlusZeroingModeCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VTPlusZeroingModeCombo
        Get
            Return CType(cboVTPlusZeroingMode.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            cboVTPlusZeroingMode.DisplayMember = "Value"
            cboVTPlusZeroingMode.ValueMember = "Key"
            cboVTPlusZeroingMode.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property ZeroingModeLabel() As String Implements PlugInPresenter.IPreferenceView.ZeroingModeLabel
        Set(ByVal value As String)
            Me.lblZeroingMode.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Reads or sets the VT Plus zeroing mode by position. The same -1 and range rules hold as for
    ''' the other combo indexes.
    ''' </summary>
    Public Property VTPlusZeroingModeSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTPlusZeroingModeSelectedIndex
        Get
            Return cboVTPlusZeroingMode.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            cboVTPlusZeroingMode.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' The VT Mobile zeroing mode combo has its own entries, filled the same way as the VT Plus
    ''' one.
    ''' </summary>
    Public Property VTMobileZeroingModeCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VTMobileZeroingModeCombo
        Get
            Return CType(cboVTMobileZeroingMode.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            cboVTMobileZeroingMode.DisplayMember = "Value"
            cboVTMobileZeroingMode.ValueMember = "Key"
            cboVTMobileZeroingMode.Items.Add(value)
        End Set
    End Property

    ''' <summary>
    ''' Position in cboVTMobileZeroingMode, unrelated to the VT Plus zeroing mode index.
    ''' </summary>
    Public Property VTMobileZeroingModeSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VTMobileZeroingModeSelectedIndex
        Get
            Return cboVTMobileZeroingMode.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            cboVTMobileZeroingMode.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Each assignment appends one pair to cboShowPreviousMonitorData. Assigning the same pair
    ''' twice lists it twice, just as in the other combos.
    ''' </summary>
    Public Property ShowPreviousMonitorDataCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.ShowPreviousMonitorDataCombo
        Get
            Return CType(cboShowPreviousMonitorData.DataSource, KeyValuePair(Of Int32, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Int32, String))
            cboShowPreviousMonitorData.DisplayMember = "Value"
            cboShowPreviousMonitorData.ValueMember = "Key"
            cboShowPreviousMonitorData.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property ShowPreviousMonitorDataLabel() As String Implements PlugInPresenter.IPreferenceView.ShowPreviousMonitorDataLabel
        Set(ByVal value As String)
            Me.lblShowPreviousMonitorData.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Reads or sets the show-previous-monitor-data choice by position in its combo.
    ''' </summary>
    Public Property ShowPreviousMonitorDataSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.ShowPreviousMonitorDataSelectedIndex
        Get
            Return cboShowPreviousMonitorData.SelectedIndex
        End Get
        Set(ByVal value As Int32)
            cboShowPreviousMonitorData.SelectedIndex = value
        End Set
    End Property


    Public WriteOnly Property PercentageLimitForTrendLabel() As String Implements PlugInPresenter.IPreferenceView.PercentageLimitForTrendLabel
        Set(ByVal value As String)
            ' The trend-limit caption goes to lblDefaultLimit, the label beside nudDefaultLimit.
            Me.lblDefaultLimit.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Reads nudDefaultLimit, the control whose caption PercentageLimitForTrendLabel writes.
    ''' </summary>
    Public Property PercentageLimitForTrendNumericUpDown() As Double Implements PlugInPresenter.IPreferenceView.PercentageLimitForTrendNumericUpDown
        Get
            Return Convert.ToDouble(nudDefaultLimit.Value)
        End Get
        Set(ByVal value As Double)
            ' The same Decimal conversion and Minimum/Maximum rules as the threshold setters apply
            ' here.
            nudDefaultLimit.Value = New Decimal(value)
        End Set
    End Property

    Public WriteOnly Property RelativeHumidityLabel() As String Implements PlugInPresenter.IPreferenceView.RelativeHumidityLabel
        Set(ByVal value As String)
            ' One caption serves both humidity settings, so the VT Plus/Mobile label and the VT305
            ' label always show the same text.
            Me.lblRelativeHumidity.Text = value
            Me.lblVT305RelativeHumidity.Text = value
        End Set
    End Property

    ''' <summary>
    ''' A single control holds the humidity value for both VT Plus and VT Mobile. VT305 keeps its
    ''' own control below.
    ''' </summary>
    Public Property VTPlusMobileRelativeHumidityNumericUpDown() As Double Implements PlugInPresenter.IPreferenceView.VTPlusMobileRelativeHumidityNumericUpDown
        Get
            Return Convert.ToDouble(nudVTPlusMobileRelativeHumidity.Value)
        End Get
        Set(ByVal value As Double)
            nudVTPlusMobileRelativeHumidity.Value = New Decimal(value)
        End Set
    End Property

	''' <summary>
	''' VT305 humidity has its own control, so its value can differ from the VT Plus/Mobile value
	''' even though both share one caption.
	''' </summary>
	Public Property VT305RelativeHumidityNumericUpDown() As Double Implements PlugInPresenter.IPreferenceView.VT305RelativeHumidityNumericUpDown
		Get
			Return Convert.ToDouble(nudVT305RelativeHumidity.Value)
		End Get
		Set(ByVal value As Double)
			nudVT305RelativeHumidity.Value = New Decimal(value)
		End Set
	End Property

	''' <summary>
	''' Appends one temperature unit pair per assignment. The pair's text is shown and its key is
	''' kept on the item.
	''' </summary>
	Public Property TemperatureUnitCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.TemperatureUnitCombo
		Get
			Return CType(cboTemperatureUnit.DataSource, KeyValuePair(Of Int32, String))
		End Get
		Set(ByVal value As KeyValuePair(Of Int32, String))
			cboTemperatureUnit.DisplayMember = "Value"
			cboTemperatureUnit.ValueMember = "Key"
			cboTemperatureUnit.Items.Add(value)
		End Set
	End Property

	Public WriteOnly Property TemperatureUnitLabel() As String Implements PlugInPresenter.IPreferenceView.TemperatureUnitLabel
		Set(ByVal value As String)
			Me.lblTemperatureUnit.Text = value
		End Set
	End Property

	''' <summary>
	''' Reads or sets the temperature unit by position.
	''' </summary>
	Public Property TemperatureUnitSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.TemperatureUnitSelectedIndex
		Get
			Return cboTemperatureUnit.SelectedIndex
		End Get
		Set(ByVal value As Int32)
			' Setting this moves only cboTemperatureUnit's selection. None of the unit handlers
			' below is bound to cboTemperatureUnit.
			cboTemperatureUnit.SelectedIndex = value
		End Set
	End Property

	''' <summary>
	''' Appends one volume unit pair per assignment. cboVolumeUnit_SelectedIndexChanged later reads
	''' the selected pair's key.
	''' </summary>
	Public Property VolumeUnitCombo() As KeyValuePair(Of Int32, String) Implements PlugInPresenter.IPreferenceView.VolumeUnitCombo
		Get
			Return CType(cboVolumeUnit.DataSource, KeyValuePair(Of Int32, String))
		End Get
		Set(ByVal value As KeyValuePair(Of Int32, String))
			cboVolumeUnit.DisplayMember = "Value"
			cboVolumeUnit.ValueMember = "Key"
			cboVolumeUnit.Items.Add(value)
		End Set
	End Property

	Public WriteOnly Property VolumeUnitLabel() As String Implements PlugInPresenter.IPreferenceView.VolumeUnitLabel
		Set(ByVal value As String)
			Me.lblVolumeUnit.Text = value
		End Set
	End Property

	Public Property VolumeUnitSelectedIndex() As Int32 Implements PlugInPresenter.IPreferenceView.VolumeUnitSelectedIndex
		Get
			' Returns the position, not the unit key. The handler takes the key from SelectedItem
			' instead.
			Return cboVolumeUnit.SelectedIndex
		End Get
		Set(ByVal value As Int32)
			' Setting the index raises cboVolumeUnit_SelectedIndexChanged. Once initialized is
			' True, that writes the unit to the preference record and sends a change notice.
			' Setting it while initialized is False only moves the selection.
			cboVolumeUnit.SelectedIndex = value
		End Set
	End Property

#Region "Set TextCaptions"

    ''' <summary>
    ''' Page title captions. Each setter in this region writes one label's Text and nothing else.
    ''' </summary>
    Public WriteOnly Property AdvancedTitleLabel() As String Implements PlugInPresenter.IPreferenceView.AdvancedTitleLabel
        Set(ByVal value As String)
            Me.lblAdvancedPageTitle.Text = value
        End Set
    End Property

    Public WriteOnly Property GasSettingsTitleLabel() As String Implements PlugInPresenter.IPreferenceView.GasSettingsTitleLabel
        Set(ByVal value As String)
            Me.lblGasPageTitle.Text = value
        End Set
    End Property

    Public WriteOnly Property VentilatorTestSettingsTitleLabel() As String Implements PlugInPresenter.IPreferenceView.VentilatorTestSettingsTitleLabel
        Set(ByVal value As String)
            Me.lblVentilatorPageTitle.Text = value
        End Set
    End Property

    Public WriteOnly Property VTUnitSettingsTitleLabel() As String Implements PlugInPresenter.IPreferenceView.VTUnitSettingsTitleLabel
        Set(ByVal value As String)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Stores the chosen flow unit key in the shared preference record and then sends a change
    ''' notice. Each unit combo below repeats this pattern with its own field of UnitSettingsField.
    ''' </summary>
    Private Sub cboFlowUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFlowUnit.SelectedIndexChanged
        ' Every branch below logs and then rethrows with a bare Throw, which keeps the original
        ' stack trace. The exception therefore still reaches whatever changed the selection: code
        ' that set an index, or the WinForms message loop after a user pick.
        Try
            ' Adding items or setting the index from code raises this event too. This guard keeps
            ' that from writing the record or sending notices until initialized is True.
            If initialized = True Then
                ' SelectedItem is typed as Object, so .key is resolved at run time against the
                ' KeyValuePair's Key; late binding ignores case. When nothing is selected,
                ' SelectedItem is Nothing and this line throws, which lands in the last Catch.
                preferencePresenterObject.PreferenceEntity.UnitSettingsField.FlowUnit.SetValue = cboFlowUnit.SelectedItem.key
                ' The record is updated first, so whatever handles the notice reads the new unit.
                SendChangeEvent()
            End If
        Catch exe As Common.GasFlowAnalyzerException
            ' The log text joins a fixed description, the current time in the current culture's
            ' default format, and the stack trace. In VB, "\n " is a backslash, an n and a space,
            ' not a line break.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the FlowUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As COMException
            ' Catch branches are tried in order, so GasFlowAnalyzerException and COMException are
            ' taken before the general Exception branch. All three log the same text, so only the
            ' variable holding the stack trace differs.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the FlowUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exe As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the FlowUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the volume unit key into UnitSettingsField.VolumeUnit and then notifies, in the same
    ''' order as the flow unit handler.
    ''' </summary>
    Private Sub cboVolumeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVolumeUnit.SelectedIndexChanged
        Try
            ' Comparing a Boolean with True is the same test as the value alone. When it is False,
            ' the event is ignored and nothing is logged.
            If initialized = True Then
                ' Changing the volume unit through VolumeUnitSelectedIndex also reaches this write
                ' when initialized is True.
                preferencePresenterObject.PreferenceEntity.UnitSettingsField.VolumeUnit.SetValue = cboVolumeUnit.SelectedItem.key
                ' SendChangeEvent runs only after SetValue returns. If SetValue throws, no notice
                ' goes out, and the exception is logged and rethrown.
                SendChangeEvent()
            End If
        Catch exe As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the VolumeUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the VolumeUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exe As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the VolumeUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the airway pressure unit key into UnitSettingsField.AirwayPressureUnit.
    ''' </summary>
    Private Sub cboAirwayPressureUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAirwayPressureUnit.SelectedIndexChanged
        Try
            ' The key reaches SetValue through late binding, so a key the setter cannot accept
            ' fails only at run time. That failure is logged by the branches below and then
            ' rethrown.
            If initialized = True Then
                ' The airway pressure unit follows the same guard, write-then-notify order and
                ' rethrow rules as the flow unit handler.
                preferencePresenterObject.PreferenceEntity.UnitSettingsField.AirwayPressureUnit.SetValue = cboAirwayPressureUnit.SelectedItem.key
                SendChangeEvent()
            End If
        Catch exe As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the AirwayPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the AirwayPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exe As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the AirwayPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Matches the airway pressure handler, except that the key goes to
    ''' UnitSettingsField.HighPressureUnit.
    ''' </summary>
    Private Sub cboHighPressureUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHighPressureUnit.SelectedIndexChanged
        Try
            If initialized = True Then
                ' The high pressure unit follows the same guard, write-then-notify order and
                ' rethrow rules as the flow unit handler.
                preferencePresenterObject.PreferenceEntity.UnitSettingsField.HighPressureUnit.SetValue = cboHighPressureUnit.SelectedItem.key
                SendChangeEvent()
            End If
        Catch exe As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the HighPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the HighPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exe As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the HighPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the low pressure unit key into UnitSettingsField.LowPressureUnit under the same
    ''' guard.
    ''' </summary>
    Private Sub cboLowPressureUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLowPressureUnit.SelectedIndexChanged
        Try
            If initialized = True Then
                ' The low pressure unit follows the same guard, write-then-notify order and
                ' rethrow rules as the flow unit handler.
                preferencePresenterObject.PreferenceEntity.UnitSettingsField.LowPressureUnit.SetValue = cboLowPressureUnit.SelectedItem.key
                ' Each handler sends its own notice. Changing two unit combos in turn sends two
                ' notices, each one after its own record write.
                SendChangeEvent()
            End If
        Catch exe As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the LowPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the LowPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exe As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the LowPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the barometric pressure unit key into UnitSettingsField.BarometricPressureUnit.
    ''' </summary>
    Private Sub cboBarometricPressureUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBarometricPressureUnit.SelectedIndexChanged
        Try
            If initialized = True Then
                ' The barometric pressure unit follows the same guard, write-then-notify order and
                ' rethrow rules as the flow unit handler.
                preferencePresenterObject.PreferenceEntity.UnitSettingsField.BarometricPressureUnit.SetValue = cboBarometricPressureUnit.SelectedItem.key
                SendChangeEvent()
            End If
        Catch exe As Common.GasFlowAnalyzerException
            ' The message names the BarometricPressureUnit control, which tells its log entries
            ' apart from those of the other unit handlers.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the BarometricPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the BarometricPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exe As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the BarometricPressureUnit control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exe.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

End Class
