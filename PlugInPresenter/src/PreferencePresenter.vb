Option Strict On
Imports Common
Imports PlugInDTO
Imports PlugInBO

''' <summary>
''' Presenter for a preferences screen. It fills one main view and five sub-views from a single
''' IPreference object, writes that object's four sections back through DataService, and reselects
''' stored values when defaults are requested. Construct it with the view and call LoadControls;
''' after that, SetControls or any SetTo...Default method can run. Every method logs a failure as
''' fatal and then rethrows it.
''' </summary>
Public Class PreferencePresenter


#Region "Variable Declarations"
    ''' <summary>
    ''' The main view is the only field set by the constructor. The sub-view fields below stay
    ''' Nothing until LoadControls runs.
    ''' </summary>
    Private IPreferenceViewObject As IPreferenceView
    ''' <summary>
    ''' Data access object taken in the constructor. LoadControls uses it to load the preference
    ''' when no argument is passed, and SetControls uses it to write the four sections. None of the
    ''' SetTo...Default methods touch it.
    ''' </summary>
    Private dataServiceObject As DataService
    ''' <summary>
    ''' Backing field of PreferenceEntity. LoadControls fills it and hands the same reference to
    ''' every sub-view. Each later method reads whatever values the object holds at the time of the
    ''' call.
    ''' </summary>
    Private IPreferenceEntityObject As IPreference
    ''' <summary>
    ''' The advanced, gas type and correction mode sub-views each get the shared preference object
    ''' in LoadControls.
    ''' </summary>
    Private IAdvancedViewObject As IAdvancedView
    ''' <summary>
    ''' Receives the VT Plus/Mobile gas type entries and selection, with String keys. LoadControls
    ''' fills it and SetToGasSettingsDefault reselects it.
    ''' </summary>
    Private IGasTypeViewObject As IGasTypeView
    ''' <summary>
    ''' VT305 counterpart of the gas type sub-view. It is filled with String keys in the same way as
    ''' the VT Plus/Mobile one.
    ''' </summary>
    Private IVT305GasTypeViewObject As IVT305GasType
    ''' <summary>
    ''' Receives the VT Plus/Mobile correction mode entries and selection. Unlike the gas type
    ''' lists, these use Integer keys.
    ''' </summary>
    Private ICorrectionModeViewObject As ICorrectionModeView
    ''' <summary>
    ''' VT305 counterpart of the correction mode sub-view. LoadControls fills it and
    ''' SetToGasSettingsDefault reselects it.
    ''' </summary>
    Private IVT305CorrectionModeViewObject As IVT305CorrectionMode
    ''' <summary>
    ''' Created for each presenter in the constructor. Its LanguageSet.Translate call produces every
    ''' caption and list text that this class passes to the views.
    ''' </summary>
    Private commonClassObject As PlugInConstants
    ''' <summary>
    ''' Scratch index reused by every list lookup in this class. It keeps its value from one lookup
    ''' to the next and between calls.
    ''' </summary>
    Dim setValue As Integer

    ''' <summary>
    ''' Shared across all presenter instances and starts at 0. Only LoadControls writes it; the
    ''' SetTo...Default methods leave it unchanged.
    ''' </summary>
    Public Shared setKey As Integer = 0

#End Region



#Region "Constructor "
    ''' <summary>
    ''' Implementing the Constructor of the Preference Presenter
    ''' </summary>
    ''' <param name="objPreferenceView"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal objPreferenceView As IPreferenceView)
        ' Only the view is stored here; the sub-views and the preference are picked up by
        ' LoadControls. Any failure is logged as fatal and rethrown, so no partly built presenter
        ' is returned.
        Try
            ' No other method assigns this field, so the presenter stays bound to this one view
            ' for its whole lifetime.
            Me.IPreferenceViewObject = objPreferenceView
            ' The shared DataServiceObject member is read once here. Later calls use this stored
            ' reference and do not read it again.
            dataServiceObject = DataService.DataServiceObject
            ' Each presenter builds its own PlugInConstants. If that construction throws, the
            ' handlers below log the error and rethrow it.
            commonClassObject = New PlugInConstants
        Catch ex As GasFlowAnalyzerException
            ' The logged message is the fixed text, then the current time formatted for the
            ' current culture, then the characters \\n, then the stack trace. VB string literals
            ' have no escape sequences, so \\n stays as three literal characters rather than a
            ' line break.
            LogClass.LogMessages(Me, _
"Exception while initializing the components." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            ' Rethrowing lets the caller decide how to handle a presenter that could not be built.
            Throw
        Catch ex As Runtime.InteropServices.COMException
            ' COM failures are caught before the general Exception handler and get the same fatal
            ' log entry.
            LogClass.LogMessages(Me, _
"Exception while initializing the components." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            ' Throw with no operand rethrows the same exception object, so the caller still sees
            ' the original stack trace.
            Throw
        Catch ex As Exception
            ' Any other exception type ends up here, so no failure leaves the constructor without
            ' a fatal log entry.
            LogClass.LogMessages(Me, _
"Exception while initializing the components." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        End Try
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Returns Nothing until LoadControls runs or a caller assigns it. SetControls and all the
    ''' SetTo...Default methods read from this object.
    ''' </summary>
    Public Property PreferenceEntity() As IPreference
        Get
            ' Returns the stored reference itself, not a copy. A caller that changes its fields
            ' therefore changes what SetControls will write.
            Return Me.IPreferenceEntityObject
        End Get
        Set(ByVal Value As IPreference)
            ' Assigning a new object here does not pass it to the sub-views. They keep the object
            ' from the last LoadControls call until LoadControls runs again, while SetControls and
            ' the SetTo...Default methods switch to this new object at once.
            Me.IPreferenceEntityObject = Value
        End Set
    End Property
#End Region

#Region "Set Controls to the Preference XML"
    ''' <summary>
    ''' Setting the Values to the Preference XML when ever they get saved.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetControls()
        ' The four sections are written in order, each to a fixed path under Preference, from the
        ' object in PreferenceEntity. If one call throws, the sections after it are not written;
        ' the error is logged as fatal and rethrown.
        Try
            'Set the Unit Setting values to XML
            dataServiceObject.SetUnitSettingControlToXML("/DeviceCommunication/Devices/Device/Preference/UnitSettings", Me.IPreferenceEntityObject.UnitSettingsField)


            'Set the Ventillator Setting values in the Preference XML
            dataServiceObject.SetVentillatorSettingControlToXML("/DeviceCommunication/Devices/Device/Preference/VentilatorTestSettings", Me.IPreferenceEntityObject.VentilatorTestSettingsField)
            'Set the Gas Setting values in the Preference XML
            dataServiceObject.SetGasSettingControlToXML("/DeviceCommunication/Devices/Device/Preference/GasSettings", Me.IPreferenceEntityObject.GasSettingsField)
            'Set the Advance Setting values in the Preference XML
            dataServiceObject.SetAdvanceControlToXML("/DeviceCommunication/Devices/Device/Preference/AdvanceGasSettings", Me.IPreferenceEntityObject.AdvanceGasSettingsField)

        Catch ex As GasFlowAnalyzerException
            ' Nothing here undoes the sections already written before the failing call, so they
            ' stay written while the later ones are skipped.
            LogClass.LogMessages(Me, _
"Exception while setting the values to the controls/ XML." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            ' The caller receives the original exception and can tell that the save did not
            ' finish.
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, _
"Exception while setting the values to the controls/ XML." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Exception
            ' If PreferenceEntity is Nothing, for example before LoadControls or any assignment,
            ' the first section fails with NullReferenceException and is logged by this handler.
            LogClass.LogMessages(Me, _
"Exception while setting the values to the controls/ XML." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        End Try
    End Sub
#End Region

#Region "Load values to the Controls"

    ''' <summary>
    ''' This procedure will be calling through XML Preference Entity.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadControls(Optional ByVal preferece As Preference = Nothing)
        ' The whole method runs inside one Try. A failure at any step leaves the view partly
        ' filled: controls set before the failing line keep their new values, and the ones after
        ' it are not touched.
        Try
            ' The sub-views are read from the main view here and nowhere else.
            ' SetToGasSettingsDefault and SetToAdvanceDefault use these fields, so LoadControls
            ' must run before either of them.
            IAdvancedViewObject = IPreferenceViewObject.AdvanceView
            ' Each sub-view property of the main view is read once per call. A second LoadControls
            ' call replaces the stored references with whatever the view returns at that time.
            IGasTypeViewObject = IPreferenceViewObject.GasTypeView
            IVT305GasTypeViewObject = IPreferenceViewObject.VT305GasType
            ICorrectionModeViewObject = IPreferenceViewObject.CorrectionModeView
            IVT305CorrectionModeViewObject = IPreferenceViewObject.VT305CorrectionMode
            ' With no argument, the preference is loaded through the data service. DirectCast
            ' throws InvalidCastException if the loaded object does not implement IPreference, and
            ' the handlers below log and rethrow it.
            If preferece Is Nothing Then
                ' DirectCast performs no conversion, so the object returned by LoadPreference
                ' itself becomes the presenter's preference.
                Me.IPreferenceEntityObject = DirectCast(dataServiceObject.LoadPreference(), IPreference)
            Else
                ' A caller-supplied Preference is stored as given. Later edits made through the
                ' sub-views therefore change the caller's own object.
                Me.IPreferenceEntityObject = preferece
            End If
            ' All five sub-views receive the same preference object that this presenter holds.
            ' Changes made through any of them are therefore seen by the others and by
            ' SetControls.
            IAdvancedViewObject.PreferenceObject = Me.IPreferenceEntityObject
            IGasTypeViewObject.PreferenceObject = Me.IPreferenceEntityObject
            ICorrectionModeViewObject.PreferenceObject = Me.IPreferenceEntityObject
            IVT305GasTypeViewObject.PreferenceObject = Me.IPreferenceEntityObject
            IVT305CorrectionModeViewObject.PreferenceObject = Me.IPreferenceEntityObject
            ' setValue is a single field shared by every list in this class and is not reset
            ' between loops. Each list's SetValue must therefore match one of its own IDs; when
            ' nothing matches, or the list is empty, the position found for the previous list is
            ' the one selected.
            For iCount As Integer = 0 To IPreferenceEntityObject.UnitSettingsField.FlowUnit.UnitName.Length - 1
                ' The loop does not stop at a match, so if IDs repeat, the last matching position
                ' wins. For example, IDs 1, 2, 3 with SetValue 2 give setValue 1, and that
                ' position becomes the selected index.
                If (IPreferenceEntityObject.UnitSettingsField.FlowUnit.SetValue = IPreferenceEntityObject.UnitSettingsField.FlowUnit.UnitName(iCount).UnitNameID) Then
                    ' The position recorded is the loop counter, not the ID. For IDs 10, 20, 30
                    ' and a SetValue of 30, setValue becomes 2.
                    setValue = iCount
                End If
                ' Each pass gives the view one pair: the ID converted to Integer as the key and
                ' the translated display name as the text, in list order. The selected index set
                ' after the loop is a position in that order.
                IPreferenceViewObject.FlowUnitCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.UnitSettingsField.FlowUnit.UnitName(iCount).UnitNameID, Integer), _
                commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.FlowUnit.UnitName(iCount).DisplayName))
            Next
            ' On a presenter's first LoadControls call setValue starts at 0, so a flow unit
            ' SetValue that matches no ID selects the first entry. On any later call it keeps the
            ' position left at the end of the previous call instead.
            IPreferenceViewObject.FlowUnitSelectedIndex = setValue
            ' Every label on this screen, including the VT Mobile and VT 305 ones, is looked up in
            ' the "VTPlus" translation set.
            IPreferenceViewObject.FlowUnitLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.FlowUnit.DisplayName.ToString)

            ' Each unit list below repeats the flow unit steps: find the position of the stored
            ' ID, pass the translated entries, select that position, then set the translated
            ' label.
            For iCount As Integer = 0 To IPreferenceEntityObject.UnitSettingsField.VolumeUnit.UnitName.Length - 1
                ' When the volume SetValue matches no ID, the flow unit position carries over. For
                ' example, flow at position 3 and no volume match selects position 3, even if the
                ' volume list has fewer than four entries.
                If (IPreferenceEntityObject.UnitSettingsField.VolumeUnit.SetValue = IPreferenceEntityObject.UnitSettingsField.VolumeUnit.UnitName(iCount).UnitNameID) Then
                    setValue = iCount
                End If
                ' If a volume ID cannot be converted to Integer, CType throws. The lists and
                ' labels after this point are then left unfilled.
                IPreferenceViewObject.VolumeUnitCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.UnitSettingsField.VolumeUnit.UnitName(iCount).UnitNameID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.VolumeUnit.UnitName(iCount).DisplayName))
            Next
            IPreferenceViewObject.VolumeUnitSelectedIndex = setValue
            IPreferenceViewObject.VolumeUnitLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.VolumeUnit.DisplayName.ToString)

            ' An airway pressure SetValue with no match keeps the volume unit position. For
            ' example, volume at 1 and no airway match selects airway position 1.
            For iCount As Integer = 0 To IPreferenceEntityObject.UnitSettingsField.AirwayPressureUnit.UnitName.Length - 1
                If (IPreferenceEntityObject.UnitSettingsField.AirwayPressureUnit.SetValue = IPreferenceEntityObject.UnitSettingsField.AirwayPressureUnit.UnitName(iCount).UnitNameID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.AirwayPressureUnitCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.UnitSettingsField.AirwayPressureUnit.UnitName(iCount).UnitNameID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.AirwayPressureUnit.UnitName(iCount).DisplayName))
            Next
            IPreferenceViewObject.AirwayPressureUnitSelectedIndex = setValue
            IPreferenceViewObject.AirwayPressureUnitLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.AirwayPressureUnit.DisplayName.ToString)

            ' A low pressure SetValue with no match inherits the airway pressure position found by
            ' the loop above.
            For iCount As Integer = 0 To IPreferenceEntityObject.UnitSettingsField.LowPressureUnit.UnitName.Length - 1
                If (IPreferenceEntityObject.UnitSettingsField.LowPressureUnit.SetValue = IPreferenceEntityObject.UnitSettingsField.LowPressureUnit.UnitName(iCount).UnitNameID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.LowPressureUnitCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.UnitSettingsField.LowPressureUnit.UnitName(iCount).UnitNameID, Integer), _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.LowPressureUnit.UnitName(iCount).DisplayName))
            Next
            IPreferenceViewObject.LowPressureUnitSelectedIndex = setValue
            IPreferenceViewObject.LowPressureUnitLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.LowPressureUnit.DisplayName.ToString)

            ' A high pressure SetValue with no match inherits the low pressure position found just
            ' before it.
            For iCount As Integer = 0 To IPreferenceEntityObject.UnitSettingsField.HighPressureUnit.UnitName.Length - 1
                If (IPreferenceEntityObject.UnitSettingsField.HighPressureUnit.SetValue = IPreferenceEntityObject.UnitSettingsField.HighPressureUnit.UnitName(iCount).UnitNameID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.HighPressureUnitCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.UnitSettingsField.HighPressureUnit.UnitName(iCount).UnitNameID, Integer), _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.HighPressureUnit.UnitName(iCount).DisplayName))
            Next
            IPreferenceViewObject.HighPressureUnitSelectedIndex = setValue
            IPreferenceViewObject.HighPressureUnitLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.HighPressureUnit.DisplayName.ToString)

            ' A barometric SetValue with no match inherits the high pressure position. For
            ' example, high pressure at 2 and no barometric match selects barometric position 2.
            For iCount As Integer = 0 To IPreferenceEntityObject.UnitSettingsField.BarometricPressureUnit.UnitName.Length - 1
                If (IPreferenceEntityObject.UnitSettingsField.BarometricPressureUnit.SetValue = IPreferenceEntityObject.UnitSettingsField.BarometricPressureUnit.UnitName(iCount).UnitNameID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.BarometricPressureUnitCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.UnitSettingsField.BarometricPressureUnit.UnitName(iCount).UnitNameID, Integer), _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.BarometricPressureUnit.UnitName(iCount).DisplayName))
            Next
            IPreferenceViewObject.BarometricPressureUnitSelectedIndex = setValue
            IPreferenceViewObject.BarometricPressureUnitLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.BarometricPressureUnit.DisplayName.ToString)

            ' A temperature SetValue with no match inherits the barometric position found above.
            For iCount As Integer = 0 To IPreferenceEntityObject.UnitSettingsField.TemperatureUnit.UnitName.Length - 1
                If (IPreferenceEntityObject.UnitSettingsField.TemperatureUnit.SetValue = IPreferenceEntityObject.UnitSettingsField.TemperatureUnit.UnitName(iCount).UnitNameID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.TemperatureUnitCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.UnitSettingsField.TemperatureUnit.UnitName(iCount).UnitNameID, Integer), _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.TemperatureUnit.UnitName(iCount).DisplayName))
            Next
            IPreferenceViewObject.TemperatureUnitSelectedIndex = setValue
            IPreferenceViewObject.TemperatureUnitLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.TemperatureUnit.DisplayName.ToString)

            ' An IE ratio SetValue with no match inherits the temperature position. This is the
            ' last unit list, so its position is what the ventilator lists start from.
            For iCount As Integer = 0 To IPreferenceEntityObject.UnitSettingsField.IERatioUnit.UnitName.Length - 1
                If (IPreferenceEntityObject.UnitSettingsField.IERatioUnit.SetValue = IPreferenceEntityObject.UnitSettingsField.IERatioUnit.UnitName(iCount).UnitNameID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.IERatioUnitCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.UnitSettingsField.IERatioUnit.UnitName(iCount).UnitNameID, Integer), _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.IERatioUnit.UnitName(iCount).DisplayName))
            Next
            IPreferenceViewObject.IERatioUnitSelectedIndex = setValue
            IPreferenceViewObject.IERatioUnitLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.UnitSettingsField.IERatioUnit.DisplayName.ToString)

            ' Ventilator lists follow the same steps as the unit lists, but compare SetValue with
            ' ListValueID instead of UnitNameID.
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                ' The first ventilator list falls back to the IE ratio position when nothing
                ' matches, so the unit and ventilator lists are linked through the same field.
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                ' A non-numeric ListValueID makes CType throw here, before the flow port index or
                ' any later control is set.
                IPreferenceViewObject.VTPlusFlowPortSensorCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(iCount).ListValueID, Integer), _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(iCount).DisplayName))
            Next
            ' setKey is Shared, so every presenter instance and every reader sees this one value.
            ' It is overwritten again after the pressure port and zeroing mode loops, so once
            ' LoadControls returns it holds the VT Plus zeroing-mode position.
            setKey = setValue
            IPreferenceViewObject.VTPlusFlowPortSensorSelectedIndex = setValue
            ' Only the VT Plus flow port node supplies this label. No flow port label is read from
            ' the VT Mobile node in this method.
            IPreferenceViewObject.FlowPortSensorLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.FlowPort.DisplayName.ToString)

            ' The pressure port falls back to the flow port position. No label is set for the
            ' pressure port anywhere in this class.
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue.Length - 1
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VTPlusPressurePortCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(iCount).ListValueID, Integer), _
                  commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(iCount).DisplayName))
            Next
            ' Here setKey moves to the pressure port position. For example, flow port at 1 and
            ' pressure port at 0 leave setKey at 0 until the zeroing mode loop runs.
            setKey = setValue
            IPreferenceViewObject.VTPlusPressurePortSelectedIndex = setValue

            ' Under Option Strict the stored threshold needs an explicit CDbl to reach the Double
            ' property.
            IPreferenceViewObject.VTPlusBreathDetectThresholdNumericUpDown = CDbl(IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue)

            ' Setting the threshold does not touch setValue. A breath detect mode with no match
            ' therefore inherits the VT Plus pressure port position.
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue.Length - 1
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VTPlusBreathDetectModeCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue(iCount).ListValueID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue(iCount).DisplayName))
            Next
            IPreferenceViewObject.VTPlusBreathDetectModeSelectedIndex = setValue
            ' The tidal volume SetValue with no match inherits the breath detect mode position.
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.TidalVolume.ListValue.Length - 1
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.TidalVolume.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VTPlusBiDirTidalVolumeCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.TidalVolume.ListValue(iCount).ListValueID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.TidalVolume.ListValue(iCount).DisplayName))
            Next
            IPreferenceViewObject.VTPlusBiDirTidalVolumeSelectedIndex = setValue
            ' The zeroing mode SetValue with no match inherits the tidal volume position. The
            ' result also feeds setKey.
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue.Length - 1
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VTPlusZeroingModeCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue(iCount).ListValueID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue(iCount).DisplayName))
            Next

            ' This is the last write of setKey in the class. Any code reading the shared value
            ' sees the zeroing mode position from whichever instance ran LoadControls most
            ' recently.
            setKey = setValue
            IPreferenceViewObject.VTPlusZeroingModeSelectedIndex = setValue

            'For VT Mobile
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.FlowPort.ListValue.Length - 1
                ' The VT Mobile lists fall back to the VT Plus zeroing mode position when nothing
                ' matches. They set no labels and never update setKey.
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.FlowPort.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.FlowPort.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VTMobileFlowPortSensorCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.FlowPort.ListValue(iCount).ListValueID, Integer), _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.FlowPort.ListValue(iCount).DisplayName))
            Next

            IPreferenceViewObject.VTMobileFlowPortSensorSelectedIndex = setValue

            ' The VT Mobile pressure port with no match inherits the VT Mobile flow port position.
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.PressurePort.ListValue.Length - 1
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.PressurePort.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.PressurePort.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VTMobilePressurePortCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.PressurePort.ListValue(iCount).ListValueID, Integer), _
                  commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.PressurePort.ListValue(iCount).DisplayName))
            Next
            IPreferenceViewObject.VTMobilePressurePortSelectedIndex = setValue

            ' Same explicit Double conversion as the VT Plus threshold.
            IPreferenceViewObject.VTMobileBreathDetectThresholdNumericUpDown = CDbl(IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.BreathDetectThreshold.SetValue)

            ' No VT Mobile breath detect mode list is loaded here. A tidal volume with no match
            ' therefore inherits the VT Mobile pressure port position.
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.TidalVolume.ListValue.Length - 1
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.TidalVolume.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VTMobileBiDirTidalVolumeCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.TidalVolume.ListValue(iCount).ListValueID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.TidalVolume.ListValue(iCount).DisplayName))
            Next

            IPreferenceViewObject.VTMobileBiDirTidalVolumeSelectedIndex = setValue
            ' The VT Mobile zeroing mode with no match inherits the VT Mobile tidal volume
            ' position.
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue.Length - 1
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VTMobileZeroingModeCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue(iCount).ListValueID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue(iCount).DisplayName))
            Next

            IPreferenceViewObject.VTMobileZeroingModeSelectedIndex = setValue

            '' for VT305 sensor
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue.Length - 1
                ' The pressure port is the only VT305 ventilator setting loaded as a selectable
                ' list. With no match, it inherits the VT Mobile zeroing mode position.
                If (IPreferenceEntityObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.VT305PressurePortCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(iCount).ListValueID, Integer), _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(iCount).DisplayName))
            Next

            IPreferenceViewObject.VT305PressurePortSelectedIndex = setValue

            'Commom Area
            For iCount As Integer = 0 To IPreferenceEntityObject.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.ListValue.Length - 1
                ' The common ShowPreviousMonitorData list falls back to the VT305 pressure port
                ' position when nothing matches.
                If (IPreferenceEntityObject.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.SetValue = IPreferenceEntityObject.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IPreferenceViewObject.ShowPreviousMonitorDataCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.ListValue(iCount).ListValueID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.ListValue(iCount).DisplayName))
            Next
            IPreferenceViewObject.ShowPreviousMonitorDataSelectedIndex = setValue
            IPreferenceViewObject.ShowPreviousMonitorDataLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.DisplayName.ToString)
            ' No conversion is written here, so under Option Strict the stored limit's type must
            ' already widen to the control property's type. The breath detect thresholds, by
            ' contrast, need an explicit CDbl.
            IPreferenceViewObject.PercentageLimitForTrendNumericUpDown = IPreferenceEntityObject.VentilatorTestSettingsField.Common.DefaultLimit.SetValue
            IPreferenceViewObject.PercentageLimitForTrendLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.Common.DefaultLimit.DisplayName.ToString)
            ' The check state and the trend limit both come from the DefaultLimit node; the flag
            ' is read from its None child.
            IPreferenceViewObject.NoneCheckedState = IPreferenceEntityObject.VentilatorTestSettingsField.Common.DefaultLimit.None.SetValue
            IPreferenceViewObject.NoneLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.Common.DefaultLimit.None.DisplayName.ToString)
            'For VT Plus Mobile Gas area
            For iCount As Integer = 0 To IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.ListValue.Length - 1
                ' The VT Plus/Mobile gas type with no match inherits the ShowPreviousMonitorData
                ' position from the ventilator section.
                If (IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.SetValue = IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                ' Initialize is set to True before every entry is passed. If the list is empty, it
                ' is not set at all.
                IGasTypeViewObject.Initialize = True
                ' Gas type keys are their String IDs, while the unit, ventilator and
                ' correction-mode lists convert their IDs to Integer.
                IGasTypeViewObject.VTPlusMobileGasTypeCombo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.ListValue(iCount).ListValueID, _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.ListValue(iCount).DisplayName))
            Next
            ' The selection goes to the gas type sub-view, not to IPreferenceViewObject.
            ' SetToGasSettingsDefault therefore writes to the same sub-view.
            IGasTypeViewObject.VTPlusMobileGasTypeSelectedIndex = setValue
            ' GasTypeLabel is set once, from the VT Plus/Mobile node. The VT305 gas type list gets
            ' no label of its own here.
            IGasTypeViewObject.GasTypeLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.DisplayName.ToString)
            'value range
            IPreferenceViewObject.VTPlusMobileGasTemperatureNumericUpDown = IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasTemperature.SetValue
            ' Only the VT Plus/Mobile column has a gas temperature control in this method. No
            ' VT305 gas temperature is read.
            IPreferenceViewObject.GasTemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasTemperature.DisplayName.ToString)
            ' This numeric control is for VT Plus/Mobile only; the VT305 humidity goes to a
            ' separate control further down.
            IPreferenceViewObject.VTPlusMobileRelativeHumidityNumericUpDown = IPreferenceEntityObject.GasSettingsField.VTPlusMobile.RelativeHumidity.SetValue
            IPreferenceViewObject.RelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.RelativeHumidity.DisplayName.ToString)


            ' The VT Plus/Mobile correction mode with no match inherits the VT Plus/Mobile gas
            ' type position.
            For iCount As Integer = 0 To IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
                If (IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                ' Same per-entry Initialize handling as the gas type list, but with Integer keys.
                ICorrectionModeViewObject.Initialize = True
                ICorrectionModeViewObject.VTPlusMobileCorrectionModeCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(iCount).ListValueID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(iCount).DisplayName))
            Next
            ICorrectionModeViewObject.VTPlusMobileCorrectionModeSelectedIndex = setValue
            ' The correction mode caption is set on the sub-view, next to its list, not on the
            ' main view.
            ICorrectionModeViewObject.CorrectionModeLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.DisplayName.ToString)
            ' Ambient temperature is read only from the VT Plus/Mobile gas correction section. No
            ' VT305 value is loaded for it.
            IPreferenceViewObject.AmbientTemperatureNumericUpDown = IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.AmbientTemperature.SetValue
            IPreferenceViewObject.AmbientTemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.AmbientTemperature.DisplayName.ToString)
            '' start for VT 305 sensor
            For iCount As Integer = 0 To IPreferenceEntityObject.GasSettingsField.VT305.GasType.ListValue.Length - 1
                ' The VT305 gas type with no match inherits the VT Plus/Mobile correction mode
                ' position.
                If (IPreferenceEntityObject.GasSettingsField.VT305.GasType.SetValue = IPreferenceEntityObject.GasSettingsField.VT305.GasType.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                ' This Initialize flag belongs to the VT305 gas type sub-view and is separate from
                ' the VT Plus/Mobile gas type sub-view's flag.
                IVT305GasTypeViewObject.Initialize = True
                ' Same String keys and Initialize handling as the VT Plus/Mobile gas type list.
                IVT305GasTypeViewObject.VT305GasTypeCombo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasSettingsField.VT305.GasType.ListValue(iCount).ListValueID, _
                   commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VT305.GasType.ListValue(iCount).DisplayName))
            Next
            IVT305GasTypeViewObject.VT305GasTypeSelectedIndex = setValue

            ' VT305 relative humidity has its own numeric control, separate from the VT
            ' Plus/Mobile one.
            IPreferenceViewObject.VT305RelativeHumidityNumericUpDown = IPreferenceEntityObject.GasSettingsField.VT305.RelativeHumidity.SetValue

            ' RelativeHumidityLabel was already set from the VT Plus/Mobile node. This second
            ' assignment leaves the VT305 display name as the final caption.
            IPreferenceViewObject.RelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VT305.RelativeHumidity.DisplayName.ToString)


            ' The VT305 correction mode is the last list in LoadControls. Its position is what
            ' setValue holds when the method returns, and it is the fallback for the next
            ' unmatched lookup in any SetTo...Default method.
            For iCount As Integer = 0 To IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue.Length - 1
                If (IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.SetValue = IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue(iCount).ListValueID) Then
                    setValue = iCount
                End If
                IVT305CorrectionModeViewObject.Initialize = True
                IVT305CorrectionModeViewObject.VT305CorrectionModeCombo = New KeyValuePair(Of Integer, String)(CType(IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue(iCount).ListValueID, Integer), _
                    commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue(iCount).DisplayName))
            Next
            IVT305CorrectionModeViewObject.VT305CorrectionModeSelectedIndex = setValue

            ' These three VT305 settings show only the first entry of their list, as a fixed
            ' label. Each list needs at least one entry; an empty one raises
            ' IndexOutOfRangeException, which is logged and rethrown.
            IPreferenceViewObject.VT305FlowPortItemLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(0).DisplayName)
            ' The stored SetValue of these VT305 settings is never compared, so changing it has no
            ' effect on what is shown.
            IPreferenceViewObject.VT305TidalVolumeItemLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VT305.TidalVolume.ListValue(0).DisplayName)
            IPreferenceViewObject.VT305ZeroingModeItemLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.VentilatorTestSettingsField.VT305.ZeroingMode.ListValue(0).DisplayName)

            ' Column and group captions have no field in the preference, so literal keys are
            ' passed directly to Translate.
            IPreferenceViewObject.VT305ColumnLabel = commonClassObject.LanguageSet.Translate("VTPlus", "21018::VT 305")
            ' The VT Plus and VT Mobile column captions use different literal keys from the
            ' combined VT Plus/Mobile group box caption set further down.
            IPreferenceViewObject.VTPlusColumnLabel = commonClassObject.LanguageSet.Translate("VTPlus", "21016::VT Plus")
            IPreferenceViewObject.VTMobileColumnLabel = commonClassObject.LanguageSet.Translate("VTPlus", "21017::VT Mobile")

            'Advance Area
            IAdvancedViewObject.InspiratoryGasSettingsName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.DisplayName.ToString)

            ' The inspiratory and expiratory section names come from their own DisplayName nodes,
            ' separate from the labels of the individual settings.
            IAdvancedViewObject.ExpiratoryGasSettingsName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.DisplayName.ToString)

            ' Advanced values go to the advanced sub-view, which already holds the same preference
            ' object from the start of this method.
            IAdvancedViewObject.InspiratoryTemperatureNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue
            IAdvancedViewObject.InspiratoryTemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.DisplayName.ToString)


            ' Viscosity and molecular weight go to text boxes, while temperature and humidity go
            ' to numeric controls.
            IAdvancedViewObject.InspiratoryViscosityTextBox = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.SetValue
            IAdvancedViewObject.InspiratoryViscosityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.DisplayName.ToString)

            ' SetToAdvanceDefault writes the same eight inspiratory and expiratory values. A new
            ' advanced control therefore needs a line in both methods.
            IAdvancedViewObject.InspiratoryMolecularWeightTextBox = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue
            IAdvancedViewObject.InspiratoryMolecularLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.DisplayName.ToString)

            IAdvancedViewObject.InspiratoryRelativeHumidityNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue
            IAdvancedViewObject.InspiratoryRelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.DisplayName.ToString)


            ' The expiratory block mirrors the inspiratory one, with the same control types for
            ' each value.
            IAdvancedViewObject.ExpiratoryTemperatureNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue
            IAdvancedViewObject.ExpiratoryTemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.DisplayName.ToString)

            IAdvancedViewObject.ExpiratoryViscosityTextBox = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue
            IAdvancedViewObject.ExpiratoryViscosityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.DisplayName.ToString)

            IAdvancedViewObject.ExpiratoryMolecularWeightTextBox = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue
            ' The inspiratory caption property is named InspiratoryMolecularLabel and this one
            ' ExpiratoryMolecularWeightLabel. Both take the translated molecular weight display
            ' name.
            IAdvancedViewObject.ExpiratoryMolecularWeightLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.DisplayName.ToString)

            IAdvancedViewObject.ExpiratoryRelativeHumidityNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue
            IAdvancedViewObject.ExpiratoryRelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.DisplayName.ToString)


            ' The gas calculator button caption comes from the preference, like the other advanced
            ' labels.
            IAdvancedViewObject.GasCalculatorButtonText = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.DisplayName.ToString)

            ' The title labels and the tab page labels use the same DisplayName values, so each
            ' title matches its tab text.
            IPreferenceViewObject.VTUnitSettingsTitleLabel = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.UnitSettingsField.DisplayName)
            IPreferenceViewObject.VentilatorTestSettingsTitleLabel = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.VentilatorTestSettingsField.DisplayName)
            IPreferenceViewObject.GasSettingsTitleLabel = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.GasSettingsField.DisplayName)
            IPreferenceViewObject.AdvancedTitleLabel = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.AdvanceGasSettingsField.DisplayName)

            ' Each section's DisplayName is translated twice, once for its title and once for its
            ' tab.
            IPreferenceViewObject.VTUnitSettingsTabPageLabel = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.UnitSettingsField.DisplayName)
            IPreferenceViewObject.VentilatorTestSettingsTabPageLabel = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.VentilatorTestSettingsField.DisplayName)
            IPreferenceViewObject.GasSettingsTabPageLabel = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.GasSettingsField.DisplayName)
            IPreferenceViewObject.AdvancedTabPageLabel = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.AdvanceGasSettingsField.DisplayName)

            ' The combined group box uses its own literal key, not the per-device keys used for
            ' the column captions.
            IPreferenceViewObject.VTPlusMobileGroupBoxName = commonClassObject.LanguageSet.Translate("VTPlus", "21019::VT Plus/Mobile")
            ' This uses the same literal key as the VT 305 column caption, so both show the same
            ' translated text.
            IPreferenceViewObject.VT305GroupBoxName = commonClassObject.LanguageSet.Translate("VTPlus", "21018::VT 305")
            ' The common group box takes its caption from the Common section; the gas group box
            ' below reuses the gas settings title.
            IPreferenceViewObject.CommonGroupBoxName = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.VentilatorTestSettingsField.Common.DisplayName)
            IPreferenceViewObject.GasSettingsGroupBoxName = commonClassObject.LanguageSet.Translate("VTPlus", Me.IPreferenceEntityObject.GasSettingsField.DisplayName)

            ' The factory default button caption is the only text for the default actions set
            ' here. The SetTo...Default methods only reselect values and set no text.
            IPreferenceViewObject.FactoryDefaultButtonName = commonClassObject.LanguageSet.Translate("VTPlus", "20250::Factory Default")


        Catch ex As GasFlowAnalyzerException
            ' Load failures are logged with their own message text, which differs from the save
            ' text but is shared by all four default methods.
            LogClass.LogMessages(Me, _
"Exception while loading the values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, _
"Exception while loading the values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Exception
            ' InvalidCastException from DirectCast or CType, and IndexOutOfRangeException from the
            ' first-entry VT305 labels, are logged by this handler.
            LogClass.LogMessages(Me, _
"Exception while loading the values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        End Try

    End Sub
#End Region

#Region "Set to Default values"
    ''' <summary>
    ''' This procedure initializes the values to default of the Unit Setting area in the Preference view.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetToUnitDefault()
        ' Each unit list is reselected from the SetValue currently held in PreferenceEntity.
        ' Nothing is read from storage here, so the caller must put the default values into
        ' PreferenceEntity first. The lists are not refilled, so the positions depend on the entry
        ' order used by LoadControls.
        Try
            'Unit Settings
            'Flow Unit
            For iCount As Integer = 0 To Me.PreferenceEntity.UnitSettingsField.FlowUnit.UnitName.Length - 1
                ' Unlike LoadControls, this loop only finds the position and passes no entries to
                ' the view. Only the main view and PreferenceEntity are used, so this works as
                ' soon as PreferenceEntity is set, even before LoadControls.
                If Me.PreferenceEntity.UnitSettingsField.FlowUnit.SetValue = Me.PreferenceEntity.UnitSettingsField.FlowUnit.UnitName(iCount).UnitNameID Then
                    Me.setValue = iCount
                End If
            Next
            ' With no match, the flow unit inherits the position left by the previous lookup in
            ' any method of this presenter. After LoadControls that is the VT305 correction mode
            ' position, for example 1.
            Me.IPreferenceViewObject.FlowUnitSelectedIndex = Me.setValue

            'volume Unit
            For iCount As Integer = 0 To Me.PreferenceEntity.UnitSettingsField.VolumeUnit.UnitName.Length - 1
                ' The volume lookup falls back to the flow unit position found just above, exactly
                ' as in LoadControls.
                If Me.PreferenceEntity.UnitSettingsField.VolumeUnit.SetValue = Me.PreferenceEntity.UnitSettingsField.VolumeUnit.UnitName(iCount).UnitNameID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.VolumeUnitSelectedIndex = Me.setValue

            'AirwayPressure Unit
            For iCount As Integer = 0 To Me.PreferenceEntity.UnitSettingsField.AirwayPressureUnit.UnitName.Length - 1
                If Me.PreferenceEntity.UnitSettingsField.AirwayPressureUnit.SetValue = Me.PreferenceEntity.UnitSettingsField.AirwayPressureUnit.UnitName(iCount).UnitNameID Then
                    Me.setValue = iCount
                End If
            Next
            ' An unmatched airway pressure value keeps the volume position. The chain then
            ' continues through each unit list in the same order as LoadControls.
            Me.IPreferenceViewObject.AirwayPressureUnitSelectedIndex = Me.setValue

            'Low Pressure Unit
            For iCount As Integer = 0 To Me.PreferenceEntity.UnitSettingsField.LowPressureUnit.UnitName.Length - 1
                If Me.PreferenceEntity.UnitSettingsField.LowPressureUnit.SetValue = Me.PreferenceEntity.UnitSettingsField.LowPressureUnit.UnitName(iCount).UnitNameID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.LowPressureUnitSelectedIndex = Me.setValue

            'High Pressure Unit
            For iCount As Integer = 0 To Me.PreferenceEntity.UnitSettingsField.HighPressureUnit.UnitName.Length - 1
                If Me.PreferenceEntity.UnitSettingsField.HighPressureUnit.SetValue = Me.PreferenceEntity.UnitSettingsField.HighPressureUnit.UnitName(iCount).UnitNameID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.HighPressureUnitSelectedIndex = Me.setValue

            'Barometric Pressure Unit
            For iCount As Integer = 0 To Me.PreferenceEntity.UnitSettingsField.BarometricPressureUnit.UnitName.Length - 1
                If Me.PreferenceEntity.UnitSettingsField.BarometricPressureUnit.SetValue = Me.PreferenceEntity.UnitSettingsField.BarometricPressureUnit.UnitName(iCount).UnitNameID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.BarometricPressureUnitSelectedIndex = Me.setValue

            'Temperature Unit
            For iCount As Integer = 0 To Me.PreferenceEntity.UnitSettingsField.TemperatureUnit.UnitName.Length - 1
                If Me.PreferenceEntity.UnitSettingsField.TemperatureUnit.SetValue = Me.PreferenceEntity.UnitSettingsField.TemperatureUnit.UnitName(iCount).UnitNameID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.TemperatureUnitSelectedIndex = Me.setValue

            'IERatio Unit
            For iCount As Integer = 0 To Me.PreferenceEntity.UnitSettingsField.IERatioUnit.UnitName.Length - 1
                If Me.PreferenceEntity.UnitSettingsField.IERatioUnit.SetValue = Me.PreferenceEntity.UnitSettingsField.IERatioUnit.UnitName(iCount).UnitNameID Then
                    Me.setValue = iCount
                End If
            Next
            ' Only selected indexes change. Labels and list contents from LoadControls stay as
            ' they were.
            Me.IPreferenceViewObject.IERatioUnitSelectedIndex = Me.setValue

        Catch ex As GasFlowAnalyzerException
            ' All four default methods log with identical text, so the log entry does not say
            ' which area failed.
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This procedure initializes the values to default of the VentilatorTest Setting area in the Preference view.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetToVentilatorDefault()
        ' Reselects the ventilator test lists and sets the thresholds from PreferenceEntity, which
        ' must already hold the defaults. Unlike LoadControls, setKey is not updated here.
        Try
            'Ventilator Setting area
            'VT Plus Flow Port Sensor
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                ' Like SetToUnitDefault, this uses only the main view, so the sub-views stored by
                ' LoadControls are not required.
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            ' The VT Plus flow port falls back to whatever position the last lookup left. If
            ' SetToUnitDefault ran just before, that is the IE ratio position.
            Me.IPreferenceViewObject.VTPlusFlowPortSensorSelectedIndex = Me.setValue

            'VTPlus PressurePort
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.VTPlusPressurePortSelectedIndex = Me.setValue

            'BreathDetectThreshold
            Me.IPreferenceViewObject.VTPlusBreathDetectThresholdNumericUpDown = CDbl(Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue)

            'BreathDetectMode
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectMode.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.VTPlusBreathDetectModeSelectedIndex = Me.setValue

            'Tidal Volume
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.TidalVolume.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.TidalVolume.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.VTPlusBiDirTidalVolumeSelectedIndex = Me.setValue

            'Zeroing Mode
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.VTPlusZeroingModeSelectedIndex = Me.setValue

            'VT Mobile Flow Port Sensor
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.FlowPort.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.FlowPort.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.FlowPort.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            ' The VT Mobile flow port with no match inherits the VT Plus zeroing mode position
            ' found just above.
            Me.IPreferenceViewObject.VTMobileFlowPortSensorSelectedIndex = Me.setValue

            'VTMobile PressurePort
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.PressurePort.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.PressurePort.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.PressurePort.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.VTMobilePressurePortSelectedIndex = Me.setValue

            'BreathDetectThreshold
            Me.IPreferenceViewObject.VTMobileBreathDetectThresholdNumericUpDown = CDbl(Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.BreathDetectThreshold.SetValue)

            'Tidal Volume
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.TidalVolume.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.TidalVolume.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.VTMobileBiDirTidalVolumeSelectedIndex = Me.setValue

            'Zeroing Mode
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            Me.IPreferenceViewObject.VTMobileZeroingModeSelectedIndex = Me.setValue

            'VT305 PressurePort
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.VT305.PressurePort.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.VT305.PressurePort.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.VT305.PressurePort.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            ' Only the VT305 pressure port is reselected. The other VT305 ventilator settings are
            ' shown as fixed labels, so nothing is reset for them.
            Me.IPreferenceViewObject.VT305PressurePortSelectedIndex = Me.setValue

            'Common
            'ShowPreviousMonitorData
            For iCount As Integer = 0 To Me.PreferenceEntity.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.ListValue.Length - 1
                If Me.PreferenceEntity.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.SetValue = Me.PreferenceEntity.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            ' ShowPreviousMonitorData with no match inherits the VT305 pressure port position.
            Me.IPreferenceViewObject.ShowPreviousMonitorDataSelectedIndex = Me.setValue

            'PercentageLimitForTrend
            Me.IPreferenceViewObject.PercentageLimitForTrendNumericUpDown = Me.PreferenceEntity.VentilatorTestSettingsField.Common.DefaultLimit.SetValue

            'None Checked State
            Me.IPreferenceViewObject.NoneCheckedState = Me.PreferenceEntity.VentilatorTestSettingsField.Common.DefaultLimit.None.SetValue

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This procedure initializes the values to default of the Gas Setting area in the Preference view.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetToGasSettingsDefault()
        ' Uses the gas-type and correction-mode sub-views stored by LoadControls. If LoadControls
        ' has not run, those fields are Nothing and this throws NullReferenceException, which is
        ' logged and rethrown.
        Try
            'Gas Setting Area:
            'VT Plus Gas type 
            For iCount As Integer = 0 To Me.PreferenceEntity.GasSettingsField.VTPlusMobile.GasType.ListValue.Length - 1
                ' Nothing here sets Initialize on the sub-views, unlike LoadControls, which sets
                ' it before each entry.
                If Me.PreferenceEntity.GasSettingsField.VTPlusMobile.GasType.SetValue = Me.PreferenceEntity.GasSettingsField.VTPlusMobile.GasType.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            ' The gas type and correction mode selections go to their own sub-views, while the
            ' numeric values go to the main view, matching LoadControls.
            Me.IGasTypeViewObject.VTPlusMobileGasTypeSelectedIndex = setValue
            'Gas Temperature
            Me.IPreferenceViewObject.VTPlusMobileGasTemperatureNumericUpDown = Me.PreferenceEntity.GasSettingsField.VTPlusMobile.GasTemperature.SetValue
            'Relative Humidity
            Me.IPreferenceViewObject.VTPlusMobileRelativeHumidityNumericUpDown = Me.PreferenceEntity.GasSettingsField.VTPlusMobile.RelativeHumidity.SetValue
            'Correction Mode
            For iCount As Integer = 0 To Me.PreferenceEntity.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
                If Me.PreferenceEntity.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = Me.PreferenceEntity.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            ' The correction mode with no match inherits the VT Plus/Mobile gas type position
            ' found above.
            Me.ICorrectionModeViewObject.VTPlusMobileCorrectionModeSelectedIndex = setValue

            'Ambient Temperature
            Me.IPreferenceViewObject.AmbientTemperatureNumericUpDown = Me.PreferenceEntity.GasSettingsField.VTPlusMobile.GasCorrection.AmbientTemperature.SetValue

            '' Start for VT 305 sensor
            'VT 305 Sensor
            'Gas type
            For iCount As Integer = 0 To Me.PreferenceEntity.GasSettingsField.VT305.GasType.ListValue.Length - 1
                If Me.PreferenceEntity.GasSettingsField.VT305.GasType.SetValue = Me.PreferenceEntity.GasSettingsField.VT305.GasType.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            ' The VT305 gas type with no match inherits the VT Plus/Mobile correction mode
            ' position.
            Me.IVT305GasTypeViewObject.VT305GasTypeSelectedIndex = setValue

            'relative humidity
            Me.IPreferenceViewObject.VT305RelativeHumidityNumericUpDown = Me.PreferenceEntity.GasSettingsField.VT305.RelativeHumidity.SetValue

            'gas Correction Mode Selection
            For iCount As Integer = 0 To Me.PreferenceEntity.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue.Length - 1
                If Me.PreferenceEntity.GasSettingsField.VT305.GasCorrection.CorrectionMode.SetValue = Me.PreferenceEntity.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue(iCount).ListValueID Then
                    Me.setValue = iCount
                End If
            Next
            ' Gas temperature and ambient temperature are reset only for VT Plus/Mobile, matching
            ' the controls that LoadControls fills.
            Me.IVT305CorrectionModeViewObject.VT305CorrectionModeSelectedIndex = setValue

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This procedure initializes the values to default of the Advance Setting area in the Preference view.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetToAdvanceDefault()
        ' Writes the stored inspiratory and expiratory values back into the advanced sub-view
        ' stored by LoadControls. PreferenceEntity must hold the defaults first, and LoadControls
        ' must have run.
        Try

            ' No list lookups happen here, so setValue is neither read nor changed.
            IAdvancedViewObject.InspiratoryTemperatureNumericUpDown = PreferenceEntity.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue
            ' The text boxes receive SetValue directly, as in LoadControls, with no formatting or
            ' conversion written here.
            IAdvancedViewObject.InspiratoryViscosityTextBox = PreferenceEntity.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.SetValue
            IAdvancedViewObject.InspiratoryMolecularWeightTextBox = PreferenceEntity.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue
            IAdvancedViewObject.InspiratoryRelativeHumidityNumericUpDown = PreferenceEntity.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue

            ' The expiratory values mirror the inspiratory ones, in the same order as
            ' LoadControls.
            IAdvancedViewObject.ExpiratoryTemperatureNumericUpDown = PreferenceEntity.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue
            IAdvancedViewObject.ExpiratoryViscosityTextBox = PreferenceEntity.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue
            IAdvancedViewObject.ExpiratoryMolecularWeightTextBox = PreferenceEntity.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue
            IAdvancedViewObject.ExpiratoryRelativeHumidityNumericUpDown = PreferenceEntity.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue


        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        Catch ex As Exception
            ' Before LoadControls, IAdvancedViewObject is Nothing and the first assignment fails.
            ' That NullReferenceException reaches this general handler, not the more specific ones
            ' above.
            LogClass.LogMessages(Me, _
"Exception while loading the default values in to the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + _
"\\n " + ex.StackTrace, EnumMessageType.Fatal)
            Throw
        End Try
    End Sub
#End Region

End Class
