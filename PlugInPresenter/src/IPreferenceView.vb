Imports System.Collections.Generic

Public Interface IPreferenceView

    ''' <summary>
    ''' Set Flow Unit label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property FlowUnitLabel() As String

    ''' <summary>
    ''' Set Flow Unit combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property FlowUnitCombo() As KeyValuePair(Of Integer, String)


    ''' <summary>
    ''' Get the selected index of the flow combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property FlowUnitSelectedIndex() As Integer

    ''' <summary>
    ''' Set Volume unit label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VolumeUnitLabel() As String

    ''' <summary>
    ''' Set volume unit combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VolumeUnitCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the selected index of the volume combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VolumeUnitSelectedIndex() As Integer


    ''' <summary>
    ''' Set Airway pressure unit label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property AirwayPressureUnitLabel() As String

    ''' <summary>
    ''' Set Airway pressure combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property AirwayPressureUnitCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the selected index of Airway combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property AirwayPressureUnitSelectedIndex() As Integer


    ''' <summary>
    ''' Set Low pressure unit label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property LowPressureUnitLabel() As String

    ''' <summary>
    ''' Set Low pressure unit combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property LowPressureUnitCombo() As KeyValuePair(Of Integer, String)


    ''' <summary>
    ''' Get the selected index of Low pressure combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property LowPressureUnitSelectedIndex() As Integer

    ''' <summary>
    ''' Set high pressure unit label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property HighPressureUnitLabel() As String

    ''' <summary>
    ''' Set High Pressure Unit combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property HighPressureUnitCombo() As KeyValuePair(Of Integer, String)


    ''' <summary>
    ''' Get the select index of High Pressure combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property HighPressureUnitSelectedIndex() As Integer

    ''' <summary>
    ''' Set Barometric pressure unit label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property BarometricPressureUnitLabel() As String

    ''' <summary>
    ''' Set Barometric pressure unit combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property BarometricPressureUnitCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the selected index of barometric pressure combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property BarometricPressureUnitSelectedIndex() As Integer

    ''' <summary>
    ''' Set temperature unit lbl
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property TemperatureUnitLabel() As String

    ''' <summary>
    ''' Set temperature unit combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property TemperatureUnitCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the selected index of temperature combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property TemperatureUnitSelectedIndex() As Integer

    ''' <summary>
    ''' Set I:E ratio unit label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property IERatioUnitLabel() As String

    ''' <summary>
    ''' Set Combo for I:E ratio unit
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property IERatioUnitCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the Combo selected index 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property IERatioUnitSelectedIndex() As Integer

    ''' <summary>
    ''' Set Flowport sensor label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property FlowPortSensorLabel() As String

    ''' <summary>
    ''' set pressure port label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property PressurePortLabel() As String


    ''' <summary>
    ''' set breath breath detect mode label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property BreathDetectModeLabel() As String

    ''' <summary>
    ''' set Breath Detect Threshold Label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property BreathDetectThresholdLabel() As String

    ''' <summary>
    ''' Set Tidal Volume label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property TidalVolumeLabel() As String

    ''' <summary>
    ''' Set autozeroing mode label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ZeroingModeLabel() As String


    ''' <summary>
    ''' set VT plus Flow port sensor combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusFlowPortSensorCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the selected index of flow port sensor
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTPlusFlowPortSensorSelectedIndex() As Integer


    ''' <summary>
    ''' set VT plus pressure port combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusPressurePortCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the selected index of pressure port combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTPlusPressurePortSelectedIndex() As Integer

    ''' <summary>
    ''' set VT plus breath detect threshold numeric combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusBreathDetectThresholdNumericUpDown() As Double

    ''' <summary>
    ''' set VT plus breath detect mode combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusBreathDetectModeCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' get the index of VT plus breath detect mode combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTPlusBreathDetectModeSelectedIndex() As Integer

    ''' <summary>
    ''' Set VT plus bi dirt tidal volume combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusBiDirTidalVolumeCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the index of Bi Dirt tidal volume combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTPlusBiDirTidalVolumeSelectedIndex() As Integer


    ''' <summary>
    ''' Set auto zeroing mode combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusZeroingModeCombo() As KeyValuePair(Of Integer, String)


    ''' <summary>
    ''' Get the index of zeroing mode combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTPlusZeroingModeSelectedIndex() As Integer


    ''' <summary>
    ''' set VT mobile flow port sensor combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTMobileFlowPortSensorCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get VT mobile flow port sensor comba selected index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTMobileFlowPortSensorSelectedIndex() As Integer

    ''' <summary>
    ''' set VT mobile pressure port combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTMobilePressurePortCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' Get the VT mobile pressure port combo index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTMobilePressurePortSelectedIndex() As Integer

    ''' <summary>
    ''' ser the VT mobile breath detect threshold
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTMobileBreathDetectThresholdNumericUpDown() As Double

    ''' <summary>
    ''' set the VT mobile zeroing mode 
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTMobileZeroingModeCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    ''' get the VT mobile zeroing mode combo selection
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTMobileZeroingModeSelectedIndex() As Integer

    ''' <summary>
    ''' set VT mobile bi-dir tidal volume combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTMobileBiDirTidalVolumeCombo() As KeyValuePair(Of Integer, String)


    ''' <summary>
    ''' Get the VT mobile bi-dir tidal Volume combo mode
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTMobileBiDirTidalVolumeSelectedIndex() As Integer


    ''' <summary>
    ''' set vt305 pressure port combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VT305PressurePortCombo() As KeyValuePair(Of Integer, String)

    ''' <summary>
    '''Get the vt305 pressure port index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VT305PressurePortSelectedIndex() As Integer

    ''' <summary>
    ''' Set show previous monitor data label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ShowPreviousMonitorDataLabel() As String

    ''' <summary>
    ''' Set show previous Monitor data combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property ShowPreviousMonitorDataCombo() As KeyValuePair(Of Integer, String)


    ''' <summary>
    ''' Get show the previous Monitor data selection
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ShowPreviousMonitorDataSelectedIndex() As Integer


    ''' <summary>
    ''' set the VtPlus braeth detect threshold unit ("cmH2o" or "L/min")
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusBreathDetectThresholdUnit() As String

    ''' <summary>
    ''' set the VT mobile braeth detect threshold unit ("cmH20" or "L/min")
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTMobileBreathDetectThresholdUnit() As String

    ''' <summary>
    ''' set percentage limit for trend data
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property PercentageLimitForTrendLabel() As String

    ''' <summary>
    ''' set percentage limit for trend
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property PercentageLimitForTrendNumericUpDown() As Double


    ''' <summary>
    ''' Set none label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property NoneLabel() As String


    ''' <summary>
    ''' Checked state of none check box
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property NoneCheckedState() As Boolean


    ''' <summary>
    ''' vt plus mobile gas temp label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property GasTemperatureLabel() As String

    ''' <summary>
    ''' vt plus mobile control and numeric up down
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusMobileGasTemperatureNumericUpDown() As Double

    ''' <summary>
    ''' Set realtive humidity label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property RelativeHumidityLabel() As String

    ''' <summary>
    ''' set vt plus mobile relative humidity control or numeric up down
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusMobileRelativeHumidityNumericUpDown() As Double

    ''' <summary>
    ''' realtive humidity numeric up down for vt305
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VT305RelativeHumidityNumericUpDown() As Double

    ''' <summary>
    ''' Set ambient temp label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property AmbientTemperatureLabel() As String

    ''' <summary>
    ''' set ambinet temperature control ( or numeric up down)
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property AmbientTemperatureNumericUpDown() As Double

    ''' <summary>
    ''' Set Vt unit settings label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VTUnitSettingsTitleLabel() As String


    ''' <summary>
    ''' set ventilator test setting label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VentilatorTestSettingsTitleLabel() As String


    ''' <summary>
    ''' Set gas setting lbl
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property GasSettingsTitleLabel() As String

    ''' <summary>
    ''' set advanced label 
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property AdvancedTitleLabel() As String


    ''' <summary>
    ''' set tab page labels
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VTUnitSettingsTabPageLabel() As String


    ''' <summary>
    ''' Set tab page labels
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VentilatorTestSettingsTabPageLabel() As String


    ''' <summary>
    ''' Set tab page labels
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property GasSettingsTabPageLabel() As String


    ''' <summary>
    ''' Set tab page labels
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property AdvancedTabPageLabel() As String


    ''' <summary>
    ''' Get advanced view object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property AdvanceView() As IAdvancedView


    ''' <summary>
    ''' get gas type view object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property GasTypeView() As IGasTypeView

    ''' <summary>
    ''' Get the vt305 gas type
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VT305GasType() As IVT305GasType


    ''' <summary>
    ''' Get correction mode view object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property CorrectionModeView() As ICorrectionModeView

    ''' <summary>
    ''' Get vt305 correction mode object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VT305CorrectionMode() As IVT305CorrectionMode

    ''' <summary>
    ''' Set vt305 gas correction text
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VT305GasCorrectionText() As String

    ''' <summary>
    ''' vt plus column
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VTPlusColumnLabel() As String


    ''' <summary>
    ''' vt mobile column label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VTMobileColumnLabel() As String

    ''' <summary>
    ''' vt 305 column label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VT305ColumnLabel() As String

    ''' <summary>
    ''' set vt 305 flow port 
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VT305FlowPortItemLabel() As String


    ''' <summary>
    ''' set vt305 zeroing mode
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VT305ZeroingModeItemLabel() As String

    ''' <summary>
    ''' set vt 305 tidal volume item label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VT305TidalVolumeItemLabel() As String


    ''' <summary>
    ''' set vt plus mobile group box text
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VTPlusMobileGroupBoxName() As String

    ''' <summary>
    ''' set the vt305 groupbox name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VT305GroupBoxName() As String


    ''' <summary>
    ''' set common secion group box name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property CommonGroupBoxName() As String

    ''' <summary>
    ''' set gas setting group box name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property GasSettingsGroupBoxName() As String

    ''' <summary>
    ''' set gas correction group name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property GasCorrectionGroupBoxName() As String

    ''' <summary>
    ''' set factory default button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property FactoryDefaultButtonName() As String

End Interface
