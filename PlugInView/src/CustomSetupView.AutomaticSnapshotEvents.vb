' Event handlers for the custom setup view's flow-port list and automatic-snapshot controls copy
' the user's choice into the presenter's settings objects and then signal the change. Each handler
' does nothing while `initialized` is True, so values set in code during setup are not written
' back. Null checks on PresenterObject and its interfaces let one handler serve whichever test
' interface exists, and the leak-test controls fall back to the continuous-flow interface. Every
' handler logs the stack trace and rethrows.
Imports PlugInPresenter
Imports Common
Imports AnsurTypeLib
Imports DeviceAccess

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomSetupView

#Region "Members"

#End Region

#Region "Properties"

#End Region

#Region "Methods"

    #Region "ListBox Events"

    ''' <summary>
    ''' Occurs when the flow port is changed.
    ''' </summary>
    Private Sub chkVT305FBListBoxFlowPort_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkVT305FBListBoxFlowPort.SelectedIndexChanged
        Try
            If (Not initialized) Then
                ' If the user unchecks the last checked port, the selected item is checked again,
                ' so at least one flow port stays checked.
                If chkVT305FBListBoxFlowPort.CheckedItems.Count = 0 Then
                    chkVT305FBListBoxFlowPort.SetItemChecked(chkVT305FBListBoxFlowPort.SelectedIndex, True)
                End If
                ' The list items are KeyValuePair(Of Int32, String) entries, and only the integer
                ' key is stored as the VT305 flow port value.
                keyValuePairObject = CType(chkVT305FBListBoxFlowPort.SelectedItem, KeyValuePair(Of Int32, String))
                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.Preference Is Nothing Then
                        PresenterObject.Preference.VentilatorTestSettingsField.VT305.FlowPort.SetValue = keyValuePairObject.Key
                        ' While a file is loading, the flow port value is still stored, but the
                        ' presenter is not told that it changed.
                        If Not loadingFromFile Then
                            PresenterObject.FlowPortChanged()
                        End If
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            ' The three catch blocks act the same way: each logs the stack trace and uses a bare
            ' Throw, which rethrows and keeps the original stack.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

    #Region "Checkbox events"

    Private Sub chkFBAutomaticSnapShot_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles chkFBAutomaticSnapShot.ControlAdded

    End Sub

    #End Region

    #Region "Combobox events"

    ''' <summary>
    ''' Occurs when the full breath automatic snap shot combobox selected value changed
    ''' </summary>
    Private Sub cboFBAutomaticSnapshot_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFBAutomaticSnapshot.SelectedIndexChanged
        Try
            If Not initialized Then
                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.FullBreathInterface Is Nothing Then
                        ' SelectedItem is typed Object, so `.key` is late-bound and reads the key
                        ' of the selected entry at run time.
                        PresenterObject.FullBreathInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value = cboFBAutomaticSnapshot.SelectedItem.key
                        SendChangeEvent()
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    #End Region

    #Region "Combobox events"

    Private Sub chkLTAutomaticSnapShot_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLTAutomaticSnapShot.CheckedChanged
        Try
            If Not initialized Then
                ' For the continuous-flow test, the full-breath indefinite checkbox gates the
                ' combo box instead of the leak-test one. For example, if the box is checked and
                ' indefinite is also checked, the combo box is disabled.
                If testId = Common.PlugInConstants.ContinuosFlowTestId Then
                    cboLTAutomaticSnapshot.Enabled = chkLTAutomaticSnapShot.Checked And Not chkFBIndefinite.Checked
                Else
                    cboLTAutomaticSnapshot.Enabled = chkLTAutomaticSnapShot.Checked And Not chkLTIndefinite.Checked
                End If
                ' The leak-test interface takes priority. The continuous-flow interface is updated
                ' only when LeakTestInterface is Nothing.
                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.LeakTestInterface Is Nothing Then
                        PresenterObject.LeakTestInterface.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable = chkLTAutomaticSnapShot.Checked
                    ElseIf Not PresenterObject.ContinuousFlowTestInterface Is Nothing Then
                        PresenterObject.ContinuousFlowTestInterface.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable = chkLTAutomaticSnapShot.Checked
                    End If
                End If
                ' This handler signals a change even when no presenter interface received the
                ' value. The combo box handlers below signal only after storing a value.
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Occurs when the leak test automatic snap shot combobox selected value changed
    ''' </summary>
    Private Sub cboLTAutomaticSnapshot_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLTAutomaticSnapshot.SelectedIndexChanged
        Try
            If Not initialized Then
                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.LeakTestInterface Is Nothing Then
                        ' As with the checkbox above, the leak-test interface takes priority, so
                        ' the same combo box drives the continuous-flow settings only when no
                        ' leak-test interface exists.
                        PresenterObject.LeakTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value = cboLTAutomaticSnapshot.SelectedItem.key
                        SendChangeEvent()
                    ElseIf Not PresenterObject.ContinuousFlowTestInterface Is Nothing Then
                        PresenterObject.ContinuousFlowTestInterface.GraphSettings.SnapShotSetting.SnapshotApply.Value = cboLTAutomaticSnapshot.SelectedItem.key
                        SendChangeEvent()
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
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
