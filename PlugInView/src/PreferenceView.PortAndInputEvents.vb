' Handles the preference control's port selectors and numeric entry boxes, copying user edits into
' the presenter's PreferenceEntity settings and telling the host that preferences changed. A combo
' box change writes the selected item's key into the matching setting's SetValue and then calls
' SendChangeEvent; for the VTMobile ports the same item is also pushed into the VTPlus combo. A
' numeric box calls SendChangeEvent on every key release but only stores its value on LostFocus,
' after validateControlsClassObject has applied the setting's range, decimals and default. Gas
' temperature and humidity are also copied into IAdvancedViewObject and saved there. Every handler
' does nothing until the shared initialized flag is True, and every handler logs then rethrows any
' exception.
Imports PlugInPresenter
Imports Common
Imports PlugInDTO

Partial Public Class PreferenceView
    Inherits System.Windows.Forms.UserControl
    Implements AnsurTypeLib.ICustomControl, AnsurTypeLib.IDialog, PlugInPresenter.IPreferenceView

#Region "Private Members"
#End Region

#Region "Preference View Events"
    ''' <summary>
    ''' Stores the chosen VTMobile flow port sensor and resets the VTMobile breath detect threshold
    ''' to match it. Key 1 loads the threshold's DefaultValueLow and key 2 loads DefaultValueHigh.
    ''' Any other key leaves the threshold box unchanged. The VTPlus flow port combo is then given
    ''' the same item, so both devices show the same sensor choice.
    ''' </summary>
    Private Sub cboVTMobileFlowPortSensor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTMobileFlowPortSensor.SelectedIndexChanged
        Try
            ' While initialized is False, no setting is written and no change event is raised.
            ' Selections made while the control is being filled therefore do not count as user
            ' edits.
            If initialized = True Then
                ' SelectedItem is read late-bound through .key. If the selection is cleared (index
                ' -1), SelectedItem is Nothing and this access throws; the general catch below
                ' logs and rethrows it.
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTMobile.FlowPort.SetValue = cboVTMobileFlowPortSensor.SelectedItem.key
                If (cboVTMobileFlowPortSensor.SelectedItem.key = 1) Then
                    ' Setting NumericUpDown.Value outside the control's Minimum/Maximum throws
                    ' ArgumentOutOfRangeException. The default must therefore fit the range
                    ' already configured on nudVTMobileBreathDetectThreshold.
                    nudVTMobileBreathDetectThreshold.Value = preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTMobile.BreathDetectThreshold.DefaultValueLow
                ElseIf (cboVTMobileFlowPortSensor.SelectedItem.key = 2) Then
                    nudVTMobileBreathDetectThreshold.Value = preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTMobile.BreathDetectThreshold.DefaultValueHigh
                End If
                ' The same item object is assigned, not an index. The VTPlus combo only shows it
                ' as selected if its own Items contain that object.
                cboVTPlusFlowPortSensor.SelectedItem = cboVTMobileFlowPortSensor.SelectedItem
                ' The change event is raised only after the entity holds the new port and the
                ' threshold has been reset. Anything that reacts to the event therefore sees
                ' consistent values.
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' Each of the three catch branches writes the same message with the current local time
            ' and the stack trace, then rethrows. In VB the "\n" is the two literal characters
            ' backslash and n, not a line break. The specific exception types must come before the
            ' general Exception branch, or they could never be reached.
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            ' A bare Throw rethrows the original exception with its stack intact, so whatever
            ' raised the event still receives the failure after it has been logged.
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores the VTMobile pressure port key and mirrors the selection into the VTPlus pressure
    ''' port combo. Unlike the flow port handler, no threshold is changed.
    ''' </summary>
    Private Sub cboVTMobilePressurePort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTMobilePressurePort.SelectedIndexChanged
        Try
            If initialized = True Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTMobile.PressurePort.SetValue = cboVTMobilePressurePort.SelectedItem.key
                ' This mirrors VTMobile into VTPlus only, by assigning the same item object.
                ' Whether a VTPlus change also flows back is outside this handler.
                cboVTPlusPressurePort.SelectedItem = cboVTMobilePressurePort.SelectedItem
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' This uses the same log-and-rethrow pattern as the flow port handler.
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores the VT305 pressure port key. No other combo is mirrored, so a VT305 choice stays
    ''' independent of the VTMobile and VTPlus ports.
    ''' </summary>
    Private Sub cboVT305PressurePort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVT305PressurePort.SelectedIndexChanged
        Try
            If initialized = True Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VT305.PressurePort.SetValue = cboVT305PressurePort.SelectedItem.key
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' This logs with the same text as the VTMobile pressure port handler, so the log line
            ' alone does not show which combo failed; only the stack trace does.
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Each key release in the default limit box, including navigation keys, marks the preferences
    ''' as changed. The typed value is not stored in the entity here; that happens in the LostFocus
    ''' handler.
    ''' </summary>
    Private Sub nudDefaultLimit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudDefaultLimit.KeyUp
        Try
            If initialized = True Then
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the DefaultLimit control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the DefaultLimit control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the DefaultLimit control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Commits the default limit when the box loses focus. The box is first configured with the
    ''' entity's MinValue/MaxValue, then UpDownControlLeave gets the decimal count and DefaultValue.
    ''' The setting is read from the control only after both calls.
    ''' </summary>
    Private Sub nudDefaultLimit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudDefaultLimit.LostFocus
        Try
            If initialized = True Then
                ' The range must be applied before UpDownControlLeave runs, because the leave step
                ' works on the control as configured. Swapping the two calls would normalise the
                ' value against the previous range.
                validateControlsClassObject.UpDownConfigure(nudDefaultLimit, preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.Common.DefaultLimit.MinValue, preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.Common.DefaultLimit.MaxValue)
                validateControlsClassObject.UpDownControlLeave(nudDefaultLimit, preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.Common.DefaultLimit.NoofDecimals, preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.Common.DefaultLimit.DefaultValue)
                ' The value stored is whatever the two validation calls leave in nudDefaultLimit.
                ' No change event is raised here; the notification for this box comes from KeyUp.
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.Common.DefaultLimit.SetValue = nudDefaultLimit.Value
            End If

        Catch Exp As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the DefaultLimit control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        Catch Exp As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the DefaultLimit control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        Catch Exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the DefaultLimit control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores the key of the selected ShowPreviousMonitorData option, then raises the change event.
    ''' As with the port combos, a cleared selection makes the late-bound .key access throw.
    ''' </summary>
    Private Sub cboShowPreviousMonitorData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowPreviousMonitorData.SelectedIndexChanged
        Try
            If initialized = True Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.Common.ShowPreviousMonitorData.SetValue = cboShowPreviousMonitorData.SelectedItem.key
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the ShowPreviousMonitorData control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the ShowPreviousMonitorData control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the ShowPreviousMonitorData control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Although the method name has no device prefix, the Handles clause binds it to the VTPlus
    ''' breath detect threshold box. Key releases only raise the change event and store nothing.
    ''' </summary>
    Private Sub nudBreathDetectThreshold_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudVTPlusBreathDetectThreshold.KeyUp
        Try
            If initialized = True Then
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the BreathDetectThreshold control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the BreathDetectThreshold control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the BreathDetectThreshold control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Commits the VTPlus breath detect threshold on focus loss, using the same
    ''' configure-then-leave-then-store order as the default limit.
    ''' </summary>
    Private Sub nudBreathDetectThreshold_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVTPlusBreathDetectThreshold.LostFocus
        Try
            If initialized = True Then
                validateControlsClassObject.UpDownConfigure(nudVTPlusBreathDetectThreshold, preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.MinValue, preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.MaxValue)
                ' DefaultValueHigh is passed as the fallback default here. The VTMobile flow port
                ' handler uses DefaultValueLow or DefaultValueHigh depending on the sensor key.
                validateControlsClassObject.UpDownControlLeave(nudVTPlusBreathDetectThreshold, preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.NoofDecimals, preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.DefaultValueHigh)
                ' Only the VTPlus setting is updated. The VTMobile threshold, which the flow port
                ' handler resets, is not touched here.
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue = nudVTPlusBreathDetectThreshold.Value
            End If

        Catch Exp As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the BreathDetectThreshold control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        Catch Exp As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the BreathDetectThreshold control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        Catch Exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the BreathDetectThreshold control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Each key release in the gas temperature box raises the change event. The value is stored and
    ''' copied to the advanced view only in the LostFocus handler.
    ''' </summary>
    Private Sub nudGasTemperature_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudGasTemperature.KeyUp
        Try
            If initialized = True Then
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the GasTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the GasTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the GasTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Commits gas temperature to the VTPlusMobile gas settings and copies it to the advanced view.
    ''' One temperature here sets both the inspiratory and the expiratory values there.
    ''' </summary>
    Private Sub nudGasTemperature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudGasTemperature.LostFocus
        Try
            If initialized = True Then
                ' The range and validation come from GasSettingsField.VTPlusMobile.GasTemperature,
                ' not from the ventilator test settings used by the other boxes.
                validateControlsClassObject.UpDownConfigure(nudGasTemperature, preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.GasTemperature.MinValue, preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.GasTemperature.MaxValue)
                validateControlsClassObject.UpDownControlLeave(nudGasTemperature, preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.GasTemperature.NoofDecimals, preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.GasTemperature.DefaultValue)
                preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.GasTemperature.SetValue = nudGasTemperature.Value
                ' Both advanced view properties are set before SaveValue is called, so the save
                ' includes the inspiratory and expiratory values together. For example, 37 entered
                ' here leaves 37 in the entity and in both advanced view fields.
                IAdvancedViewObject.InspiratoryTemperatureNumericUpDown = nudGasTemperature.Value
                IAdvancedViewObject.ExpiratoryTemperatureNumericUpDown = nudGasTemperature.Value
                ' SaveValue runs after the entity is updated. If it throws, the entity already
                ' holds the new temperature, and the exception is logged and rethrown.
                IAdvancedViewObject.SaveValue()
            End If

        Catch Exp As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the GasTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        Catch Exp As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the GasTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        Catch Exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the GasTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The Handles clause binds this method to nudVTPlusMobileRelativeHumidity. Key releases only
    ''' raise the change event.
    ''' </summary>
    Private Sub nudRelativeHumidity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudVTPlusMobileRelativeHumidity.KeyUp
        Try
            If initialized = True Then
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Commits relative humidity using the same sequence as gas temperature: validate, store in the
    ''' VTPlusMobile gas settings, copy to the advanced view, then save.
    ''' </summary>
    Private Sub nudRelativeHumidity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVTPlusMobileRelativeHumidity.LostFocus
        Try
            If initialized = True Then
                validateControlsClassObject.UpDownConfigure(nudVTPlusMobileRelativeHumidity, preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.RelativeHumidity.MinValue, preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.RelativeHumidity.MaxValue)
                validateControlsClassObject.UpDownControlLeave(nudVTPlusMobileRelativeHumidity, preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.RelativeHumidity.NoofDecimals, preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.RelativeHumidity.DefaultValue)
                preferencePresenterObject.PreferenceEntity.GasSettingsField.VTPlusMobile.RelativeHumidity.SetValue = nudVTPlusMobileRelativeHumidity.Value
                ' The single humidity value fills both the inspiratory and the expiratory humidity
                ' on the advanced view. Both are assigned before SaveValue so one save covers
                ' them.
                IAdvancedViewObject.InspiratoryRelativeHumidityNumericUpDown = nudVTPlusMobileRelativeHumidity.Value
                IAdvancedViewObject.ExpiratoryRelativeHumidityNumericUpDown = nudVTPlusMobileRelativeHumidity.Value
                ' A failure in SaveValue leaves the entity updated but the exception still
                ' propagates after logging.
                IAdvancedViewObject.SaveValue()
            End If

        Catch Exp As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        Catch Exp As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        Catch Exp As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & Exp.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Key releases in the ambient temperature box raise the change event. This handler neither
    ''' stores nor validates the value.
    ''' </summary>
    Private Sub nudAmbientTemperature_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudAmbientTemperature.KeyUp
        Try
            If initialized = True Then
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' This logs and rethrows like every other handler here, so a failure in
            ' SendChangeEvent propagates out of the KeyUp event.
            LogClass.LogMessages(Me, "Exception while changing the value of the AmbientTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the AmbientTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the AmbientTemperature control." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

#End Region

End Class
