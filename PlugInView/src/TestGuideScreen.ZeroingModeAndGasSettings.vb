' Handles two events for the test guide screen: a zeroing request from the toolbar, and the OK
' click on the gas settings form. Each passes the work to testGuidePresenterObject. Both follow
' the same pattern. If the presenter reports neither selectcom nor Emsg, the user picks a serial
' port in SelectPort, the port is saved to the device settings XML, and the presenter call is
' retried. The zeroing handler stops the device data timer for its whole run. It then shows a
' prompt chosen by the connected device name and the manual mode, blocks on a WaitScreen, and
' restarts the timer only when isRunning is set.
#Region " Reference "
Imports System.Drawing
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports Common
Imports System.Threading
Imports DeviceAccess
Imports PlugInPresenter
Imports PlugInDTO
Imports System.Resources
Imports System.Text
Imports System.Windows.Forms
#End Region


Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements ITestGuideView

#Region " Private Member Variable"

#End Region

#Region "Zeroing"

    ''' <summary>
    ''' Runs on the toolbar's ZeroingMode event. zeroingMode is passed to the device only for
    ''' VTMobile. manualZeroMode picks the prompt: "2" zero all, "F" flow, "H" high pressure, "L"
    ''' low pressure, or the O2 sensor text. Every exception is logged and then rethrown to the
    ''' caller.
    ''' </summary>
    Private Sub AxXTgToolbar_ZeroingMode(ByVal zeroingMode As String, ByVal manualZeroMode As String) Handles AxXTgToolbar.ZeroingMode
        Try
            autoDisposed = False
            Me.AxXTgToolbar.Refresh()
            Me.Refresh()
            Dim errorMsg As New StringBuilder
            ' Only the O2 sensor branches use this form instance; every other manual branch builds
            ' its own new frmManualZeroing.
            manualZeroEventForm = New frmManualZeroing
            zeroMode = zeroingMode
            manualZero = manualZeroMode
            DeviceCommunication.IsManualZeroStarted = False
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            ' The device data timer is halted for the whole zeroing exchange. It is restarted at
            ' the end only when isRunning is True, so an abandoned start or an escaping exception
            ' leaves polling off.
            tmrGetDeviceData.Stop()
            tmrGetDeviceData.Enabled = False

            ' When a session is already running, the first StartZeroing is skipped. The jump back
            ' to Start from the port selection branch lands past this check, and isRunning has
            ' just been cleared there anyway.
            If Not isRunning Then
Start:
                'Start the Zeroing
                testGuidePresenterObject.StartZeroing(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)
            End If

            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()

            ' Both flags False means the presenter did not reach the device on a port. The user
            ' picks a port, and StartZeroing is retried until the presenter sets either flag. If
            ' the user leaves SelectedPortName empty, the cursor is reset and no prompt or wait
            ' screen is shown.
            If testGuidePresenterObject.selectcom = False And testGuidePresenterObject.Emsg = False Then
                Dim xml As XmlParser = New XmlParser
                Dim s As SelectPort = New SelectPort
                isRunning = False
                s.ShowDialog()
                s.Dispose()
                Me.Refresh()
                If (Not (String.IsNullOrEmpty(SelectedPortName))) Then
                    Dim gasdata As New DeviceSettings
                    DeviceCommunication.IBEDeviceSettings.SerialPortSettings.PortSettings.DefaultPort = SelectedPortName
                    ' The chosen port is stored as DefaultPort in the device settings and written
                    ' to the XML at this path before the retry.
                    xml.WriteToXml("/DeviceCommunication/Devices/Device/DeviceSettings", DeviceCommunication.IBEDeviceSettings)
                    SetBGColor(2)
                    GoTo Start
                Else
                    Me.Cursor = Cursors.Default
                End If
            Else
                ' The device flags follow the name the presenter reports. Only VTMobile also
                ' changes PlugInConstants.delay, and it stays 30 afterwards because nothing here
                ' restores it.
                If testGuidePresenterObject.DeviceConnected = "VTMobile" Then
                    isVTMobile = True
                    isVT305 = False
                    PlugInConstants.delay = 30
                ElseIf testGuidePresenterObject.DeviceConnected = "VT305" Then
                    isVT305 = True
                    isVTMobile = False
                Else
                    isVTMobile = False
                    isVT305 = False
                End If
                ' Both sides go through Translate, so the O2 case is matched on translated text
                ' rather than on a single-letter code. Any other mode falls through to the
                ' per-device Select Case.
                If commonClassObject.LanguageSet.Translate("VTPlus", manualZeroMode) = commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor") Then
                    ' Any device other than VT305 gets the O2 warning with Cancel available, shown
                    ' on the form created at the top of the method.
                    If testGuidePresenterObject.DeviceConnected <> "VT305" Then

                        errorMsg = New StringBuilder
                        errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20949::Warning! You need both Air and 100% oxygen flow to properly calibrate the O2 sensor."))
                        errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20977::Click Cancel now if you don’t have both."))

                        Me.Refresh()

                        manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                        manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor")
                        manualZeroEventForm.optSelected = "SensorMess1"
                        manualZeroEventForm.BringToFront()
                        manualZeroEventForm.TopMost = True
                        manualZeroEventForm.Show()

                        Me.Refresh()
                    ElseIf testGuidePresenterObject.DeviceConnected = "VT305" Then
                        errorMsg = New StringBuilder
                        errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "To Zero/Calibrate the VT305 oxygen sensor, use the Air and Oxygen Calibration selection of the VT305 settings menu."))
                        Me.Refresh()

                        ' Hiding Cancel makes the VT305 prompt a notice only, which points the
                        ' user to the device's own settings menu.
                        manualZeroEventForm.btnCancel.Visible = False
                        manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                        manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor")
                        manualZeroEventForm.optSelected = "SensorMess1"
                        manualZeroEventForm.BringToFront()
                        manualZeroEventForm.TopMost = True
                        manualZeroEventForm.Show()

                        Me.Refresh()
                    End If
                Else
                    ' A device name that matches no case shows no prompt but still reaches the
                    ' wait screen below.
                    Select Case testGuidePresenterObject.DeviceConnected
                        Case "VTPlus"
                            ' errorMsg is the builder made at the top, still empty on this path,
                            ' so the prompt holds only these texts. 20944 and 20945 are appended
                            ' with no break between them, then one line break precedes the OK
                            ' line. A mode outside 2, F, H and L shows nothing.
                            If manualZeroMode = "2" Then 'manual = ZeroAll
                                Me.AxXTgToolbar.Refresh()
                                errorMsg.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20944::Disconnect all connectors from High and Low Pressure ports and make sure that the"))
                                errorMsg.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20945::Flow port (Low or High) which is not in use has nothing attached on."))
                                errorMsg.Append(vbCrLf)
                                errorMsg.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to Zero."))
                                Me.Refresh()
                                Me.AxXTgToolbar.Refresh()
                                manualZeroEventForm = New frmManualZeroing
                                manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                                manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20142::Zero All")
                                ' Show is non-modal, so the method goes straight on to the wait
                                ' screen while this prompt stays open. TopMost keeps the prompt
                                ' above other windows that are not topmost.
                                manualZeroEventForm.optSelected = "ZeroAll 1"
                                manualZeroEventForm.BringToFront()
                                manualZeroEventForm.TopMost = True
                                manualZeroEventForm.Show()
                                Me.Refresh()

                            ElseIf manualZeroMode = "F" Then 'manual = ZeroFlow

                                ' Each remaining VTPlus branch starts a new builder and uses
                                ' AppendLine, so every text ends with a line break, unlike the
                                ' zero-all texts.
                                Me.AxXTgToolbar.Refresh()
                                errorMsg = New StringBuilder
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20980::Make sure that the Flow port (Low or High) which is not in use, has nothing attached on."))
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to Zero."))
                                Me.Refresh()
                                manualZeroEventForm = New frmManualZeroing
                                manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                                manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20143::Zero Flow")
                                manualZeroEventForm.optSelected = "ZeroFlow 1"
                                manualZeroEventForm.BringToFront()
                                manualZeroEventForm.TopMost = True
                                manualZeroEventForm.Show()
                                Me.Refresh()

                            ElseIf manualZeroMode = "H" Then 'manual = ZeroHigh

                                Me.AxXTgToolbar.Refresh()
                                errorMsg = New StringBuilder
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20947::Disconnect Pressure from the High Pressure Port."))
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to Zero."))
                                Me.Refresh()
                                manualZeroEventForm = New frmManualZeroing
                                manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                                manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20144::Zero High Pressure")
                                manualZeroEventForm.optSelected = "ZeroHigh 1"
                                manualZeroEventForm.BringToFront()
                                manualZeroEventForm.TopMost = True
                                manualZeroEventForm.Show()
                                Me.Refresh()

                            ElseIf manualZeroMode = "L" Then 'manual = ZeroLow

                                Me.AxXTgToolbar.Refresh()
                                errorMsg = New StringBuilder
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20948::Disconnect Pressure from the Low Pressure Port."))
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to Zero."))
                                Me.Refresh()
                                manualZeroEventForm = New frmManualZeroing
                                manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                                manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20145::Zero Low Pressure")
                                manualZeroEventForm.optSelected = "ZeroLow 1"
                                manualZeroEventForm.BringToFront()
                                manualZeroEventForm.TopMost = True
                                manualZeroEventForm.Show()
                                Me.Refresh()

                            End If

                        Case "VTMobile"

                            ' For VTMobile, all four manual codes share one path. A modal
                            ' VTMobileZeroingMode dialog is shown, the device is told to zero with
                            ' manual mode "2" whatever letter was chosen, and StartZeroing runs
                            ' again with IsManualZeroStarted now True.
                            If manualZeroMode = "2" OrElse manualZeroMode = "F" _
                                    OrElse manualZeroMode = "H" OrElse manualZeroMode = "L" Then
                                Dim zeroingModeForm As VTMobileZeroingMode
                                zeroingModeForm = New VTMobileZeroingMode("Manual")
                                Me.AxXTgToolbar.Refresh()
                                zeroingModeForm.TitleTranslate()
                                zeroingModeForm.Owner = Me
                                zeroingModeForm.ShowDialog()
                                ' ShowDialog does not dispose the form when it closes, hence the
                                ' explicit Dispose.
                                zeroingModeForm.Dispose()
                                Me.Cursor = Cursors.WaitCursor
                                Me.Refresh()
                                DeviceCommunication.IsManualZeroStarted = True
                                testGuidePresenterObject.SetZeroingModeToDevice(zeroingMode, "2", True)
                                testGuidePresenterObject.StartZeroing(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)
                            End If

                        ' VT305 repeats the VTPlus prompts with the same text keys, titles and
                        ' optSelected tags. The zero-all branch reuses the still-empty top builder
                        ' in the same way.
                        Case "VT305"

                            If (manualZeroMode = "2") Then
                                Me.AxXTgToolbar.Refresh()
                                errorMsg.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20944::Disconnect all connectors from High and Low Pressure ports and make sure that the"))
                                errorMsg.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20945::Flow port (Low or High) which is not in use has nothing attached on."))
                                errorMsg.Append(vbCrLf)
                                errorMsg.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to Zero."))
                                Me.Refresh()
                                Me.AxXTgToolbar.Refresh()
                                manualZeroEventForm = New frmManualZeroing

                                manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                                manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20142::Zero All")
                                manualZeroEventForm.optSelected = "ZeroAll 1"
                                manualZeroEventForm.BringToFront()
                                manualZeroEventForm.TopMost = True
                                manualZeroEventForm.Show()
                                Me.Refresh()

                            ElseIf (manualZeroMode = "F") Then

                                Me.AxXTgToolbar.Refresh()
                                errorMsg = New StringBuilder
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20980::Make sure that the Flow port (Low or High) which is not in use, has nothing attached on."))
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to Zero."))
                                Me.Refresh()
                                manualZeroEventForm = New frmManualZeroing
                                manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                                manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20143::Zero Flow")
                                manualZeroEventForm.optSelected = "ZeroFlow 1"
                                manualZeroEventForm.BringToFront()
                                manualZeroEventForm.TopMost = True
                                manualZeroEventForm.Show()
                                Me.Refresh()

                            ElseIf (manualZeroMode = "H") Then


                                Me.AxXTgToolbar.Refresh()
                                errorMsg = New StringBuilder
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20947::Disconnect Pressure from the High Pressure Port."))
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to Zero."))
                                Me.Refresh()
                                manualZeroEventForm = New frmManualZeroing
                                manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                                manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20144::Zero High Pressure")
                                manualZeroEventForm.optSelected = "ZeroHigh 1"
                                manualZeroEventForm.BringToFront()
                                manualZeroEventForm.TopMost = True
                                manualZeroEventForm.Show()
                                Me.Refresh()

                            ElseIf (manualZeroMode = "L") Then

                                Me.AxXTgToolbar.Refresh()
                                errorMsg = New StringBuilder
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20948::Disconnect Pressure from the Low Pressure Port."))
                                errorMsg.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to Zero."))
                                Me.Refresh()
                                manualZeroEventForm = New frmManualZeroing
                                manualZeroEventForm.rtbZeroMessage.Text = errorMsg.ToString()
                                manualZeroEventForm.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20145::Zero Low Pressure")
                                manualZeroEventForm.optSelected = "ZeroLow 1"
                                manualZeroEventForm.BringToFront()
                                manualZeroEventForm.TopMost = True
                                manualZeroEventForm.Show()
                                Me.Refresh()
                            End If
                    End Select
                End If

                Me.Cursor = Cursors.WaitCursor
                Me.Refresh()

                ' Arrow is set just before the blocking wait screen so the pointer is usable while
                ' it is up. Finally later sets Default.
                Me.Cursor = Cursors.Arrow

                '11/30/2010 Display the wait Screen
                wtScreen = New WaitScreen
                ' Owner ties the wait screen to this form. Its two timers are enabled only while
                ' the dialog is open, and ShowDialog blocks this handler until the wait screen
                ' closes, while any manual-zero prompt opened above stays live.
                wtScreen.Owner = Me
                wtScreen.Timer1.Enabled = True
                wtScreen.Timer2.Enabled = True
                wtScreen.ShowDialog()
                wtScreen.Timer1.Enabled = False
                wtScreen.Timer2.Enabled = False
                wtScreen.Close()
                wtScreen.Dispose()

                ' StopCheck is cleared only on the path that reached the device, after the wait
                ' screen has closed.
                StopCheck = False

            End If
            ' Runs on every path that did not throw, including an abandoned port selection, where
            ' isRunning was set False so polling stays off.
            If isRunning Then
                tmrGetDeviceData.Enabled = True
                tmrGetDeviceData.Start()
            End If

        Catch gfaExp As GasFlowAnalyzerException
            ' Each catch resets the cursor, logs the stack trace with the current time, and
            ' rethrows with Throw so the original stack is kept. The three catches do the same
            ' work.
            Me.Cursor = Cursors.Arrow
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + gfaExp.StackTrace, EnumMessageType.ErrMsg)
            Throw
        Catch comException As COMException
            Me.Cursor = Cursors.Arrow
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + comException.StackTrace, EnumMessageType.ErrMsg)
            Throw
        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + exp.StackTrace, EnumMessageType.ErrMsg)
            Throw
        Finally
            ' Finally runs after the catches and after a normal exit, so the cursor always ends as
            ' Default, replacing the Arrow set in the catches.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Handling gasSettingsEventForm.okClickHandle"

    ''' <summary>
    ''' Sends the gas settings to the device through the presenter when the form's OK is clicked. It
    ''' retries after a port selection in the same way as the zeroing handler, but it logs
    ''' exceptions and swallows them instead of rethrowing.
    ''' </summary>
    Private Sub GasSettingsEventForm_okClickHandle() Handles gasSettingsEventForm.okClickHandle
        'Set the Gas Settings Parameters to Device.
        'Set the CO Sensor value to Device.

        Try
            Me.Cursor = Cursors.WaitCursor
modStart:
            testGuidePresenterObject.SetGasSettingsToDevice(ConfigDataObj, defaultresultobj, SelectedPortName, isZeroing, isRunning)

            ' Both flags False triggers port selection and a jump back to modStart. Leaving the
            ' port empty ends the loop without resending.
            If testGuidePresenterObject.selectcom = False And testGuidePresenterObject.Emsg = False Then
                Dim xml As XmlParser = New XmlParser
                Dim s As SelectPort = New SelectPort
                isRunning = False
                s.ShowDialog()
                s.Dispose()
                Me.Refresh()

                If (Not (String.IsNullOrEmpty(SelectedPortName))) Then
                    Dim gasdata As New DeviceSettings
                    DeviceCommunication.IBEDeviceSettings.SerialPortSettings.PortSettings.DefaultPort = SelectedPortName
                    xml.WriteToXml("/DeviceCommunication/Devices/Device/DeviceSettings", DeviceCommunication.IBEDeviceSettings)
                    SetBGColor(2)
                    GoTo modStart
                Else
                    ' Only Cursor.Current is changed here; Finally sets Me.Cursor to Default on
                    ' the way out regardless.
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                End If
            Else
                ' Only a call that set selectcom with no error message marks the session as
                ' running. When Emsg is True, isRunning keeps its previous value.
                If testGuidePresenterObject.selectcom = True And testGuidePresenterObject.Emsg = False Then
                    isRunning = True
                End If
            End If
            ' Exit Sub inside Try still runs Finally, so the cursor is reset on every exit.
            Exit Sub
        Catch exp As Exception
            ' The exception ends the handler here. Nothing is rethrown, so the gas settings form
            ' sees no failure beyond the log entry.
            Me.Cursor = Cursors.Default
            LogClass.LogMessages(Me, "Exception while sending the gas settings to the device." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + exp.StackTrace, EnumMessageType.ErrMsg)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
