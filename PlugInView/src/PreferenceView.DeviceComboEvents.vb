' Combo-box event handlers for the preference control copy each selected item's key into the
' matching field of the presenter's preference entity and then call SendChangeEvent. The shared
' initialized flag gates those writes, so selections made while the combos are being filled leave
' the entity alone. Some handlers do more: VT Plus zeroing mode sets the shared
' PreferencePresenter.setKey and may show a translated message; breath detect mode enables or
' disables the bi-directional tidal volume combo; VT Plus flow and pressure port changes are
' mirrored into the VT Mobile combos; losing focus on either flow port combo runs the breath
' detect threshold handler. Each handler with a Try block logs a failure with a timestamp and
' stack trace, then rethrows it.
Imports AnsurTypeLib
Imports Common
Imports System.Globalization
Imports System.Text
Imports PlugInPresenter
Imports DeviceAccess
Imports PlugInDTO
Imports System.Windows.Forms

Partial Public Class PreferenceView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomControl, IDialog, IPreferenceView


#Region "Class Members"


#End Region

#Region "Events for Control"

    ''' <summary>
    ''' Stores the key of the chosen temperature unit in the entity's TemperatureUnit setting.
    ''' SelectedItem is typed Object, so .key is resolved at run time. If nothing is selected, or
    ''' the item has no key member, the call fails at run time and ends in the catch blocks below.
    ''' </summary>
    Private Sub cboTemperatureUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTemperatureUnit.SelectedIndexChanged
        Try
            ' Without this check, filling or preselecting the combo during setup would write back
            ' into the entity and raise change events before the user has touched anything.
            If initialized Then
                preferencePresenterObject.PreferenceEntity.UnitSettingsField.TemperatureUnit.SetValue = cboTemperatureUnit.SelectedItem.key
                ' The notification goes out only after the entity field is updated, so anything
                ' reacting to it sees the new key.
                Me.SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            ' VB strings have no escape sequences, so "\n" here writes a backslash and the letter
            ' n, not a line break, before the stack trace.
            LogClass.LogMessages(Me, "Exception while changing the index of the TemperatureUnit control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the TemperatureUnit control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the TemperatureUnit control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Sets the tooltip to the displayed text so a long unit name cut off by the combo's width can
    ''' still be read in full. When the text is empty, no tooltip is assigned and any earlier
    ''' tooltip is left in place.
    ''' </summary>
    Private Sub cboIERatioUnit_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboIERatioUnit.MouseHover
        'Make the tool tips readable
        If Not String.IsNullOrEmpty(cboIERatioUnit.Text.ToString()) Then
            Me.ToolTip2.SetToolTip(cboIERatioUnit, cboIERatioUnit.Text.ToString())
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the temperature unit handler, but the key is written to the entity's
    ''' IERatioUnit setting.
    ''' </summary>
    Private Sub cboIERatioUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboIERatioUnit.SelectedIndexChanged
        Try
            If initialized Then
                preferencePresenterObject.PreferenceEntity.UnitSettingsField.IERatioUnit.SetValue = cboIERatioUnit.SelectedItem.key
                Me.SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the IERatioUnit control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the IERatioUnit control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the IERatioUnit control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the VT Plus zeroing mode key to the entity. Key 1 also switches on the shared flag
    ''' and shows an explanation dialog. Any other key clears the flag.
    ''' </summary>
    Private Sub cboVTPlusZeroingMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTPlusZeroingMode.SelectedIndexChanged
        Try
            If initialized Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue = cboVTPlusZeroingMode.SelectedItem.key

                ' setKey is reached through the class name, so it is shared state. Every
                ' PreferencePresenter sees the 1 or 0 set here, whichever instance is in use.
                If (cboVTPlusZeroingMode.SelectedItem.key = 1) Then
                    PreferencePresenter.setKey = 1

                    ' Each sentence is translated on its own under the "VTPlus" section and joined
                    ' with line breaks. The double break after the second part leaves a blank line
                    ' between the two paragraphs.
                    Dim Sb As New StringBuilder

                    Sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20251::When a zero occurs, valves inside the device open the sensors to ambient pressure"))
                    Sb.Append(vbNewLine)
                    Sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20252::and measure the zero value that shall be subtracted from future measurements."))
                    Sb.Append(vbNewLine)
                    Sb.Append(vbNewLine)
                    Sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20253::Note that no breath parameters shall be calculated for any breath in which a zero occurs."))
                    Sb.Append(vbNewLine)
                    Sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20254::For this reason, it may be desirable to turn off automatic zeroing while during"))
                    Sb.Append(vbNewLine)
                    Sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20255::a critical test."))
                    Sb.Append(vbNewLine)
                    Sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20256::Note that the unused Flow port must have nothing attached on while the zeroing occurs."))

                    ' Style 64 is MsgBoxStyle.Information. The box is modal, so the handler waits
                    ' until the user closes it. Only then does SendChangeEvent run below. The
                    ' dialog appears every time key 1 is chosen after initialization, not just the
                    ' first time.
                    MsgBox(Sb.ToString(), 64, commonClassObject.LanguageSet.Translate("VTPlus", "20257::Automatic Zeroing for VT Plus"))
                Else
                    ' Every key other than 1 resets the shared flag, so switching away from key 1
                    ' undoes what the branch above set.
                    PreferencePresenter.setKey = 0
                End If

                ' The change event is raised for both branches, once the entity value and the
                ' shared flag are both updated.
                Me.SendChangeEvent()

            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the VTPlusZeroingMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the VTPlusZeroingMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the VTPlusZeroingMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The tooltip and the enabled state of the tidal volume combo are updated before the
    ''' initialized check. They therefore also follow the value loaded at setup, while the entity
    ''' write below waits for initialization.
    ''' </summary>
    Private Sub cboVTPlusBreathDetectMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTPlusBreathDetectMode.SelectedIndexChanged
        Try
            'Display the tool tip text of the selected item
            Me.ToolTip2.SetToolTip(cboVTPlusBreathDetectMode, cboVTPlusBreathDetectMode.Text)

            ' Key 1 enables the bi-directional tidal volume combo. Any other key disables it, so
            ' its choice can only be changed while breath detect mode is 1. A missing selection
            ' fails here, before the entity is touched.
            If cboVTPlusBreathDetectMode.SelectedItem.key = 1 Then
                'Enable VT plus Bi directional tidal volume
                cboVTPlusBiDirTidalVolume.Enabled = True
            Else
                cboVTPlusBiDirTidalVolume.Enabled = False

            End If
            If initialized Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue = cboVTPlusBreathDetectMode.SelectedItem.key
                Me.SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the BreathDetectMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the BreathDetectMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the BreathDetectMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the VT Plus tidal volume key to the entity. Because the breath detect handler
    ''' disables this combo for keys other than 1, the user can change it only in that mode.
    ''' </summary>
    Private Sub cboVTPlusBiDirTidalVolume_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTPlusBiDirTidalVolume.SelectedIndexChanged
        Try
            If initialized Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue = cboVTPlusBiDirTidalVolume.SelectedItem.key
                Me.SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the VTPlusBiDirTidalVolume control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the VTPlusBiDirTidalVolume control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the VTPlusBiDirTidalVolume control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The tooltip shows the full text of the chosen item and is refreshed even during setup. The
    ''' entity write and change event are gated on initialization like the other handlers.
    ''' </summary>
    Private Sub cboVTMobileZeroingMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTMobileZeroingMode.SelectedIndexChanged
        Try
            'Display the tool tip text of the selected item
            Me.ToolTip2.SetToolTip(cboVTMobileZeroingMode, cboVTMobileZeroingMode.Text)
            If initialized Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue = cboVTMobileZeroingMode.SelectedItem.key
                Me.SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the VTMobileZeroingMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the VTMobileZeroingMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the VTMobileZeroingMode control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the VT Mobile tidal volume setting. This handler has no enable or disable
    ''' logic, unlike its VT Plus counterpart.
    ''' </summary>
    Private Sub cboVTMobileBiDirTidalVolume_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTMobileBiDirTidalVolume.SelectedIndexChanged
        Try
            If initialized Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue = cboVTMobileBiDirTidalVolume.SelectedItem.key
                Me.SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the VTMobileBiDirTidalVolume control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the VTMobileBiDirTidalVolume control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the VTMobileBiDirTidalVolume control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Losing focus on the VT Plus flow port combo reruns the breath detect threshold handler, so
    ''' the threshold is processed again after a port change. Nothing is passed for sender and e, so
    ''' that handler must not rely on either argument.
    ''' </summary>
    Private Sub cboVTPlusFlowPort_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTPlusFlowPortSensor.LostFocus
        Try
            If initialized Then
                nudBreathDetectThreshold_LostFocus(Nothing, Nothing)
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Does the same for the VT Mobile flow port combo, calling the same threshold handler with no
    ''' sender or event arguments.
    ''' </summary>
    Private Sub cboVTMobileFlowPort_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTMobileFlowPortSensor.LostFocus
        Try
            If initialized Then
                nudBreathDetectThreshold_LostFocus(Nothing, Nothing)
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the VT Plus flow port key to the entity, resets the breath detect threshold to a
    ''' default for that port, and copies the choice into the VT Mobile combo.
    ''' </summary>
    Private Sub cboVTPlusFlowPortSensor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTPlusFlowPortSensor.SelectedIndexChanged
        Try

            If initialized Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = cboVTPlusFlowPortSensor.SelectedItem.key

                ' Key 1 loads DefaultValueLow and key 2 loads DefaultValueHigh into the numeric
                ' threshold control. Any other key leaves the threshold as it is. Assigning a
                ' value outside the control's Minimum to Maximum range throws
                ' ArgumentOutOfRangeException, which the catch blocks log and rethrow.
                If (cboVTPlusFlowPortSensor.SelectedItem.key = 1) Then
                    nudVTPlusBreathDetectThreshold.Value = preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.DefaultValueLow
                ElseIf (cboVTPlusFlowPortSensor.SelectedItem.key = 2) Then
                    nudVTPlusBreathDetectThreshold.Value = preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.DefaultValueHigh
                End If

                ' Assigning SelectedItem selects the equal item in the VT Mobile combo's list, so
                ' both devices show the same flow port. If that combo has a SelectedIndexChanged
                ' handler, the assignment can raise it while this handler is still running.
                cboVTMobileFlowPortSensor.SelectedItem = cboVTPlusFlowPortSensor.SelectedItem
                ' SendChangeEvent runs once the entity, the threshold and the mirrored combo have
                ' all been updated.
                Me.SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the FlowPort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the VT Plus pressure port key to the entity and copies the selection into the VT
    ''' Mobile pressure port combo. Mirroring only runs in this direction here: this handler is
    ''' attached to the VT Plus combo alone.
    ''' </summary>
    Private Sub cboPressurePort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVTPlusPressurePort.SelectedIndexChanged
        Try

            If initialized Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = cboVTPlusPressurePort.SelectedItem.key

                ' The copy depends on the VT Mobile combo holding an equal item. The change event
                ' below is raised after both combos match.
                cboVTMobilePressurePort.SelectedItem = cboVTPlusPressurePort.SelectedItem

                Me.SendChangeEvent()

            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the PressurePort control." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region


End Class
