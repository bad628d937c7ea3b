' Test and device settings for the setup control's view contract. The presenter pushes captions,
' list items, numeric ranges and selections into group boxes, labels, checked list boxes, a slider
' and a numeric up-down through these properties and methods, and reads the user's choices back.
' Most Load methods fill a checked list box one item at a time, showing each item's Value and
' keying it by Key. The Set...Selected loops then match an integer against those keys, and the
' ...Selected getters return the first checked item. The trend-seconds handler runs the other way:
' it cleans the input, has the presenter update and validate, then raises the change event.
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports Common
Imports PlugInPresenter

Partial Public Class CustomSetupView
    Inherits UserControl
    Implements AnsurTypeLib.ICustomControl, AnsurTypeLib.IDialog, PlugInPresenter.ICustomSetupView


    ''' <summary>
    ''' Acts only while initialized is False; otherwise the edit is ignored entirely and no change
    ''' event is sent. Presenter work also needs PresenterObject to be set, but SendChangeEvent runs
    ''' whenever initialized is False, even with no presenter.
    ''' </summary>
    Private Sub txtFBTrendSecondsValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFBTrendSecondsValue.TextChanged
        Try
            If Not initialized Then
                If Not PresenterObject Is Nothing Then
                    ' IsNumeric is False for empty text, so clearing the box also resets it to 0.
                    ' Assigning Text from inside TextChanged raises this handler again when the
                    ' text differs. The nested call sees "0", passes both checks, and runs the
                    ' presenter calls and SendChangeEvent. The outer call then carries on and runs
                    ' them a second time.
                    If Not IsNumeric(txtFBTrendSecondsValue.Text) Then
                        txtFBTrendSecondsValue.Text = 0
                    End If
                    ' Reached with numeric text. For example, "-5" gives CDbl of -5, which is
                    ' below 0, so the text becomes "0" and the handler re-enters as above. "12.5"
                    ' passes unchanged.
                    If CDbl(txtFBTrendSecondsValue.Text) < 0 Then
                        txtFBTrendSecondsValue.Text = 0
                    End If
                    If PresenterObject IsNot Nothing Then
                        ' Must run before the flag below is read, because TrendTimeMessage is
                        ' copied from the TrendTimeUpdating state as this call leaves it.
                        PresenterObject.UpdateTrendSecondsValue()

                        ' Copies TrendTimeUpdating into TrendTimeMessage, so the two are equal
                        ' after this block. ValidateTrendTimer is called only after the flag is
                        ' set, so it sees the fresh value.
                        If PresenterObject.TrendTimeUpdating Then
                            PresenterObject.TrendTimeMessage = True
                        Else
                            PresenterObject.TrendTimeMessage = False
                        End If

                        PresenterObject.ValidateTrendTimer()
                    End If
                End If

                SendChangeEvent()
            End If

        Catch ex As GasFlowAnalyzerException
            ' Each of the three catch branches does the same thing: it logs only the stack trace
            ' with a fixed message, then uses a bare Throw so the original exception and its stack
            ' reach whoever raised the event.
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    Public Property FBTestSettingVisible() As Boolean Implements ICustomSetupView.FBTestSettingVisible
        Get
            Return gbFBTestSettings.Visible
        End Get
        Set(ByVal value As Boolean)
            ' BringToFront runs only when showing, so the group box is raised above overlapping
            ' siblings in z-order each time it becomes visible. Hiding it leaves the z-order as it
            ' was.
            gbFBTestSettings.Visible = value
            If value = True Then
                gbFBTestSettings.BringToFront()
            End If
        End Set
    End Property

    Public Property FBTestSettingLabel() As String Implements ICustomSetupView.FBTestSettingLabel
        Get
            Return gbFBTestSettings.Text
        End Get
        Set(ByVal value As String)
            gbFBTestSettings.Text = value
        End Set
    End Property

    Public Property FBExecutionTimeLabel() As String Implements ICustomSetupView.FBExecutionTimeLabel
        Get
            Return gbFBTestExecution.Text
        End Get
        Set(ByVal value As String)
            gbFBTestExecution.Text = value
        End Set
    End Property

    Public Property FBTestDurationLabel() As String Implements ICustomSetupView.FBTestDurationLabel
        Get
            Return lblFBTestDuration.Text
        End Get
        Set(ByVal value As String)
            lblFBTestDuration.Text = value
        End Set
    End Property

    Public Property FBTestExecutionHours() As String Implements ICustomSetupView.FBTestExecutionHours
        Get
            Return txtFBTestExecutionHours.Text
        End Get
        Set(ByVal value As String)
            txtFBTestExecutionHours.Text = value
        End Set
    End Property

    Public Property FBTestExecutionHoursLabel() As String Implements ICustomSetupView.FBTestExecutionHoursLabel
        Get
            Return lblFBTestExecutionHours.Text
        End Get
        Set(ByVal value As String)
            lblFBTestExecutionHours.Text = value
        End Set
    End Property


    Public Property FBTestExecutionMinute() As String Implements ICustomSetupView.FBTestExecutionMinute
        Get
            Return txtFBTestExecutionMinutes.Text
        End Get
        Set(ByVal value As String)
            txtFBTestExecutionMinutes.Text = value
        End Set
    End Property

    Public Property FBTestExecutionMinuteLabel() As String Implements ICustomSetupView.FBTestExecutionMinuteLabel
        Get
            Return lblFBTestExecutionMinutes.Text
        End Get
        Set(ByVal value As String)
            lblFBTestExecutionMinutes.Text = value
        End Set
    End Property


    Public Property FBTestExecutionSeconds() As String Implements ICustomSetupView.FBTestExecutionSeconds
        Get
            Return txtFBTestExecutionSeconds.Text
        End Get
        Set(ByVal value As String)
            txtFBTestExecutionSeconds.Text = value
        End Set
    End Property

    Public Property FBTestExecutionSecondsLabel() As String Implements ICustomSetupView.FBTestExecutionSecondsLabel
        Get
            Return lblFBTestExecutionSeconds.Text
        End Get
        Set(ByVal value As String)
            lblFBTestExecutionSeconds.Text = value
        End Set
    End Property

    Public Property FBIndefiniteLabel() As String Implements ICustomSetupView.FBIndefiniteLabel
        Get
            Return chkFBIndefinite.Text
        End Get
        Set(ByVal value As String)
            chkFBIndefinite.Text = value
        End Set
    End Property


    Public Property FBVT305FlowPortLabel() As String Implements ICustomSetupView.FBVT305FlowPortLabel
        Get
            Return lblVT305FlowPort.Text
        End Get
        Set(ByVal value As String)
            lblVT305FlowPort.Text = value
        End Set
    End Property


    Public Property FBVT305TidalVolumeLabel() As String Implements ICustomSetupView.FBVT305TidalVolumeLabel
        Get
            Return lblVT305TidalVolumeLabel.Text
        End Get
        Set(ByVal value As String)
            lblVT305TidalVolumeLabel.Text = value
        End Set
    End Property

    Public Property FBVT305ZeroModeLabel() As String Implements ICustomSetupView.FBVT305ZeroModeLabel
        Get
            Return lblVT305ZeroingModeLabel.Text
        End Get
        Set(ByVal value As String)
            lblVT305ZeroingModeLabel.Text = value
        End Set
    End Property

    Public Property VT305LTPressurePortLabel() As String Implements ICustomSetupView.VT305LTPressurePortLabel
        Get
            Return lblVt305LTPressurePort.Text
        End Get
        Set(ByVal value As String)
            lblVt305LTPressurePort.Text = value
        End Set
    End Property

    Public Property FBIndefiniteChecked() As Boolean Implements ICustomSetupView.FBIndefiniteChecked
        Get
            Return chkFBIndefinite.Checked
        End Get
        Set(ByVal value As Boolean)
            chkFBIndefinite.Checked = value
        End Set
    End Property

    Public Property FBSliderValue() As String Implements ICustomSetupView.FBSliderValue
        Get
            ' The String property is backed by the slider's numeric Value, so VB converts
            ' implicitly both ways. Text that is not a number fails the conversion on set, and a
            ' number outside the slider's range is rejected by the control.
            Return tblFBExecitionSlider.Value
        End Get
        Set(ByVal value As String)
            tblFBExecitionSlider.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Only the hour, minute and second boxes, their labels and the slider follow the enabled
    ''' argument. The snapshot combo boxes ignore it and follow their own check boxes and the
    ''' indefinite check box.
    ''' </summary>
    Public Sub FBTestExecutionEnable(ByVal enabled As Boolean) Implements ICustomSetupView.FBTestExecutionEnable
        Try
            txtFBTestExecutionHours.Enabled = enabled
            txtFBTestExecutionMinutes.Enabled = enabled
            txtFBTestExecutionSeconds.Enabled = enabled
            lblFBTestExecutionHours.Enabled = enabled
            lblFBTestExecutionMinutes.Enabled = enabled
            lblFBTestExecutionSeconds.Enabled = enabled
            ' Snapshot combo rule: with its check box cleared the combo is always disabled. With
            ' it checked, the combo is enabled only when chkFBIndefinite is not checked. For
            ' example, snapshot on and indefinite on gives a disabled combo; snapshot on and
            ' indefinite off gives an enabled one.
            If Not chkFBAutomaticSnapShot.Checked Then
                cboFBAutomaticSnapshot.Enabled = chkFBAutomaticSnapShot.Checked
            Else
                cboFBAutomaticSnapshot.Enabled = Not chkFBIndefinite.Checked
            End If


            ' The second snapshot combo is adjusted only for the test whose id equals
            ' ContinuosFlowTestId, using the same rule and the same indefinite check box. For any
            ' other test its state is left untouched.
            If testId = Common.PlugInConstants.ContinuosFlowTestId Then
                If chkLTAutomaticSnapShot.Checked = False Then
                    cboLTAutomaticSnapshot.Enabled = chkLTAutomaticSnapShot.Checked
                Else
                    cboLTAutomaticSnapshot.Enabled = Not chkFBIndefinite.Checked
                End If
            End If


            tblFBExecitionSlider.Enabled = enabled
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    Public Property FBDeviceSettingLabel() As String Implements ICustomSetupView.FBDeviceSettingLabel
        Get
            Return gbFBDeviceSetting.Text
        End Get
        Set(ByVal value As String)
            gbFBDeviceSetting.Text = "VT Plus/Mobile"
        End Set
    End Property

    Public Property FBPressurePortLabel() As String Implements ICustomSetupView.FBPressurePortLabel
        Get
            Return lblFBPressurePort.Text
        End Get
        Set(ByVal value As String)
            lblFBPressurePort.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The members are reassigned on every call, which is harmless. Each item is expected to expose
    ''' Key and Value members, for example a key/value pair. The second argument of Items.Add sets
    ''' the item's check state, so enabled=True adds it already checked. Nothing removes existing
    ''' items, so loading the same item twice lists it twice.
    ''' </summary>
    Public Sub LoadFBPressurePortItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements ICustomSetupView.LoadFBPressurePortItem
        Try
            chkFBListBoxPressurePort.DisplayMember = "Value"
            chkFBListBoxPressurePort.ValueMember = "Key"
            chkFBListBoxPressurePort.Items.Add(listItem, enabled)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LoadFBPressurePortItem, filling the second pressure-port list. Items
    ''' accumulate, and the enabled argument becomes the initial check state.
    ''' </summary>
    Public Sub LoadVT305FBPressurePortItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements ICustomSetupView.LoadVT305FBPressurePortItem
        Try
            chkFBVT305PressurePort.DisplayMember = "Value"
            chkFBVT305PressurePort.ValueMember = "Key"
            chkFBVT305PressurePort.Items.Add(listItem, enabled)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    Public Property FBFlowPortLabel() As String Implements ICustomSetupView.FBFlowPortLabel
        Get
            Return lblFBFlowPort.Text
        End Get
        Set(ByVal value As String)
            lblFBFlowPort.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the flow-port list the same way. SetFBFlowPortSelected and FBFlowPortSelected later
    ''' work against the items added here.
    ''' </summary>
    Public Sub LoadFBFlowPortItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements ICustomSetupView.LoadFBFlowPortItem
        Try
            chkFBListBoxFlowPort.DisplayMember = "Value"
            chkFBListBoxFlowPort.ValueMember = "Key"
            chkFBListBoxFlowPort.Items.Add(listItem, enabled)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the list loaders, this writes a single string into a label with a "- " prefix. Each
    ''' call replaces the previous text rather than adding to it; for example, "A" shows as "- A".
    ''' </summary>
    Public Sub LoadFBVT305FlowPortItem(ByVal listItem As String, ByVal enabled As Boolean) Implements ICustomSetupView.LoadFBVT305FlowPortItem
        Try
            lblVT305FlowPortSensor.Text = "- " + listItem
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The getter reads check state and returns the lowest-index checked item, or Nothing when none
    ''' is checked. The setter only moves the highlighted selection and does not check anything.
    ''' Setting a value therefore does not by itself change what the getter returns.
    ''' </summary>
    Public Property FBFlowPortSelected() As Object Implements ICustomSetupView.FBFlowPortSelected
        Get
            If chkFBListBoxFlowPort.CheckedItems.Count > 0 Then
                Return chkFBListBoxFlowPort.CheckedItems(0)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Object)
            chkFBListBoxFlowPort.SelectedItem = value
        End Set
    End Property

    Public Property FBPlusBreathDetectionModeLabel() As String Implements PlugInPresenter.ICustomSetupView.FBPlusBreathDetectionModeLabel
        Get
            Return lblFBBreathDetectionMode.Text
        End Get
        Set(ByVal value As String)
            lblFBBreathDetectionMode.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the breath-detection-mode list. SetFBPlusBreathDetectionModeSelected later matches its
    ''' integer against each item's Key, so keys must be comparable to an Integer.
    ''' </summary>
    Public Sub LoadFBPlusBreathDetectionModeItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LoadFBPlusBreathDetectionModeItem
        Try
            chkFBListBoxBreathDetectionMode.DisplayMember = "Value"
            chkFBListBoxBreathDetectionMode.ValueMember = "Key"
            chkFBListBoxBreathDetectionMode.Items.Add(listItem, enabled)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    Public Property FBBreathDetectThresholdLabel() As String Implements PlugInPresenter.ICustomSetupView.FBBreathDetectThresholdLabel
        Get
            Return lblFBBreathDetectThreshold.Text
        End Get
        Set(ByVal value As String)
            lblFBBreathDetectThreshold.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The up-down stores a Decimal, so values convert between Double and Decimal. Setting a value
    ''' outside Minimum..Maximum is rejected by the control. The presenter should therefore set the
    ''' minimum, maximum and decimal places before the value.
    ''' </summary>
    Public Property FBBreathDetectThresholdValue() As Double Implements PlugInPresenter.ICustomSetupView.FBBreathDetectThresholdValue
        Get
            Return nudFBBreathDetectThreshold.Value
        End Get
        Set(ByVal value As Double)
            nudFBBreathDetectThreshold.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the zero-mode checked list the same way as the other loaders. The second argument
    ''' becomes the item's initial check state.
    ''' </summary>
    Public Sub LoadFBPlusZeroModeItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LoadFBPlusZeroModeItem
        Try
            chkFBVTZeroMode.DisplayMember = "Value"
            chkFBVTZeroMode.ValueMember = "Key"
            chkFBVTZeroMode.Items.Add(listItem, enabled)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes one string into a label with a "- " prefix. Each call replaces the earlier text.
    ''' </summary>
    Public Sub LoadFBVT305ZeroModeItem(ByVal listItem As String, ByVal enabled As Boolean) Implements ICustomSetupView.LoadFBVT305ZeroModeItem
        Try
            lblVT305ZeroingMode.Text = "- " + listItem
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    Public Property FBBreathDetectThresholdMaximumValue() As Double Implements PlugInPresenter.ICustomSetupView.FBBreathDetectThresholdMaximumValue
        Get
            Return nudFBBreathDetectThreshold.Maximum
        End Get
        Set(ByVal value As Double)
            ' Raising Minimum above, or lowering Maximum below, the current value makes the
            ' up-down pull the value into the new range, so this can change
            ' FBBreathDetectThresholdValue without a direct set.
            nudFBBreathDetectThreshold.Maximum = value
        End Set
    End Property

    Public Property FBBreathDetectThresholdMinimumValue() As Double Implements PlugInPresenter.ICustomSetupView.FBBreathDetectThresholdMinimumValue
        Get
            Return nudFBBreathDetectThreshold.Minimum
        End Get
        Set(ByVal value As Double)
            nudFBBreathDetectThreshold.Minimum = value
        End Set
    End Property

    Public Property FBBreathDetectThresholdDecimalValue() As Double Implements PlugInPresenter.ICustomSetupView.FBBreathDetectThresholdDecimalValue
        Get
            Return nudFBBreathDetectThreshold.DecimalPlaces
        End Get
        Set(ByVal value As Double)
            ' CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4. The getter widens the
            ' stored Integer back to Double, so a set of 2.5 reads back as 2.
            nudFBBreathDetectThreshold.DecimalPlaces = CInt(value)
        End Set
    End Property

    Public Property FBBreathDetectThresholdIncrement() As Double Implements PlugInPresenter.ICustomSetupView.FBBreathDetectThresholdIncrement
        Get
            Return nudFBBreathDetectThreshold.Increment
        End Get
        Set(ByVal value As Double)
            ' Step used by the up and down arrows. It converts from Double to the control's
            ' Decimal like the other threshold properties.
            nudFBBreathDetectThreshold.Increment = value
        End Set
    End Property

    ''' <summary>
    ''' Scans items in order and compares each one's key through late binding, so an item without a
    ''' key member throws, and that is logged and rethrown. Only the first match is checked and
    ''' selected. With no match nothing changes and no error is raised.
    ''' </summary>
    Public Sub SetFBPlusBreathDetectionModeSelected(ByVal selectedValue As Integer) Implements PlugInPresenter.ICustomSetupView.SetFBPlusBreathDetectionModeSelected
        Try
            Dim i As Integer
            For i = 0 To chkFBListBoxBreathDetectionMode.Items.Count - 1
                If chkFBListBoxBreathDetectionMode.Items(i).key = selectedValue Then
                    ' Other items are not unchecked. If key 1 was checked at load and this is
                    ' called with 3, both stay checked, and FBPlusBreathDetectionModeSelected
                    ' returns the lowest-index one, key 1.
                    chkFBListBoxBreathDetectionMode.SetItemChecked(i, True)
                    chkFBListBoxBreathDetectionMode.SelectedItem = chkFBListBoxBreathDetectionMode.Items(i)
                    Exit For
                End If
            Next
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    Public Property FBPlusBreathDetectionModeSelected() As Object Implements PlugInPresenter.ICustomSetupView.FBPlusBreathDetectionModeSelected
        Get
            ' Returns the first checked item, not the highlighted SelectedItem. It returns Nothing
            ' when no item is checked.
            If chkFBListBoxBreathDetectionMode.CheckedItems.Count > 0 Then
                Return chkFBListBoxBreathDetectionMode.CheckedItems(0)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Object)
            chkFBListBoxBreathDetectionMode.SelectedItem = value
        End Set
    End Property

    ''' <summary>
    ''' Same first-match scan as SetFBPlusBreathDetectionModeSelected, on the flow-port list.
    ''' Earlier checks stay in place, and FBFlowPortSelected returns the lowest-index checked item.
    ''' </summary>
    Public Sub SetFBFlowPortSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetFBFlowPortSelected
        Try
            Dim i As Integer
            For i = 0 To chkFBListBoxFlowPort.Items.Count - 1
                If chkFBListBoxFlowPort.Items(i).key = selectedValue Then
                    chkFBListBoxFlowPort.SetItemChecked(i, True)
                    chkFBListBoxFlowPort.SelectedItem = chkFBListBoxFlowPort.Items(i)
                    Exit For
                End If
            Next
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    Public Sub SetFBVT305FlowPortSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetFBVT305FlowPortSelected
        Try
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same first-match scan on the pressure-port list, over the items added by
    ''' LoadFBPressurePortItem. A value with no matching key leaves the list unchanged.
    ''' </summary>
    Public Sub SetFBPressurePortSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetFBPressurePortSelected

        Try
            Dim i As Integer
            For i = 0 To chkFBListBoxPressurePort.Items.Count - 1
                If chkFBListBoxPressurePort.Items(i).key = selectedValue Then
                    ' SetItemChecked changes the check state, which is what a checked-items read
                    ' sees. Assigning SelectedItem afterwards only moves the highlight to the same
                    ' item.
                    chkFBListBoxPressurePort.SetItemChecked(i, True)
                    chkFBListBoxPressurePort.SelectedItem = chkFBListBoxPressurePort.Items(i)
                    Exit For
                End If
            Next
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

End Class
