' Handles the Preference control's factory-default buttons, the ambient temperature range check on
' focus loss, and the presenter-driven setters for tab, label, group box and button captions. Each
' default button writes every listed field's DefaultValue into the shared
' preferencePresenterObject.PreferenceEntity and then calls the matching presenter method. The
' ValueChanged handlers act only once initialized is True, and then call SendChangeEvent. The
' VTPlus and VTMobile breath detect threshold handlers keep their two spinners and entity fields
' equal. Every handler logs a failure with the current local time and stack trace, then rethrows
' it to its caller.
Imports PlugInPresenter
Imports Common
Imports AnsurTypeLib
Imports System.Globalization

Partial Public Class PreferenceView
    Inherits System.Windows.Forms.UserControl

    Implements ICustomControl
    Implements IDialog
    Implements IPreferenceView

    'Private declarations


    Private Sub nudAmbientTemperature_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAmbientTemperature.LostFocus
        ' The three Catch clauses go from most specific to most general. If Exception were listed
        ' first, it would catch everything and the other two clauses would never run.
        Try
            ' While initialized is False, leaving the control changes nothing. The range is not
            ' enforced and the entity is not written.
            If initialized = True Then
                ' The With block reads the long entity path once, so the range check and the write
                ' below both use the same AmbientTemperature object.
                With preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.GasCorrection.AmbientTemperature
                    ' The range is set from the entity's MinValue and MaxValue before the leave
                    ' check runs, so the check uses the current bounds rather than whatever the
                    ' designer set.
                    validateControlsClassObject.UpDownConfigure(nudAmbientTemperature, .MinValue, .MaxValue)
                    ' Given the decimal count and the DefaultValue, this runs the shared leave
                    ' handling on the spinner. It runs before the value is read on the next line,
                    ' so that line sees any value this call corrects.
                    validateControlsClassObject.UpDownControlLeave(nudAmbientTemperature, .NoofDecimals, .DefaultValue)
                    ' CByte rounds to the nearest whole number and sends halves to the even
                    ' neighbour: 22.5 becomes 22 and 23.5 becomes 24. A value outside 0 to 255
                    ' raises OverflowException, which the general Catch logs and rethrows. This is
                    ' the only place in this part that writes the ambient temperature to the
                    ' entity. The ValueChanged handler only signals a change.
                    .SetValue = CByte(nudAmbientTemperature.Value)
                End With
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' The log entry joins the fixed message, the current local time formatted with
            ' CurrentCulture, a line break and the stack trace.
            LogClass.LogMessages(Me, "Exception while changing the value of the AmbientTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    Environment.NewLine & " " & ex.StackTrace, EnumMessageType.Err)
            ' A bare Throw rethrows the caught exception and keeps its original stack trace, so
            ' the caller still sees where it failed.
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the AmbientTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the AmbientTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    '''  Used to load the default Unit clicking on the Factory Default button in the Preference form.
    ''' </summary>
    Private Sub btnUnitDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnitDefault.Click
        ' The unit button handler takes no notice of initialized, so it resets the values every
        ' time it is clicked.
        Try
            ' Each of the eight unit fields gets its own DefaultValue. A new unit added to
            ' UnitSettingsField is not reset unless a line is added here.
            With preferencePresenterObject.PreferenceEntity.UnitSettingsField
                .FlowUnit.SetValue = .FlowUnit.DefaultValue
                .VolumeUnit.SetValue = .VolumeUnit.DefaultValue
                .AirwayPressureUnit.SetValue = .AirwayPressureUnit.DefaultValue
                .BarometricPressureUnit.SetValue = .BarometricPressureUnit.DefaultValue
                .HighPressureUnit.SetValue = .HighPressureUnit.DefaultValue
                .LowPressureUnit.SetValue = .LowPressureUnit.DefaultValue
                .TemperatureUnit.SetValue = .TemperatureUnit.DefaultValue
                .IERatioUnit.SetValue = .IERatioUnit.DefaultValue
            End With

            ' This call comes only after all eight fields are reset, so the presenter works on a
            ' complete set of default units.
            preferencePresenterObject.SetToUnitDefault()
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while loading the Default Unit." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while loading the Default Unit." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while loading the Default Unit." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    '''<summary>
    ''' Function :-When the Used click the FactoryDefault button this function will 
    ''' populate the values from the Default Value. Call the function in presenter
    ''' to populate the default values.
    ''' </summary>
    Private Sub btnVentilatorDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVentilatorDefault.Click
        ' These locals are used as the targets of the Catch clauses below. In VB, "Catch
        ' GasFlowException" stores the caught exception in the variable already declared here.
        Dim GasFlowException As GasFlowAnalyzerException
        Dim COMExcep As Runtime.InteropServices.COMException
        Dim ex As Exception
        Try
            ' This resets VTPlus, VTMobile, VT305 and the common ventilator fields in the entity
            ' before the presenter is called. VTMobile has no BreathDetectMode line and VT305
            ' resets only its pressure port.
            With preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField
                .VTPlus.FlowPort.SetValue = .VTPlus.FlowPort.DefaultValue
                .VTPlus.PressurePort.SetValue = .VTPlus.PressurePort.DefaultValue
                ' The breath detect threshold is reset from DefaultValueHigh, not DefaultValue as
                ' the other fields are. This sets the high default.
                .VTPlus.BreathDetectThreshold.SetValue = .VTPlus.BreathDetectThreshold.DefaultValueHigh
                .VTPlus.BreathDetectMode.SetValue = .VTPlus.BreathDetectMode.DefaultValue
                .VTPlus.TidalVolume.SetValue = .VTPlus.TidalVolume.DefaultValue
                .VTPlus.ZeroingMode.SetValue = .VTPlus.ZeroingMode.DefaultValue
                .VTMobile.FlowPort.SetValue = .VTMobile.FlowPort.DefaultValue
                .VTMobile.PressurePort.SetValue = .VTMobile.PressurePort.DefaultValue
                ' VTMobile also uses DefaultValueHigh, so both threshold fields end up with their
                ' own high default value.
                .VTMobile.BreathDetectThreshold.SetValue = .VTMobile.BreathDetectThreshold.DefaultValueHigh
                .VTMobile.TidalVolume.SetValue = .VTMobile.TidalVolume.DefaultValue
                .VTMobile.ZeroingMode.SetValue = .VTMobile.ZeroingMode.DefaultValue
                .VT305.PressurePort.SetValue = .VT305.PressurePort.DefaultValue
                .Common.DefaultLimit.SetValue = .Common.DefaultLimit.DefaultValue
                .Common.ShowPreviousMonitorData.SetValue = .Common.ShowPreviousMonitorData.DefaultValue
                .Common.DefaultLimit.None.SetValue = .Common.DefaultLimit.None.DefaultValue
            End With

            ' This runs after every field in the With block is reset, so the presenter sees the
            ' defaults for all ventilator devices at once.
            preferencePresenterObject.SetToVentilatorDefault()
        Catch GasFlowException
            LogClass.LogMessages(Me, "Exception while loading the default Ventilator Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & GasFlowException.StackTrace, EnumMessageType.Err)
            Throw
        Catch COMExcep
            LogClass.LogMessages(Me, "Exception while loading the default Ventilator Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & COMExcep.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex
            LogClass.LogMessages(Me, "Exception while loading the default Ventilator Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    '''<summary>
    ''' Function :-When the Used click the FactoryDefault button this function will 
    ''' populate the values from the Default Value. Call the function in presenter
    ''' to populate the default values.
    ''' </summary>
    Private Sub btnGasDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGasDefault.Click
        ' As in the ventilator handler, these locals are the targets of the Catch clauses. They
        ' are filled only when an exception is caught.
        Dim GasFlowException As GasFlowAnalyzerException
        Dim COMExcep As Runtime.InteropServices.COMException
        Dim ex As Exception

        Try
            ' This resets the VTPlusMobile gas type, temperature, humidity and both gas correction
            ' fields. VT305 resets only gas type, humidity and correction mode.
            With preferencePresenterObject.PreferenceEntity.GasSettingsField
                .VTPlusMobile.GasType.SetValue = .VTPlusMobile.GasType.DefaultValue
                .VTPlusMobile.GasTemperature.SetValue = .VTPlusMobile.GasTemperature.DefaultValue
                .VTPlusMobile.RelativeHumidity.SetValue = .VTPlusMobile.RelativeHumidity.DefaultValue
                .VTPlusMobile.GasCorrection.CorrectionMode.SetValue = .VTPlusMobile.GasCorrection.CorrectionMode.DefaultValue
                ' This resets the entity field directly. The nudAmbientTemperature spinner changes
                ' only if SetToGasSettingsDefault refreshes the controls.
                .VTPlusMobile.GasCorrection.AmbientTemperature.SetValue = .VTPlusMobile.GasCorrection.AmbientTemperature.DefaultValue
                .VT305.GasType.SetValue = .VT305.GasType.DefaultValue
                .VT305.RelativeHumidity.SetValue = .VT305.RelativeHumidity.DefaultValue
                .VT305.GasCorrection.CorrectionMode.SetValue = .VT305.GasCorrection.CorrectionMode.DefaultValue
            End With
            ' This is called only after the whole With block succeeds. If any assignment throws,
            ' the presenter is not called and the fields already reset keep their default values.
            preferencePresenterObject.SetToGasSettingsDefault()

        Catch GasFlowException
            LogClass.LogMessages(Me, "Exception while loading the default Gas Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & GasFlowException.StackTrace, EnumMessageType.Err)
            Throw
        Catch COMExcep
            LogClass.LogMessages(Me, "Exception while loading the default Gas Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & COMExcep.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex
            LogClass.LogMessages(Me, "Exception while loading the default Gas Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    '''<summary>
    ''' Function :-When the Used click the FactoryDefault button this function will 
    ''' populate the values from the Default Value. Call the function in presenter
    ''' to populate the default values.
    ''' </summary>
    Private Sub btnAdvanceDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanceDefault.Click
        ' These are the same locals used as Catch targets, here for the advanced settings
        ' defaults.
        Dim GasFlowException As GasFlowAnalyzerException
        Dim COMExcep As Runtime.InteropServices.COMException
        Dim ex As Exception

        Try
            ' All four inspiratory fields and all four expiratory fields are reset to their
            ' DefaultValue. The two groups are reset in the same way, field for field.
            With preferencePresenterObject.PreferenceEntity.AdvanceGasSettingsField
                .InspiratoryGasSettings.InspiratoryTemperature.SetValue = .InspiratoryGasSettings.InspiratoryTemperature.DefaultValue
                .InspiratoryGasSettings.InspiratoryViscosity.SetValue = .InspiratoryGasSettings.InspiratoryViscosity.DefaultValue
                .InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue = .InspiratoryGasSettings.InspiratoryMolecularWeight.DefaultValue
                .InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue = .InspiratoryGasSettings.InspiratoryRelativeHumidity.DefaultValue
                .ExpiratoryGasSettings.ExpiratoryTemperature.SetValue = .ExpiratoryGasSettings.ExpiratoryTemperature.DefaultValue
                .ExpiratoryGasSettings.ExpiratoryViscosity.SetValue = .ExpiratoryGasSettings.ExpiratoryViscosity.DefaultValue
                .ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue = .ExpiratoryGasSettings.ExpiratoryMolecularWeight.DefaultValue
                .ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue = .ExpiratoryGasSettings.ExpiratoryRelativeHumidity.DefaultValue
            End With
            ' This runs after all eight inspiratory and expiratory fields are reset, so the
            ' presenter works on the complete default set.
            preferencePresenterObject.SetToAdvanceDefault()
        Catch GasFlowException
            LogClass.LogMessages(Me, "Exception while loading the default Advance Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & GasFlowException.StackTrace, EnumMessageType.Err)
            Throw
        Catch COMExcep
            LogClass.LogMessages(Me, "Exception while loading the default Advance Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & COMExcep.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex
            LogClass.LogMessages(Me, "Exception while loading the default Advance Settings." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                                "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The tab is found by position, not by name. Index 3 must be the Advanced page, or the text
    ''' lands on the wrong tab, and fewer than four pages raises ArgumentOutOfRangeException.
    ''' </summary>
    Public WriteOnly Property AdvancedTabPageLabel() As String Implements IPreferenceView.AdvancedTabPageLabel
        Set(ByVal Value As String)
            tbctrlPreference.TabPages.Item(3).Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Position 2 is taken to be the gas settings tab, so moving tabs in the designer changes which
    ''' caption this sets.
    ''' </summary>
    Public WriteOnly Property GasSettingsTabPageLabel() As String Implements IPreferenceView.GasSettingsTabPageLabel
        Set(ByVal Value As String)
            tbctrlPreference.TabPages.Item(2).Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Position 1 is taken to be the ventilator test settings tab.
    ''' </summary>
    Public WriteOnly Property VentilatorTestSettingsTabPageLabel() As String Implements IPreferenceView.VentilatorTestSettingsTabPageLabel
        Set(ByVal Value As String)
            tbctrlPreference.TabPages.Item(1).Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Position 0, the first tab, is taken to be the unit settings tab.
    ''' </summary>
    Public WriteOnly Property VTUnitSettingsTabPageLabel() As String Implements IPreferenceView.VTUnitSettingsTabPageLabel
        Set(ByVal Value As String)
            tbctrlPreference.TabPages.Item(0).Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This sets the caption of the VTPlus column header label.
    ''' </summary>
    Public WriteOnly Property VTPlusColumnLabel() As String Implements IPreferenceView.VTPlusColumnLabel
        Set(ByVal Value As String)
            lblVTPlusColumn.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This sets the caption of the VTMobile column header label.
    ''' </summary>
    Public WriteOnly Property VTMobileColumnLabel() As String Implements IPreferenceView.VTMobileColumnLabel
        Set(ByVal Value As String)
            lblVTMobileColumnLabel.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This sets the caption of the VT305 column header label.
    ''' </summary>
    Public WriteOnly Property VT305ColumnLabel() As String Implements IPreferenceView.VT305ColumnLabel
        Set(ByVal Value As String)
            lblVT305Column.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This sets the label shown beside the VT305 zeroing mode item.
    ''' </summary>
    Public WriteOnly Property VT305ZeroingModeItemLabel() As String Implements IPreferenceView.VT305ZeroingModeItemLabel
        Set(ByVal Value As String)
            lblVT305ZeroingModeLabel.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This sets the label shown beside the VT305 flow port item.
    ''' </summary>
    Public WriteOnly Property VT305FlowPortItemLabel() As String Implements IPreferenceView.VT305FlowPortItemLabel
        Set(ByVal Value As String)
            lblVT305FlowPortLabel.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This sets the label shown beside the VT305 tidal volume item.
    ''' </summary>
    Public WriteOnly Property VT305TidalVolumeItemLabel() As String Implements IPreferenceView.VT305TidalVolumeItemLabel
        Set(ByVal Value As String)
            lblVT305TidalVolume.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' One value sets the caption of two group boxes, the VTPlus/Mobile/305 box and the unit
    ''' settings box, so they always show the same text.
    ''' </summary>
    Public WriteOnly Property CommonGroupBoxName() As String Implements IPreferenceView.CommonGroupBoxName
        Set(ByVal Value As String)
            grpVTplusMobile305.Text = Value
            grpUnitSettings.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter is empty, so the value passed in is ignored. It exists only so the class fulfils
    ''' the interface.
    ''' </summary>
    Public WriteOnly Property VT305GroupBoxName() As String Implements IPreferenceView.VT305GroupBoxName
        Set(ByVal Value As String)
            'No implementation for Wedge ,as the column is empty
        End Set
    End Property

    ''' <summary>
    ''' The same caption is given to both gas correction group boxes, the VTPlus/Mobile one and the
    ''' VT305 one.
    ''' </summary>
    Public WriteOnly Property GasCorrectionGroupBoxName() As String Implements IPreferenceView.GasCorrectionGroupBoxName
        Set(ByVal Value As String)
            gbGasCorrection.Text = Value
            gbVT305GasCorrection.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The same caption is given to both gas settings group boxes, the VTPlus/Mobile one and the
    ''' VT305 one.
    ''' </summary>
    Public WriteOnly Property GasSettingsGroupBoxName() As String Implements IPreferenceView.GasSettingsGroupBoxName
        Set(ByVal Value As String)
            gbGasSettings.Text = Value
            gbVT305GasSettings.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This sets the caption of the VTPlus/Mobile group box on the gas settings tab.
    ''' </summary>
    Public WriteOnly Property VTPlusMobileGroupBoxName() As String Implements IPreferenceView.VTPlusMobileGroupBoxName
        Set(ByVal Value As String)
            grpGasSettingVTPlusMobile.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This sets the VT305 gas correction text label.
    ''' </summary>
    Public WriteOnly Property VT305GasCorrectionText() As String Implements IPreferenceView.VT305GasCorrectionText
        Set(ByVal Value As String)
            lblVT305GasCorrectionText.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' All four factory-default buttons, one per tab, get the same caption from this one value.
    ''' </summary>
    Public WriteOnly Property FactoryDefaultButtonName() As String Implements IPreferenceView.FactoryDefaultButtonName
        Set(ByVal Value As String)
            btnUnitDefault.Text = Value
            btnVentilatorDefault.Text = Value
            btnGasDefault.Text = Value
            btnAdvanceDefault.Text = Value
        End Set
    End Property

#Region " VTPlus_Mobile BreathDetectThresholdUnit"

    ''' <summary>
    ''' Unlike the captions above, this property can be read. The Get returns whatever the label
    ''' shows now, so the unit text is stored only in the label.
    ''' </summary>
    Public Property VTPlusBreathDetectThresholdUnit() As String Implements IPreferenceView.VTPlusBreathDetectThresholdUnit
        Get
            Return (lblVTPlusBreathDetectThresholdUnit.Text)
        End Get
        Set(ByVal Value As String)
            lblVTPlusBreathDetectThresholdUnit.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the VTMobile copy of the threshold unit property. Its Get and Set also read and
    ''' write the label directly.
    ''' </summary>
    Public Property VTMobileBreathDetectThresholdUnit() As String Implements IPreferenceView.VTMobileBreathDetectThresholdUnit
        Get
            Return (lblVTMobileBreathDetectThresholdUnit.Text)
        End Get
        Set(ByVal Value As String)
            lblVTMobileBreathDetectThresholdUnit.Text = Value
        End Set
    End Property

#End Region

#Region "SendChangeEvent"

    ''' <summary>
    ''' This handler only signals a change. The new ambient temperature reaches the entity later,
    ''' when the control loses focus.
    ''' </summary>
    Private Sub nudAmbientTemperature_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAmbientTemperature.ValueChanged
        ' This uses the same log-and-rethrow pattern as the other handlers. Only the logged
        ' message is more general.
        Try
            If initialized = True Then
                '1112-010 :- Send the change Event to the add Test control
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' When the VTPlus threshold changes, the handler writes the entity and mirrors the value into
    ''' the VTMobile spinner. The VTMobile handler does the same in reverse.
    ''' </summary>
    Private Sub nudBreathDetectThreshold_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVTPlusBreathDetectThreshold.ValueChanged
        Try
            ' Gating on initialized stops the mirroring and the change event while initialized is
            ' False. Values set then change neither the entity nor the other spinner.
            If initialized = True Then
                '1112-010 :- Send the change Event to the add Test control
                SendChangeEvent()
                ' The Decimal value is stored as it is. SendChangeEvent runs before this write, so
                ' anything it reads from the entity at that moment still holds the old threshold.
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue = nudVTPlusBreathDetectThreshold.Value
                ' Trace: the user sets VTPlus to 5, so the entity's VTPlus field becomes 5. This
                ' line sets VTMobile to 5, which raises its ValueChanged. That handler sets the
                ' VTMobile entity field to 5 and sets VTPlus to 5 again. VTPlus already holds 5,
                ' so NumericUpDown raises no further event and the loop ends after SendChangeEvent
                ' has been called twice. A value outside the VTMobile spinner's Minimum or Maximum
                ' raises ArgumentOutOfRangeException.
                nudVTMobileBreathDetectThreshold.Value = nudVTPlusBreathDetectThreshold.Value
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors the VTPlus handler. Whichever spinner the user edits, both spinners and both
    ''' entity fields end with the same value.
    ''' </summary>
    Private Sub nudVTMobileBreathDetectThreshold_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVTMobileBreathDetectThreshold.ValueChanged
        Try
            If initialized = True Then
                '1112-010 :- Send the change Event to the add Test control
                SendChangeEvent()
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTMobile.BreathDetectThreshold.SetValue = nudVTMobileBreathDetectThreshold.Value
                ' The mirror stops here: the VTPlus spinner already holds this value, so
                ' NumericUpDown raises no ValueChanged and the two handlers do not call each other
                ' forever.
                nudVTPlusBreathDetectThreshold.Value = nudVTMobileBreathDetectThreshold.Value
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' This handler only signals the change, the same as the ambient temperature ValueChanged
    ''' handler. It does not write DefaultLimit to the entity.
    ''' </summary>
    Private Sub nudDefaultLimit_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDefaultLimit.ValueChanged
        ' This uses the same three-step log-and-rethrow as the other ValueChanged handlers, so a
        ' failure inside SendChangeEvent reaches the caller.
        Try
            ' The initialized check stops change events for default limit values set while
            ' initialized is False.
            If initialized = True Then
                '1112-010 :- Send the change Event to the add Test control
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & _
                    "\n " & ex.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub

#End Region

End Class
