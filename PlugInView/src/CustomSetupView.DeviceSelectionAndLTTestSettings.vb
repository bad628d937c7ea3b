' Implements the view side of the presenter's setup interface for two panels: the device selection
' groups for the VT Plus, Mobile and 305 devices, and the LT test settings. The presenter fills
' each checked list box by calling a Load method once per item, and each item exposes Key and
' Value members. It then marks one entry by passing its key to the matching Set...Selected method,
' which searches only the items already loaded; calling Set before Load finds nothing and leaves
' the list unchanged. Label and caption properties pass straight through to control text, while
' the enable members also adjust check state or dependent controls. Option Strict Off is what
' allows the late-bound .key lookups on items typed as Object and the implicit String-to-Integer
' conversion in the slider property.
Option Strict Off
Option Explicit On
Imports PlugInPresenter
Imports Common
Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements PlugInPresenter.ICustomSetupView, AnsurTypeLib.ICustomControl, AnsurTypeLib.IDialog

#Region "VT Mobile for DADS"
    ''' <summary>
    ''' Checks the VT305 pressure-port entry whose Key equals selectedValue and also makes it the
    ''' highlighted SelectedItem, which the other Set methods here do not do. Checking one entry
    ''' leaves the others' check state alone, and if no key matches, or the list is empty, nothing
    ''' changes.
    ''' </summary>
    Public Sub SetVT305FBPressurePortSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetVT305FBPressurePortSelected
        Try

            For index As Integer = 0 To Me.chkFBVT305PressurePort.Items.Count - 1
                ' Items are held as Object, so .key is resolved at run time by late binding,
                ' case-insensitively, against the Key member named as ValueMember. An item without
                ' such a member throws MissingMemberException here, and that exception is logged
                ' below. Example: with items keyed 0, 1 and 2 and selectedValue 1, the match is at
                ' index 1.
                If Me.chkFBVT305PressurePort.Items(index).key = selectedValue Then
                    ' SetItemChecked raises the list's ItemCheck event before the new state takes
                    ' effect.
                    Me.chkFBVT305PressurePort.SetItemChecked(index, True)
                    ' Setting SelectedItem changes SelectedIndex, which raises the
                    ' selection-change events, so any attached handler runs before this method
                    ' returns.
                    Me.chkFBVT305PressurePort.SelectedItem = Me.chkFBVT305PressurePort.Items(index)
                    ' Exit For stops at the first match, so with duplicate keys only the earliest
                    ' item is checked.
                    Exit For
                End If
            Next index

            'change the control's property...
        Catch ex As GasFlowAnalyzerException
            ' Only the stack trace is logged, not the exception message, and it is logged at
            ' Danger level.
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            ' A bare Throw rethrows the same exception with its original stack, so the presenter
            ' still sees where the failure started.
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            ' COMException is caught separately but handled identically. The three clauses are
            ' tried top to bottom and differ only in the type they match.
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            ' The general clause takes whatever the two narrower clauses did not, so any exception
            ' that escapes the method has been logged first.
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Checks the Plus zero-mode entry whose Key equals selectedValue. It does not move
    ''' SelectedItem, and earlier checks on other entries remain.
    ''' </summary>
    Public Sub SetFBPlusZeroModeSelected(ByVal selectedValue As Integer) Implements PlugInPresenter.ICustomSetupView.SetFBPlusZeroModeSelected
        'change the control's property...
        Try

            For index As Integer = 0 To Me.chkFBVTZeroMode.Items.Count - 1
                ' With Option Strict Off, the late-bound comparison converts both sides to a
                ' common type, so a Key of 2 held as another numeric type still equals
                ' selectedValue 2.
                If Me.chkFBVTZeroMode.Items(index).key = selectedValue Then
                    Me.chkFBVTZeroMode.SetItemChecked(index, True)
                    Exit For
                End If
            Next index

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    Public Sub SetFBVT305ZeroModeSelected(ByVal selectedValue As Integer) Implements PlugInPresenter.ICustomSetupView.SetFBVT305ZeroModeSelected
        Try

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    Public Property FBMobileTidalVolumeLabel() As String Implements PlugInPresenter.ICustomSetupView.FBMobileTidalVolumeLabel
        Get
            Return Me.lblFBVTMTidalVolume.Text
        End Get
        Set(ByVal Value As String)
            Me.lblFBVTMTidalVolume.Text = Value
        End Set
    End Property
    Public Property FBMobileZeroModeLabel() As String Implements PlugInPresenter.ICustomSetupView.FBMobileZeroModeLabel
        Get
            Return Me.lblFBVTMZeroMode.Text
        End Get
        Set(ByVal Value As String)
            Me.lblFBVTMZeroMode.Text = Value
        End Set
    End Property
    Public Property FBPlusTidalVolumeLabel() As String Implements PlugInPresenter.ICustomSetupView.FBPlusTidalVolumeLabel
        Get
            Return Me.lblFBVTTidalVolume.Text
        End Get
        Set(ByVal Value As String)
            Me.lblFBVTTidalVolume.Text = Value
        End Set
    End Property

    Public Property FBPlusZeroModeLabel() As String Implements PlugInPresenter.ICustomSetupView.FBPlusZeroModeLabel
        Get
            Return Me.lblFBVTZeroMode.Text
        End Get
        Set(ByVal Value As String)
            Me.lblFBVTZeroMode.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Appends one entry to the Mobile tidal-volume list. The enabled argument becomes the item's
    ''' initial checked state; it does not enable or disable the control.
    ''' </summary>
    Public Sub LoadFBMobileTidalVolumeItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LoadFBMobileTidalVolumeItem
        Try
            ' The display and value members are reassigned on every call. The list shows each
            ' item's Value text, and Key is what SetFBMobileTidalVolumeSelected compares later.
            Me.chkFBVTMTidalVolume.DisplayMember = "Value"
            Me.chkFBVTMTidalVolume.ValueMember = "Key"
            ' Items are appended in call order, so an item's index reflects its load order.
            ' Nothing here stops the same key from being added twice.
            Me.chkFBVTMTidalVolume.Items.Add(listItem, enabled)

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other Load methods, this one shows the VT305 tidal volume as label text instead
    ''' of adding it to a list. A second call replaces the text rather than adding to it.
    ''' </summary>
    Public Sub LoadFBVT305TidalVolumeItem(ByVal listItem As String, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LoadFBVT305TidalVolumeItem
        Try
            ' For example, "500" becomes "- 500". A Nothing listItem is concatenated as an empty
            ' string, which leaves just the dash and the space.
            Me.lblVT305TidalVolume.Text = "- " + listItem

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Appends one zero-mode entry to the Mobile list, checked when enabled is True. The item needs
    ''' Key and Value members so that it can be displayed and later found by
    ''' SetFBMobileZeroModeSelected.
    ''' </summary>
    Public Sub LoadFBMobileZeroModeItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LoadFBMobileZeroModeItem
        'change the control's property...
        Try
            Me.chkFBVTMZeroingMode.DisplayMember = "Value"
            Me.chkFBVTMZeroingMode.ValueMember = "Key"
            Me.chkFBVTMZeroingMode.Items.Add(listItem, enabled)

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same append pattern for the Plus tidal-volume list. The order of these calls fixes which
    ''' item sits at index 2, the default that FBPlusTidalEnable checks.
    ''' </summary>
    Public Sub LoadFBPlusTidalVolumeItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LoadFBPlusTidalVolumeItem
        Try
            Me.chkFBVTTidalVolume.DisplayMember = "Value"
            Me.chkFBVTTidalVolume.ValueMember = "Key"
            Me.chkFBVTTidalVolume.Items.Add(listItem, enabled)

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Checks the Mobile tidal-volume entry matching selectedValue. It must follow the
    ''' LoadFBMobileTidalVolumeItem calls, because only items already in the list are searched.
    ''' </summary>
    Public Sub SetFBMobileTidalVolumeSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetFBMobileTidalVolumeSelected
        'change the control's property...
        Try

            ' Because the upper bound is Items.Count - 1, the loop runs zero times on an empty
            ' list instead of failing.
            For index As Integer = 0 To Me.chkFBVTMTidalVolume.Items.Count - 1
                If Me.chkFBVTMTidalVolume.Items(index).key = selectedValue Then
                    Me.chkFBVTMTidalVolume.SetItemChecked(index, True)
                    Exit For
                End If
            Next index

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    Public Sub SetFBVT305TidalVolumeSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetFBVT305TidalVolumeSelected
        Try

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Checks the Mobile zero-mode entry matching selectedValue. An unmatched key leaves the list
    ''' untouched and raises nothing.
    ''' </summary>
    Public Sub SetFBMobileZeroModeSelected(ByVal selectedValue As Integer) Implements PlugInPresenter.ICustomSetupView.SetFBMobileZeroModeSelected
        'change the control's property...
        Try

            For index As Integer = 0 To Me.chkFBVTMZeroingMode.Items.Count - 1
                If Me.chkFBVTMZeroingMode.Items(index).key = selectedValue Then
                    Me.chkFBVTMZeroingMode.SetItemChecked(index, True)
                    Exit For
                End If
            Next index

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Checks the Plus tidal-volume entry matching selectedValue. Checking does not clear other
    ''' entries, so a later call with a different key leaves both entries checked.
    ''' </summary>
    Public Sub SetFBPlusTidalVolumeSelected(ByVal selectedValue As Integer) Implements PlugInPresenter.ICustomSetupView.SetFBPlusTidalVolumeSelected
        'change the control's property...
        Try

            For index As Integer = 0 To Me.chkFBVTTidalVolume.Items.Count - 1
                If Me.chkFBVTTidalVolume.Items(index).key = selectedValue Then
                    Me.chkFBVTTidalVolume.SetItemChecked(index, True)
                    Exit For
                End If
            Next index

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The getter reports only the list's Enabled state. The setter enables or disables the label
    ''' and the list together, then adjusts check state: disabling clears the first checked entry,
    ''' and enabling a loaded list that has nothing checked checks a default.
    ''' </summary>
    Public Property FBPlusTidalEnable() As Boolean Implements PlugInPresenter.ICustomSetupView.FBPlusTidalEnable
        Get
            Return Me.chkFBVTTidalVolume.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.lblFBVTTidalVolume.Enabled = Value
            Me.chkFBVTTidalVolume.Enabled = Value
            'change the control's property...
            If Value = False Then
                ' Testing CheckedItems.Count first avoids reading CheckedItems(0) when nothing is
                ' checked.
                If Me.chkFBVTTidalVolume.CheckedItems.Count > 0 Then
                    ' This loop finds the first checked item's position in Items by matching keys,
                    ' because SetItemChecked needs an index into Items, not into CheckedItems.
                    ' Example: with items keyed 0, 1 and 2 and key 2 checked, the match is i = 2
                    ' and that item is unchecked. Any later checked items stay checked.
                    For i As Integer = 0 To Me.chkFBVTTidalVolume.Items.Count - 1
                        If Me.chkFBVTTidalVolume.CheckedItems(0).key = Me.chkFBVTTidalVolume.Items(i).key Then
                            Me.chkFBVTTidalVolume.SetItemChecked(i, False)
                            ' Clearing SelectedItems also removes the highlight, so the disabled
                            ' list shows no selection.
                            Me.chkFBVTTidalVolume.SelectedItems.Clear()
                            Exit For
                        End If
                    Next i
                End If
            Else
                ' The Count > 0 test leaves a list that has not been loaded yet untouched.
                If Me.chkFBVTTidalVolume.Items.Count > 0 Then
                    If Me.chkFBVTTidalVolume.CheckedItems.Count = 0 Then
                        ' The default is the item at index 2, the third one added by
                        ' LoadFBPlusTidalVolumeItem. The load order therefore decides which value
                        ' is checked when the list is enabled with nothing checked.
                        Me.chkFBVTTidalVolume.SetItemChecked(2, True)
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The three group captions are plain pass-throughs to the group boxes' Text.
    ''' </summary>
    Public Property FBMobileGroupLabel() As String Implements PlugInPresenter.ICustomSetupView.FBMobileGroupLabel
        Get
            Return Me.gbFBVTMobile.Text
        End Get
        Set(ByVal Value As String)
            Me.gbFBVTMobile.Text = Value
        End Set
    End Property
    Public Property FBPlusGroupLabel() As String Implements PlugInPresenter.ICustomSetupView.FBPlusGroupLabel
        Get
            Return Me.gbFBVTPlus.Text
        End Get
        Set(ByVal Value As String)
            Me.gbFBVTPlus.Text = Value
        End Set
    End Property

    Public Property FB305GroupLabel() As String Implements ICustomSetupView.FB305GroupLabel
        Get
            Return Me.gbFBVT305.Text
        End Get
        Set(ByVal Value As String)
            Me.gbFBVT305.Text = Value
        End Set
    End Property

#End Region

#Region "Large Tidal Breath"
    ''' <summary>
    ''' Showing the LT settings group also brings it to the front of its container's z-order, so it
    ''' draws over any control sharing that area. Hiding it leaves the z-order as it was.
    ''' </summary>
    Public Property LTTestSettingVisible() As Boolean Implements PlugInPresenter.ICustomSetupView.LTTestSettingVisible
        Get
            Return Me.gbLTTestSettings.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.gbLTTestSettings.Visible = Value
            If Value Then
                Me.gbLTTestSettings.BringToFront()
            End If
        End Set
    End Property
    ''' <summary>
    ''' The caption properties in this region read and write control Text directly and apply no
    ''' formatting.
    ''' </summary>
    Public Property LTGeneralTestSettingLabel() As String Implements PlugInPresenter.ICustomSetupView.LTGeneralTestSettingLabel
        Get
            Return Me.gbLTTestSettings.Text
        End Get
        Set(ByVal Value As String)
            Me.gbLTTestSettings.Text = Value
        End Set
    End Property
    Public Property LTExecutionTimeLabel() As String Implements PlugInPresenter.ICustomSetupView.LTExecutionTimeLabel
        Get
            Return Me.gbLTExecutionTime.Text
        End Get
        Set(ByVal Value As String)
            Me.gbLTExecutionTime.Text = Value
        End Set
    End Property
    Public Property LTTestDurationLabel() As String Implements PlugInPresenter.ICustomSetupView.LTTestDurationLabel
        Get
            Return Me.lblLTTestDuration.Text
        End Get
        Set(ByVal Value As String)
            Me.lblLTTestDuration.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Hours, minutes and seconds are passed on as the raw text of their boxes. Any parsing or
    ''' range check is left to the caller.
    ''' </summary>
    Public Property LTTestExecutionHoursValue() As String Implements PlugInPresenter.ICustomSetupView.LTTestExecutionHoursValue
        Get
            Return Me.txtLTExecutionHours.Text
        End Get
        Set(ByVal Value As String)
            Me.txtLTExecutionHours.Text = Value
        End Set
    End Property
    Public Property LTTestExecutionHoursLabel() As String Implements PlugInPresenter.ICustomSetupView.LTTestExecutionHoursLabel
        Get
            Return Me.lblLTExecutionHours.Text
        End Get
        Set(ByVal Value As String)
            Me.lblLTExecutionHours.Text = Value
        End Set
    End Property
    Public Property LTTestExecutionMinuteValue() As String Implements PlugInPresenter.ICustomSetupView.LTTestExecutionMinuteValue
        Get
            Return Me.txtLTExecutionMinute.Text
        End Get
        Set(ByVal Value As String)
            Me.txtLTExecutionMinute.Text = Value
        End Set
    End Property
    Public Property LTTestExecutionMinuteLabel() As String Implements PlugInPresenter.ICustomSetupView.LTTestExecutionMinuteLabel
        Get
            Return Me.lblLTExecutionMinute.Text
        End Get
        Set(ByVal Value As String)
            Me.lblLTExecutionMinute.Text = Value
        End Set
    End Property
    Public Property LTTestExecutionSecondsLabel() As String Implements PlugInPresenter.ICustomSetupView.LTTestExecutionSecondsLabel
        Get
            Return Me.lblLTTestExecutionSeconds.Text
        End Get
        Set(ByVal Value As String)
            Me.lblLTTestExecutionSeconds.Text = Value
        End Set
    End Property
    Public Property LTTestExecutionSecondsValue() As String Implements PlugInPresenter.ICustomSetupView.LTTestExecutionSecondsValue
        Get
            Return Me.txtLTTextExecutionSeconds.Text
        End Get
        Set(ByVal Value As String)
            Me.txtLTTextExecutionSeconds.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Enables or disables the duration fields, their labels and the slider as one group. It then
    ''' recomputes the snapshot combo's state from the two check boxes.
    ''' </summary>
    Public Sub LTTestExecutionEnable(ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LTTestExecutionEnable
        Try
            Me.lblLTTestDuration.Enabled = enabled
            Me.txtLTExecutionHours.Enabled = enabled
            Me.txtLTExecutionMinute.Enabled = enabled
            Me.txtLTTextExecutionSeconds.Enabled = enabled
            Me.lblLTExecutionHours.Enabled = enabled
            Me.lblLTExecutionMinute.Enabled = enabled
            Me.lblLTTestExecutionSeconds.Enabled = enabled
            Me.tbLTExecutionSlider.Enabled = enabled

            ' Snapshot combo rule: when automatic snapshot is unchecked, the combo is disabled.
            ' When it is checked, the combo is enabled only while indefinite is unchecked.
            ' Example: snapshot checked and indefinite checked gives disabled; snapshot checked
            ' and indefinite unchecked gives enabled. The result does not depend on the enabled
            ' argument.
            If Me.chkLTAutomaticSnapShot.Checked = False Then
                ' This branch runs only when the check box is unchecked, so the assignment is
                ' always False.
                Me.cboLTAutomaticSnapshot.Enabled = Me.chkLTAutomaticSnapShot.Checked
            Else
                Me.cboLTAutomaticSnapshot.Enabled = Not Me.chkLTIndefinite.Checked
            End If


        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Binds the snapshot combo to a whole collection in one step, unlike the list boxes, which
    ''' take one item per call. Each call replaces the previous data source.
    ''' </summary>
    Public Sub LoadLTSnapshotApplyTo(ByVal listItem As Object) Implements PlugInPresenter.ICustomSetupView.LoadLTSnapshotApplyTo
        'change the control's property...
        Try

            ' The display and value members are set before DataSource, so the binding shows Value
            ' as text and uses Key for SelectedValue from its first display.
            Me.cboLTAutomaticSnapshot.DisplayMember = "Value"
            Me.cboLTAutomaticSnapshot.ValueMember = "Key"
            ' Assigning a data source selects its first item and raises the combo's selection
            ' events. An object that is not a list is rejected by the control with an
            ' ArgumentException, which is logged below.
            Me.cboLTAutomaticSnapshot.DataSource = listItem

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Exposes the TrackBar's integer as a String. The getter converts the value to text, so 30
    ''' becomes "30", and the setter converts it back. A non-numeric string fails that conversion,
    ''' and a number outside the slider's Minimum to Maximum range makes the TrackBar throw
    ''' ArgumentOutOfRangeException; neither error is caught here.
    ''' </summary>
    Public Property LTSliderValue() As String Implements PlugInPresenter.ICustomSetupView.LTSliderValue
        Get
            Return Me.tbLTExecutionSlider.Value
        End Get
        Set(ByVal Value As String)
            Me.tbLTExecutionSlider.Value = Value
        End Set
    End Property
    Public Property LTIndefiniteLabel() As String Implements PlugInPresenter.ICustomSetupView.LTIndefiniteLabel
        Get
            Return Me.chkLTIndefinite.Text
        End Get
        Set(ByVal Value As String)
            Me.chkLTIndefinite.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting Checked raises the check box's CheckedChanged event only when the value actually
    ''' changes, so any attached handler runs during the assignment.
    ''' </summary>
    Public Property LTIndefiniteChecked() As Boolean Implements PlugInPresenter.ICustomSetupView.LTIndefiniteChecked
        Get
            Return Me.chkLTIndefinite.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.chkLTIndefinite.Checked = Value
        End Set
    End Property
    Public Property LTDeviceSettingLabel() As String Implements PlugInPresenter.ICustomSetupView.LTDeviceSettingLabel
        Get
            Return Me.gbLTDeviceSelection.Text
        End Get
        Set(ByVal Value As String)
            'change the control's property...
            Me.gbLTDeviceSelection.Text = "VT Plus/Mobile"
        End Set
    End Property
    Public Property LTVT305PressureSettingLabel() As String Implements PlugInPresenter.ICustomSetupView.LTVT305PressureSettingLabel
        Get
            Return Me.gbVT305LTSetting.Text
        End Get
        Set(ByVal Value As String)
            Me.gbVT305LTSetting.Text = "VT 305"
        End Set
    End Property
    Public Property LTPressurePortLabel() As String Implements PlugInPresenter.ICustomSetupView.LTPressurePortLabel
        Get
            Return Me.lblLTPressurePort.Text
        End Get
        Set(ByVal Value As String)
            Me.lblLTPressurePort.Text = Value
        End Set
    End Property
    Public Property FBVT305FBPressurePortLabel() As String Implements PlugInPresenter.ICustomSetupView.FBVT305FBPressurePortLabel
        Get
            Return Me.lblVT305PressurePort.Text
        End Get
        Set(ByVal Value As String)
            Me.lblVT305PressurePort.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Appends one pressure-port entry to the LT list in the Plus/Mobile group, checked when
    ''' enabled is True. Items must expose Key and Value, as in the device lists.
    ''' </summary>
    Public Sub LoadLTPressurePortItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LoadLTPressurePortItem
        Try
            Me.chkLTListBoxPressurePort.DisplayMember = "Value"
            Me.chkLTListBoxPressurePort.ValueMember = "Key"
            Me.chkLTListBoxPressurePort.Items.Add(listItem, enabled)

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same per-item append for the VT305 LT pressure-port list. Because the display and value
    ''' members are set before each Add, the first call already configures the list.
    ''' </summary>
    Public Sub LoadVT305LTPressurePortItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements PlugInPresenter.ICustomSetupView.LoadVT305LTPressurePortItem
        Try
            Me.chkVT305LTListBoxPressurePort.DisplayMember = "Value"
            Me.chkVT305LTListBoxPressurePort.ValueMember = "Key"
            Me.chkVT305LTListBoxPressurePort.Items.Add(listItem, enabled)

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        Catch ex As System.Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Danger)
            Throw
        End Try
    End Sub
#End Region

End Class
