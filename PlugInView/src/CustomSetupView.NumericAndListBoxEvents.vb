' Copies user edits from the setup view's numeric up-down, combo box and checked list box controls
' for the full-breath and leak-test tabs into the presenter's settings objects, then mostly calls
' SendChangeEvent to report the change. Most handlers do nothing while initialized is True, so
' values loaded into controls by code are not written back. Each numeric box follows one cycle:
' Enter selects its text, KeyUp pushes a typed value early or reselects, ValueChanged configures
' and stores, and Leave validates. Checked lists are held to one checked item: ItemCheck defers to
' the presenter's SingleItemChecked, Space is swallowed, and a double-click or selection change
' re-checks the selected item when none is left checked. Every failure is logged with its stack
' trace and rethrown unchanged.
Option Strict On
Option Explicit On

Imports AnsurTypeLib
Imports Common
Imports PlugInPresenter

Partial Public Class CustomSetupView
    Inherits UserControl
    Implements ICustomControl, IDialog, ICustomSetupView

#Region "  Data member variables  "
    
    ''' <summary>
    ''' Scratch value shared by the combo and checked-list handlers; each one overwrites it from
    ''' SelectedItem before reading Key, so no value carries over between handlers.
    ''' </summary>
    Private keyValuePairObject As KeyValuePair(Of Int32, String)

#End Region

#Region " NumericUpDown Event Handlers "

#Region "Full Breath"
    'Handling events only for FULL BREATH tab

    Private Sub nudFBBreathDetectThreshold_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFBBreathDetectThreshold.ValueChanged
        ' The three catch clauses log the same message and rethrow with a bare Throw, which keeps
        ' the original stack trace; the specific types must stay ahead of Exception or they would
        ' never be reached.
        Try
            ' Skips the write entirely while initialized is True, so the change event is not
            ' raised either.
            If Not initialized Then
                If (PresenterObject IsNot Nothing) Then
                    If (PresenterObject.Preference IsNot Nothing) Then
                        ' Called with the control's own Minimum and Maximum before the value is
                        ' read and stored.
                        validateControlsClassObject.UpDownConfigure(nudFBBreathDetectThreshold, nudFBBreathDetectThreshold.Minimum, nudFBBreathDetectThreshold.Maximum)
                        'save in the preference xml file
                        PresenterObject.Preference.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue = nudFBBreathDetectThreshold.Value
                    End If
                End If
                ' Sits outside the presenter null checks, so the change is reported even when
                ' nothing could be stored.
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    Private Sub nudFBNoOfBreath_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFBNoOfBreath.Enter
        Try
            ' Runs whether or not initialized is set; it selects from the start of the text so
            ' that typing replaces the entry, with the length taken from Len applied to the
            ' Decimal Value.
            Me.nudFBNoOfBreath.Select(0, Len(Me.nudFBNoOfBreath.Value))
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    Private Sub nudFBNoOfBreath_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudFBNoOfBreath.KeyUp
        Try
            ' KeyUp lets a typed value reach the settings before the control commits it on its
            ' own; neither sender nor e is read by the handlers it calls, so Nothing is passed.
            If Not initialized Then
                ' Example with Maximum 100: a typed 50 is below it and is stored through
                ' ValueChanged, while 100 goes to the Enter handler, which only reselects the text
                ' and stores nothing here.
                If Me.nudFBNoOfBreath.Value < Me.nudFBNoOfBreath.Maximum Then
                    ' ValueChanged checks initialized again, so this direct call is guarded twice.
                    nudFBNoOfBreath_ValueChanged(Nothing, Nothing)
                Else
                    nudFBNoOfBreath_Enter(Me.nudFBNoOfBreath, New System.EventArgs)
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudFBNoOfBreath_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFBNoOfBreath.Leave
        Try
            If Not initialized Then
                ' Passes DecimalPlaces and Minimum so the helper can act on the box's contents as
                ' focus leaves.
                validateControlsClassObject.UpDownControlLeave(nudFBNoOfBreath, nudFBNoOfBreath.DecimalPlaces, nudFBNoOfBreath.Minimum)
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Also called directly from the KeyUp handler, so it can run for one edit both from the key
    ''' and from the control's own event; each run writes the same value and raises SendChangeEvent.
    ''' </summary>
    Private Sub nudFBNoOfBreath_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFBNoOfBreath.ValueChanged
        Try
            If Not initialized Then
                If (PresenterObject IsNot Nothing) Then
                    If (PresenterObject.FullBreathInterface IsNot Nothing) Then
                        ' Stops at the first null link: the presenter and FullBreathInterface are
                        ' tested, but the GraphSettings chain below them is not.
                        validateControlsClassObject.UpDownConfigure(nudFBNoOfBreath, nudFBNoOfBreath.Minimum, nudFBNoOfBreath.Maximum)
                        ' CInt rounds the Decimal to the nearest integer with ties to even, so 2.5
                        ' stores 2 and 3.5 stores 4; a value outside the Int32 range raises
                        ' OverflowException, which the last catch logs and rethrows.
                        PresenterObject.FullBreathInterface.GraphSettings.TrendGraphSetting.NoOfBreath.Value = CInt(nudFBNoOfBreath.Value)
                    End If
                End If
                ' Raised after the breath count has been stored, so anything reacting to the event
                ' reads the new value.
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#Region "Leak Test"
    'Handling events only for LEAK TEST tab

    Private Sub nudLTComplianceValue_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudLTComplianceValue.Enter
        Try
            ' Same text selection as the full-breath count box, again without an initialized
            ' check.
            Me.nudLTComplianceValue.Select(0, Len(Me.nudLTComplianceValue.Value))
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    Private Sub nudLTComplianceValue_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudLTComplianceValue.KeyUp
        Try
            If Not initialized Then
                ' Same split as the breath count: only values below Maximum are pushed through
                ' ValueChanged early.
                If Me.nudLTComplianceValue.Value < Me.nudLTComplianceValue.Maximum Then
                    nudLTComplianceValue_ValueChanged(Nothing, Nothing)
                Else
                    nudLTComplianceValue_Enter(Me.nudLTComplianceValue, New System.EventArgs)
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub nudLTComplianceValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudLTComplianceValue.Leave
        Try
            If Not initialized Then
                ' Uses this box's DecimalPlaces, so a compliance value with fractional digits is
                ' passed through with that precision.
                validateControlsClassObject.UpDownControlLeave(nudLTComplianceValue, nudLTComplianceValue.DecimalPlaces, nudLTComplianceValue.Minimum)
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    Private Sub nudLTComplianceValue_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudLTComplianceValue.ValueChanged
        Try
            If Not initialized Then
                If (PresenterObject IsNot Nothing) Then
                    ' Only the presenter and LeakTestInterface are checked for Nothing; the
                    ' TestSettings path below them is used as is.
                    If (PresenterObject.LeakTestInterface IsNot Nothing) Then
                        validateControlsClassObject.UpDownConfigure(nudLTComplianceValue, nudLTComplianceValue.Minimum, nudLTComplianceValue.Maximum)
                        ' CDbl widens the Decimal to a Double, so the stored compliance may differ
                        ' from the displayed value in its last binary digits.
                        PresenterObject.LeakTestInterface.TestSettings.DeviceSetting.Compliance.Value = CDbl(nudLTComplianceValue.Value)
                    End If
                End If
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#End Region

#Region " ComboBox Even Handlers "

#Region "Full Breath"
    'Handling events only for FULL BREATH tab

    Private Sub cboFBLimitsApply_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Has no Handles clause, so it only runs where a handler is attached with AddHandler.
        Try
            If (Not initialized) Then

                ' The items must be KeyValuePair(Of Int32, String), or CType throws
                ' InvalidCastException, which is logged and rethrown; if SelectedItem is Nothing
                ' the conversion gives the default pair with Key 0.
                keyValuePairObject = CType(cboFBLimitsApply.SelectedItem, KeyValuePair(Of Int32, String))
                If (PresenterObject IsNot Nothing) Then
                    If (PresenterObject.FullBreathInterface IsNot Nothing) Then
                        ' The integer key is stored as text, so Key 3 becomes "3"; the String part
                        ' of the pair is only display text and is not stored.
                        PresenterObject.FullBreathInterface.ParameterSetting.LimitsApply.Value = CStr(keyValuePairObject.Key)
                    End If
                End If

                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#End Region

#Region " Checklist Box Event Handlers "

#Region "Leak Test"
    'Handling events only for LEAK TEST tab

    Private Sub chkLTListBoxPressurePort_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles chkLTListBoxPressurePort.ItemCheck
        Try
            ' ItemCheck fires before the check state changes, so NewValue is tested rather than
            ' the list; unchecking is ignored here. And evaluates both sides, which is harmless
            ' because neither has side effects.
            If ((e.NewValue = CheckState.Checked) And (Not initialized)) Then
                If (PresenterObject IsNot Nothing) Then
                    ' The presenter gets the whole list so it can clear the previously checked
                    ' item and keep exactly one checked.
                    PresenterObject.SingleItemChecked(chkLTListBoxPressurePort)
                End If
                ' This handler is where the pressure-port change is reported; the
                ' SelectedIndexChanged handler stores the port but raises no event.
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub chkLTListBoxPressurePort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkLTListBoxPressurePort.KeyDown
        ' Space would toggle the focused item's check, so it is swallowed to keep the one-checked
        ' rule and allow changes only by mouse.
        If e.KeyValue.Equals(Keys.Space) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkLTListBoxPressurePort_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkLTListBoxPressurePort.MouseDoubleClick
        Try
            If Not initialized Then
                ' Restores a check when none is left; SetItemChecked raises ItemCheck, which then
                ' calls SingleItemChecked and SendChangeEvent.
                If chkLTListBoxPressurePort.CheckedItems.Count = 0 Then
                    ' Relies on SelectedIndex being a valid item; with no selection, -1 makes
                    ' SetItemChecked throw, and the exception is logged and rethrown.
                    chkLTListBoxPressurePort.SetItemChecked(chkLTListBoxPressurePort.SelectedIndex, True)
                End If
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub chkLTListBoxPressurePort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLTListBoxPressurePort.SelectedIndexChanged
        Try
            If (Not initialized) Then
                ' prevent unchecking of last selected item
                If chkLTListBoxPressurePort.CheckedItems.Count = 0 Then
                    ' Re-checking here raises ItemCheck, so the change event comes from that
                    ' handler and not from this method.
                    chkLTListBoxPressurePort.SetItemChecked(chkLTListBoxPressurePort.SelectedIndex, True)
                End If

                ' The selected item, not the checked one, supplies the key; after
                ' SingleItemChecked they normally coincide, but the stored port follows the
                ' selection.
                keyValuePairObject = CType(chkLTListBoxPressurePort.SelectedItem, KeyValuePair(Of Int32, String))
                If (PresenterObject IsNot Nothing) Then
                    If (PresenterObject.Preference IsNot Nothing) Then
                        ' CByte requires a key from 0 to 255, so Key 2 stores 2, and a key outside
                        ' that range raises OverflowException, which is logged and rethrown.
                        PresenterObject.Preference.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = CByte(keyValuePairObject.Key)
                    End If
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region

#Region "Full Breath"
    'Handling events only for FULL BREATH tab

    Private Sub chkFBListBoxPressurePort_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles chkFBListBoxPressurePort.ItemCheck
        Try
            ' Only the check is handled for this list; no pressure-port value for the full-breath
            ' tab is stored here.
            If ((e.NewValue = CheckState.Checked) And (Not initialized)) Then
                If (PresenterObject IsNot Nothing) Then
                    PresenterObject.SingleItemChecked(chkFBListBoxPressurePort)
                End If
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The chosen detection mode is not written to settings here; only the single-check rule and
    ''' the change event apply.
    ''' </summary>
    Private Sub chkFBListBoxBreathDetectionMode_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles chkFBListBoxBreathDetectionMode.ItemCheck
        Try
            If ((e.NewValue = CheckState.Checked) And (Not initialized)) Then
                ' Before setting a new checked item, make sure that SingleItemChecked sets the old item
                ' checked state to unchecked if necessary.
                If (PresenterObject IsNot Nothing) Then
                    PresenterObject.SingleItemChecked(chkFBListBoxBreathDetectionMode)
                End If
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub chkFBVTMZeroingMode_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles chkFBVTMZeroingMode.ItemCheck
        Try
            If ((e.NewValue = CheckState.Checked) And (Not initialized)) Then
                ' Before setting a new checked item, make sure that SingleItemChecked sets the old item
                ' checked state to unchecked if necessary.
                If (PresenterObject IsNot Nothing) Then
                    PresenterObject.SingleItemChecked(chkFBVTMZeroingMode)
                End If
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same Space suppression as the leak-test port list, keeping zeroing mode changes mouse-only.
    ''' </summary>
    Private Sub chkFBVTMZeroingMode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkFBVTMZeroingMode.KeyDown
        If e.KeyValue.Equals(Keys.Space) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkFBVTMZeroingMode_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFBVTMZeroingMode.MouseDoubleClick
        Try
            If Not initialized Then
                ' Guarantees one zeroing mode stays checked after a double-click; the re-check
                ' passes through ItemCheck, which reports the change.
                If chkFBVTMZeroingMode.CheckedItems.Count = 0 Then
                    chkFBVTMZeroingMode.SetItemChecked(chkFBVTMZeroingMode.SelectedIndex, True)
                End If
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub chkFBVTMZeroingMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFBVTMZeroingMode.SelectedIndexChanged
        Try
            If (Not initialized) Then
                ' prevent unchecking of last selected item
                If chkFBVTMZeroingMode.CheckedItems.Count = 0 Then
                    ' The same last-item guard as the pressure port; the re-check raises
                    ' ItemCheck, which raises SendChangeEvent.
                    chkFBVTMZeroingMode.SetItemChecked(chkFBVTMZeroingMode.SelectedIndex, True)
                End If

                ' The cast from the list item follows the same rules as for the other lists: a
                ' wrong item type throws, and a missing item gives Key 0.
                keyValuePairObject = CType(chkFBVTMZeroingMode.SelectedItem, KeyValuePair(Of Int32, String))
                If (PresenterObject IsNot Nothing) Then
                    If (PresenterObject.Preference IsNot Nothing) Then
                        ' Written to the mobile settings branch of the preferences, unlike the
                        ' pressure port, which goes to the VTPlus branch; CByte limits the key to
                        ' 0 through 255.
                        PresenterObject.Preference.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue = CByte(keyValuePairObject.Key)
                    End If
                End If
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This list has no SelectedIndexChanged handler here, so checking an item raises the change
    ''' event but stores no zero mode value.
    ''' </summary>
    Private Sub chkFBVTZeroMode_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles chkFBVTZeroMode.ItemCheck
        Try
            If ((e.NewValue = CheckState.Checked) And (Not initialized)) Then
                ' Before setting a new checked item, make sure that SingleItemChecked sets the old item
                ' checked state to unchecked if necessary.
                If (PresenterObject IsNot Nothing) Then
                    PresenterObject.SingleItemChecked(chkFBVTZeroMode)
                End If
                SendChangeEvent()
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Suppresses Space so the keyboard cannot toggle a zero mode item or leave none checked.
    ''' </summary>
    Private Sub chkFBVTZeroMode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkFBVTZeroMode.KeyDown
        If e.KeyValue.Equals(Keys.Space) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkFBVTZeroMode_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFBVTZeroMode.MouseDoubleClick
        Try
            If Not initialized Then
                ' Applies only when every item has been unchecked; with one already checked, a
                ' double-click leaves the list as it is.
                If chkFBVTZeroMode.CheckedItems.Count = 0 Then
                    chkFBVTZeroMode.SetItemChecked(chkFBVTZeroMode.SelectedIndex, True)
                End If
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#End Region

End Class
