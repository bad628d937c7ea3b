' Event handlers that copy the user's choices from the ventilator-test checked list boxes and the
' option check boxes into the presenter's preference and test-guide objects, and tell the host
' that the setup changed. Each list box holds KeyValuePair(Of Integer, String) items. On a
' selection change the handler keeps one item checked, stores the pair in the shared
' keyValuePairObject field, and writes the key through CByte into the matching VTPlus or VTMobile
' setting. ItemCheck handlers pass the list box to PresenterObject.SingleItemChecked, and KeyDown
' handlers swallow the Space key so check states change only through the mouse paths handled here.
' Most handlers act only while the initialized field is False. Every handler with a Try block logs
' the exception's stack trace and rethrows it.
Imports System.Text
Imports Common
Imports PlugInDTO

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements PlugInPresenter.ICustomSetupView, AnsurTypeLib.ICustomControl, AnsurTypeLib.IDialog

#Region " Component and Variable Declarations "

#Region "Variable Declarations"

    'Shared form data fields that are provided from the base form
    Private m_testId As Long

#End Region

#End Region

    ''' <summary>
    ''' Stores the selected zeroing mode in VTPlus.ZeroingMode. When the checked item's key is 1, it
    ''' also shows a translated information box. If the user's click left no item checked, the
    ''' selected item is checked again first, so the list never ends up with nothing checked. Unlike
    ''' the pressure port and option handlers, it does not call SendChangeEvent.
    ''' </summary>
    Private Sub chkFBVTZeroMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBVTZeroMode.SelectedIndexChanged
        Try
            If Not initialized Then
                'Prevents forcing an item selected when something is selected, and user tries to unselect the item.
                If chkFBVTZeroMode.CheckedItems.Count = 0 Then
                    'Setting the Checked Locked Index when nothing is Checked
                    chkFBVTZeroMode.SetItemChecked(chkFBVTZeroMode.SelectedIndex, True)
                End If

                'Updating object data
                keyValuePairObject = CType(chkFBVTZeroMode.SelectedItem, KeyValuePair(Of Integer, String))

                'This Null check is not necessary but; Coverity
                If Me.PresenterObject IsNot Nothing Then
                    'Updates the actual DTO Object
                    If Me.PresenterObject.Preference IsNot Nothing Then

                        ' keyValuePairObject is shared by all list-box handlers in this class, so
                        ' here it holds the pair just read from this list. CByte turns key 1 into
                        ' 1, but a key outside 0 to 255 raises an OverflowException before
                        ' anything is written; the last Catch logs and rethrows it.
                        Me.PresenterObject.Preference.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue = CByte(Me.keyValuePairObject.Key)

                        If chkFBVTZeroMode.Items.Count > 0 Then
                            ' CheckedItems.Item(0) returns Object, so .key is resolved late-bound
                            ' at run time against the KeyValuePair. The box therefore appears on
                            ' every selection change while the checked key is 1, not only when the
                            ' mode first becomes 1.
                            If chkFBVTZeroMode.CheckedItems.Item(0).key = 1 Then 'Automatic Zeroing is Selected
                                Dim sb As New StringBuilder
                                ' Each text passed to Translate carries a numeric prefix and "::"
                                ' before its default wording. A single NewLine breaks a line, and
                                ' a pair of NewLines leaves a blank line between paragraphs of the
                                ' message.
                                sb.Append(Me.PresenterObject.Translate("20251::When a zero occurs, valves inside the device open the sensors to ambient pressure"))
                                sb.Append(ControlChars.NewLine)
                                sb.Append(Me.PresenterObject.Translate("20252::and measure the zero value that shall be subtracted from future measurements."))
                                sb.Append(ControlChars.NewLine)
                                sb.Append(ControlChars.NewLine)
                                sb.Append(Me.PresenterObject.Translate("20253::Note that no breath parameters shall be calculated for any breath in which a zero occurs."))
                                sb.Append(ControlChars.NewLine)
                                sb.Append(Me.PresenterObject.Translate("20254::For this reason, it may be desirable to turn off automatic zeroing while during"))
                                sb.Append(ControlChars.NewLine)
                                sb.Append(Me.PresenterObject.Translate("20255::a critical test."))
                                sb.Append(ControlChars.NewLine)
                                sb.Append(ControlChars.NewLine)
                                sb.Append(Me.PresenterObject.Translate("20256::Note that the unused Flow port must have nothing attached on while the zeroing occurs."))
                                ' MsgBox is modal, so this handler does not return until the user
                                ' closes the box. The title is translated the same way as the
                                ' body.
                                MsgBox(sb.ToString, MsgBoxStyle.Information, Me.PresenterObject.Translate("20257::Automatic Zeroing for VT Plus"))
                            End If
                        End If


                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            ' Each branch logs a fixed message with only the stack trace and then uses a bare
            ' Throw, which keeps the original stack for the caller. The three branches do the same
            ' work, so any exception type ends up logged once.
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' ItemCheck is raised before the list box applies the new state, so CheckedItems does not yet
    ''' include the item being checked. Only a change to Checked made while initialized is False is
    ''' handled; unchecking is ignored here.
    ''' </summary>
    Private Sub chkFBVTMTidalVolume_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkFBVTMTidalVolume.ItemCheck
        Try
            If (e.NewValue = CheckState.Checked) And (Not initialized) Then
                If PresenterObject IsNot Nothing Then
                    ' The presenter gets the list box control itself, not e.Index or e.NewValue.
                    PresenterObject.SingleItemChecked(chkFBVTMTidalVolume)
                End If

                ' SendChangeEvent runs even when PresenterObject is Nothing, so the host hears of
                ' every new check made outside initialization.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Marking Space as handled and suppressing the key press stops the CheckedListBox from
    ''' toggling the focused item from the keyboard. Check changes then come only from mouse
    ''' actions, which the double-click and selection handlers guard.
    ''' </summary>
    Private Sub chkFBVTMTidalVolume_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkFBVTMTidalVolume.KeyDown
        If e.KeyValue.Equals(Keys.Space) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A double-click can toggle the selected item off. If that leaves the list with nothing
    ''' checked, the selected index is checked again, so at least one tidal volume stays checked.
    ''' Nothing is sent to the presenter here; the ItemCheck and SelectedIndexChanged handlers do
    ''' that.
    ''' </summary>
    Private Sub chkFBVTMTidalVolume_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFBVTMTidalVolume.MouseDoubleClick
        Try

            If Not initialized Then
                If chkFBVTMTidalVolume.CheckedItems.Count = 0 Then
                    'Setting the CheckedLocked Index when nothing is Checked
                    chkFBVTMTidalVolume.SetItemChecked(chkFBVTMTidalVolume.SelectedIndex, True)
                End If
            End If

        Catch ex As System.Runtime.InteropServices.COMException
            ' There is no GasFlowAnalyzerException branch here; such an exception reaches the
            ' Exception branch and is logged the same way.
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the zeroing handler, but it writes to VTMobile.TidalVolume and shows no
    ''' message. Notifying the host is left to the ItemCheck handler.
    ''' </summary>
    Private Sub chkFBVTMTidalVolume_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBVTMTidalVolume.SelectedIndexChanged
        Try
            If Not initialized Then
                If chkFBVTMTidalVolume.CheckedItems.Count = 0 Then
                    'Setting the Checked Locked Index when nothing is Checked
                    chkFBVTMTidalVolume.SetItemChecked(chkFBVTMTidalVolume.SelectedIndex, True)
                End If

                ' The selected item is unboxed to KeyValuePair(Of Integer, String). An item of any
                ' other type makes CType throw an InvalidCastException, which is logged and
                ' rethrown below.
                keyValuePairObject = CType(chkFBVTMTidalVolume.SelectedItem, KeyValuePair(Of Integer, String))

                'This Null check is not necessary but; Coverity
                If PresenterObject IsNot Nothing Then
                    'Updates the actual DTO Object
                    If PresenterObject.Preference IsNot Nothing Then
                        ' For example, a selected pair with key 2 stores CByte(2) = 2 in the
                        ' VTMobile tidal volume, and the VTPlus settings are left untouched.
                        PresenterObject.Preference.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue = CByte(keyValuePairObject.Key)
                    End If
                End If

            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the VTMobile ItemCheck handler for the VTPlus tidal volume list: SingleItemChecked,
    ''' then SendChangeEvent, once for each item that becomes checked while initialized is False.
    ''' </summary>
    Private Sub chkFBVTTidalVolume_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkFBVTTidalVolume.ItemCheck
        Try
            If (e.NewValue = CheckState.Checked) And (Not initialized) Then
                If PresenterObject IsNot Nothing Then
                    PresenterObject.SingleItemChecked(chkFBVTTidalVolume)
                End If

                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same Space suppression as the other list boxes, so the keyboard cannot uncheck the last
    ''' tidal volume.
    ''' </summary>
    Private Sub chkFBVTTidalVolume_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkFBVTTidalVolume.KeyDown
        If e.KeyValue.Equals(Keys.Space) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Re-checks the selected VTPlus tidal volume when a double-click left nothing checked. This
    ''' path has no SelectedIndex -1 test, unlike the selection handler below.
    ''' </summary>
    Private Sub chkFBVTTidalVolume_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFBVTTidalVolume.MouseDoubleClick
        Try
            If Not initialized Then
                If chkFBVTTidalVolume.CheckedItems.Count = 0 Then
                    'Setting the CheckedLocked Index when nothing is Checked
                    chkFBVTTidalVolume.SetItemChecked(chkFBVTTidalVolume.SelectedIndex, True)
                End If
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other lists here, the VTPlus tidal volume list may have no selected item. Both
    ''' the re-check and the store are skipped when nothing is selected.
    ''' </summary>
    Private Sub chkFBVTTidalVolume_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBVTTidalVolume.SelectedIndexChanged
        Try

            If Not initialized Then

                If chkFBVTTidalVolume.CheckedItems.Count = 0 Then
                    'Setting the Checked Locked Index when nothing is Checked
                    If chkFBVTTidalVolume.SelectedIndex <> -1 Then
                        ' With SelectedIndex at -1 the list is allowed to stay with nothing
                        ' checked instead of having an item forced on.
                        chkFBVTTidalVolume.SetItemChecked(chkFBVTTidalVolume.SelectedIndex, True)
                    End If
                End If
                'If BME is NOT selected within the combo Box; there is no object to store within KeyValuePairObject;
                ' thus the If statement. The ELSE statement exists within the OEM Default File; allowing the combo box Selected Index to be an empty field.
                If chkFBVTTidalVolume.SelectedItem IsNot Nothing Then
                    ' Without the SelectedItem test above, CType of Nothing to this structure
                    ' would give the default pair with key 0, and 0 would be stored. With the
                    ' test, an empty selection leaves both the stored value and keyValuePairObject
                    ' unchanged.
                    keyValuePairObject = CType(chkFBVTTidalVolume.SelectedItem, KeyValuePair(Of Integer, String))

                    'This Null check is not necessary but; Coverity
                    If PresenterObject IsNot Nothing Then

                        'Updates the actual DTO Object
                        If PresenterObject.Preference IsNot Nothing Then
                            ' Writes to VTPlus.TidalVolume, the counterpart of the VTMobile field
                            ' set by the other tidal volume handler.
                            PresenterObject.Preference.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue = CByte(keyValuePairObject.Key)
                        End If
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same Space suppression, keeping a pressure port checked against keyboard toggles.
    ''' </summary>
    Private Sub chkFBListBoxPressurePort_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkFBListBoxPressurePort.KeyDown
        If e.KeyValue.Equals(Keys.Space) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Restores a checked pressure port if a double-click cleared the only one.
    ''' </summary>
    Private Sub chkFBListBoxPressurePort_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFBListBoxPressurePort.MouseDoubleClick
        Try

            If Not initialized Then
                If chkFBListBoxPressurePort.CheckedItems.Count = 0 Then
                    'Setting the CheckedLocked Index when nothing is Checked
                    chkFBListBoxPressurePort.SetItemChecked(chkFBListBoxPressurePort.SelectedIndex, True)
                End If
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores the chosen pressure port in VTPlus.PressurePort after making sure an item is still
    ''' checked.
    ''' </summary>
    Private Sub chkFBListBoxPressurePort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBListBoxPressurePort.SelectedIndexChanged
        Try

            If Not initialized Then

                If chkFBListBoxPressurePort.CheckedItems.Count = 0 Then
                    'Setting the Checked Locked Index when nothing is Checked
                    chkFBListBoxPressurePort.SetItemChecked(chkFBListBoxPressurePort.SelectedIndex, True)
                End If

                keyValuePairObject = CType(chkFBListBoxPressurePort.SelectedItem, KeyValuePair(Of Integer, String))

                'This Null check is not necessary but; Coverity
                If PresenterObject IsNot Nothing Then
                    'Updates the actual DTO Object
                    If PresenterObject.Preference IsNot Nothing Then
                        PresenterObject.Preference.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = CByte(keyValuePairObject.Key)
                    End If
                End If
            End If

            ' SendChangeEvent sits outside the initialized test, so the host is notified on every
            ' selection change, including changes made while initialized is True.
            SendChangeEvent()

        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same Space suppression for the breath detection list.
    ''' </summary>
    Private Sub chkFBListBoxBreathDetectionMode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkFBListBoxBreathDetectionMode.KeyDown
        If e.KeyValue.Equals(Keys.Space) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps one breath detection mode checked after a double-click.
    ''' </summary>
    Private Sub chkFBListBoxBreathDetectionMode_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFBListBoxBreathDetectionMode.MouseDoubleClick
        Try

            If Not initialized Then
                If chkFBListBoxBreathDetectionMode.CheckedItems.Count = 0 Then
                    'Setting the Checked Locked Index when nothing is Checked
                    chkFBListBoxBreathDetectionMode.SetItemChecked(chkFBListBoxBreathDetectionMode.SelectedIndex, True)
                End If
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores the chosen breath detection mode, then tells the presenter about the change.
    ''' </summary>
    Private Sub chkFBListBoxBreathDetectionMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBListBoxBreathDetectionMode.SelectedIndexChanged
        Try
            If Not initialized Then

                If chkFBListBoxBreathDetectionMode.CheckedItems.Count = 0 Then
                    'Setting the Checked Locked Index when nothing is Checked
                    chkFBListBoxBreathDetectionMode.SetItemChecked(chkFBListBoxBreathDetectionMode.SelectedIndex, True)
                End If

                keyValuePairObject = CType(chkFBListBoxBreathDetectionMode.SelectedItem, KeyValuePair(Of Integer, String))

                'This Null check is not necessary but; Coverity
                If PresenterObject IsNot Nothing Then
                    'Updates the actual DTO Object
                    If PresenterObject.Preference IsNot Nothing Then
                        PresenterObject.Preference.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue = CByte(keyValuePairObject.Key)
                        ' BreathDetectionChanged is called only after SetValue, so the Preference
                        ' object already holds the new mode when the presenter is told.
                        PresenterObject.BreathDetectionChanged()
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same Space suppression for the flow port list.
    ''' </summary>
    Private Sub chkFBListBoxFlowPort_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkFBListBoxFlowPort.KeyDown
        If e.KeyValue.Equals(Keys.Space) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps one flow port checked after a double-click.
    ''' </summary>
    Private Sub chkFBListBoxFlowPort_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFBListBoxFlowPort.MouseDoubleClick
        Try

            If Not initialized Then
                If chkFBListBoxFlowPort.CheckedItems.Count = 0 Then
                    'Setting the Checked Locked Index when nothing is Checked
                    chkFBListBoxFlowPort.SetItemChecked(chkFBListBoxFlowPort.SelectedIndex, True)
                End If
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stores the chosen flow port in VTPlus.FlowPort and, unless loadingFromFile is set, tells the
    ''' presenter.
    ''' </summary>
    Private Sub chkFBListBoxFlowPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBListBoxFlowPort.SelectedIndexChanged
        Try
            If Not initialized Then

                If chkFBListBoxFlowPort.CheckedItems.Count = 0 Then
                    'Setting the Checked Locked Index when nothing is Checked
                    chkFBListBoxFlowPort.SetItemChecked(chkFBListBoxFlowPort.SelectedIndex, True)
                End If

                keyValuePairObject = CType(chkFBListBoxFlowPort.SelectedItem, KeyValuePair(Of Integer, String))

                'This Null check is not necessary but; Coverity
                If PresenterObject IsNot Nothing Then
                    'Updates the actual DTO Object
                    If PresenterObject.Preference IsNot Nothing Then
                        PresenterObject.Preference.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = CByte(keyValuePairObject.Key)
                        ' While loadingFromFile is True, the port is still stored but
                        ' FlowPortChanged is skipped. Otherwise the presenter is told after the
                        ' value is written.
                        If Not loadingFromFile Then
                            PresenterObject.FlowPortChanged()
                        End If
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the automatic snapshot check box into the full-breath graph settings and, for one
    ''' test id, into the enabled state of the snapshot combo box.
    ''' </summary>
    Private Sub chkFBAutomaticSnapShot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBAutomaticSnapShot.CheckedChanged
        Try
            If Not initialized Then

                ' testId is compared to FullBreadthParameterTestId; for any other id the combo box
                ' is left as it is. For example, Checked True with chkFBIndefinite unchecked gives
                ' True And Not False = True, so the combo box is enabled; with chkFBIndefinite
                ' checked it is disabled.
                If testId = Common.PlugInConstants.FullBreadthParameterTestId Then
                    cboFBAutomaticSnapshot.Enabled = chkFBAutomaticSnapShot.Checked And Not chkFBIndefinite.Checked
                End If

                ' AndAlso stops the second test from running when PresenterObject is Nothing.
                If Me.PresenterObject IsNot Nothing AndAlso Me.PresenterObject.FullBreathInterface IsNot Nothing Then
                    ' CStr of a Boolean gives "True" or "False", so Enable holds the flag as text.
                    Me.PresenterObject.FullBreathInterface.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable = CStr(chkFBAutomaticSnapShot.Checked)
                End If

                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' There is no initialized test here, so even changes made while initialized is True are
    ''' written and SendChangeEvent is raised.
    ''' </summary>
    Private Sub chkFBTrendGraph_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFBTrendGraph.CheckedChanged
        Try
            If PresenterObject IsNot Nothing Then
                If PresenterObject.FullBreathInterface IsNot Nothing Then
                    PresenterObject.FullBreathInterface.GraphSettings.TrendGraphSetting.TrendGraph.Enable = CStr(chkFBTrendGraph.Checked)
                    ' Copies the string just written rather than converting the check box again,
                    ' so the presenter's settings and configObject hold the same "True" or
                    ' "False".
                    configObject.FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = PresenterObject.FullBreathInterface.GraphSettings.TrendGraphSetting.TrendGraph.Enable
                End If
            End If
            ' Raised even when the presenter or its full-breath interface is Nothing.
            SendChangeEvent()
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the skip button state into the TestGuideSetting of the first interface that is not
    ''' Nothing, in the order full breath, leak test, continuous flow. Only that one is updated. For
    ''' example, with full breath and leak test both present, only the full-breath setting changes.
    ''' </summary>
    Private Sub chkSkipButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSkipButton.CheckedChanged
        Try
            If initialized = False Then
                If PresenterObject IsNot Nothing Then
                    If PresenterObject.FullBreathInterface IsNot Nothing Then
                        PresenterObject.FullBreathInterface.TestGuideSetting.SkipButton.Checked = CStr(chkSkipButton.Checked)
                    Else
                        If PresenterObject.LeakTestInterface IsNot Nothing Then
                            PresenterObject.LeakTestInterface.TestGuideSetting.SkipButton.Checked = CStr(chkSkipButton.Checked)
                        Else
                            If PresenterObject.ContinuousFlowTestInterface IsNot Nothing Then
                                PresenterObject.ContinuousFlowTestInterface.TestGuideSetting.SkipButton.Checked = CStr(chkSkipButton.Checked)
                            End If
                        End If
                    End If
                End If
                ' Raised even when no interface was updated, as long as initialized is False.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same order and single-target rule as the skip button handler, applied to the NA button
    ''' setting.
    ''' </summary>
    Private Sub chkNAButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNAButton.CheckedChanged
        Try
            If initialized = False Then
                If PresenterObject IsNot Nothing Then
                    If PresenterObject.FullBreathInterface IsNot Nothing Then
                        PresenterObject.FullBreathInterface.TestGuideSetting.NAButton.Checked = CStr(chkNAButton.Checked)
                    Else
                        If PresenterObject.LeakTestInterface IsNot Nothing Then
                            PresenterObject.LeakTestInterface.TestGuideSetting.NAButton.Checked = CStr(chkNAButton.Checked)
                        Else
                            If PresenterObject.ContinuousFlowTestInterface IsNot Nothing Then
                                PresenterObject.ContinuousFlowTestInterface.TestGuideSetting.NAButton.Checked = CStr(chkNAButton.Checked)
                            End If
                        End If
                    End If
                End If
                ' Raised even when no interface was updated, as long as initialized is False.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Me.LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

End Class
