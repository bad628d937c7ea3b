' Exposes the setup view's list box, help text and gas-settings frame through ICustomSetupView,
' and runs presenter settings loads on a background worker chosen by testId. It also handles the
' VT305 checked list boxes for pressure port (long-term and flow bench), zeroing mode, tidal
' volume and flow port. In those lists, a pending check calls the presenter's SingleItemChecked
' and then SendChangeEvent. A selection change forces a check when none exists and writes the
' selected item's integer Key, as a byte, into the matching VT305 field of
' PresenterObject.Preference. The Space key is swallowed, and the check and preference work is
' skipped while initialized is True. Caught exceptions are logged through LogError with their
' stack trace and rethrown.
Imports Common
Imports System.Runtime.InteropServices
Imports System.Text
Imports PlugInPresenter
Imports PlugInDTO
Imports AnsurTypeLib

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomControl, IDialog, ICustomSetupView

#Region "Private Members"

    ''' <summary>
    ''' This variable is determine the control is loading from file or not.
    ''' True, Load the control values from file
    ''' False, Set the control values from user
    ''' </summary>
    ''' <remarks>While this is True, a flow port selection is still stored in the DTO, but the presenter's
    ''' FlowPortChanged is not called.</remarks>
    Private m_loadingFromFile As Boolean


#End Region


#Region "ICustomSetupView Implementation"
    ''' <summary>
    ''' Load the listItem in ListBox control
    ''' </summary>
    ''' <param name="listItem">The list item object which want to append to ListBox</param>
    ''' <remarks></remarks>
    Public Sub LoadListItem(ByVal listItem As Object) Implements ICustomSetupView.LoadListItem
        ' DisplayMember and ValueMember are set again on every call before the add, so the list
        ' box shows each item's Value property and treats its Key property as the value, no matter
        ' which call adds the first item.
        Try
            lstCustomSetupList.DisplayMember = "Value"
            lstCustomSetupList.ValueMember = "Key"

            lstCustomSetupList.Items.Add(listItem)
        Catch ex As GasFlowAnalyzerException
            ' All three catch blocks behave the same way. They log the fixed text plus only the
            ' stack trace, not the exception message, and a bare Throw then rethrows the original
            ' exception with its stack intact for the caller.
            LogError("Exception when changing the property of the control.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the SelectedIndex property of ListBox control
    ''' </summary>
    ''' <value>The index of ListBox control</value>
    ''' <returns>The index of ListBox control</returns>
    ''' <remarks></remarks>
    Public Property ListSelectedIndex() As Integer Implements ICustomSetupView.ListSelectedIndex
        Get
            ' Returns -1 when nothing is selected.
            Return lstCustomSetupList.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Setting the index raises the list box's SelectedIndexChanged event. A value of -1
            ' clears the selection, and an index at or beyond Items.Count throws
            ' ArgumentOutOfRangeException.
            lstCustomSetupList.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the ListItemCount property of ListBox
    ''' </summary>
    ''' <value>The total items of ListBox control</value>
    ''' <returns>The total items of ListBox control</returns>
    ''' <remarks></remarks>
    Public Property ListItemCount() As Integer Implements ICustomSetupView.ListItemCount
        Get
            Try
                ' Read live from the list box's item collection, so the count includes every item
                ' added by LoadListItem so far.
                Return lstCustomSetupList.Items.Count()
            Catch ex As GasFlowAnalyzerException
                LogError("Exception when changing the property of the control.", ex.StackTrace)
                Throw
            Catch ex As COMException
                LogError("Exception when changing the property of the control.", ex.StackTrace)
                Throw
            Catch ex As Exception
                LogError("Exception when changing the property of the control.", ex.StackTrace)
                Throw
            End Try
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    ''' <summary>
    ''' Get or set the Help text
    ''' </summary>
    ''' <value>The string object</value>
    ''' <returns>The string object</returns>
    ''' <remarks></remarks>
    Public Property HelpText() As String Implements ICustomSetupView.HelpText
        Get
            Return txtHelpText.Text
        End Get
        Set(ByVal value As String)
            ' The text box is resized to the help panel's current height each time help text is
            ' assigned, so it matches a panel that was resized since the last assignment.
            txtHelpText.Height = helpPanel.Height
            txtHelpText.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the label text of GasSetting's frame
    ''' </summary>
    ''' <value>The string text</value>
    ''' <returns>The string text</returns>
    ''' <remarks></remarks>
    Public Property GasSettingLabel() As String Implements ICustomSetupView.GasSettingLabel
        Get
            Return gbGasSettings.Text
        End Get
        Set(ByVal value As String)
            gbGasSettings.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the visible of GasSetting panel's
    ''' </summary>
    ''' <value>True: Visible, False: Invisible</value>
    ''' <returns>True: Visible, False: Invisible</returns>
    ''' <remarks></remarks>
    Public Property GasSettingVisible() As Boolean Implements ICustomSetupView.GasSettingVisible
        Get
            Return gbGasSettings.Visible
        End Get
        Set(ByVal value As Boolean)
            gbGasSettings.Visible = value
            ' Only showing the frame raises it in z-order, so it is drawn over any sibling control
            ' sharing its area; hiding it leaves the order unchanged.
            If value Then gbGasSettings.BringToFront()
        End Set
    End Property

    ''' <summary>
    ''' This function loads the control buttons
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadControl(ByVal preferenceObject As PlugInDTO.IPreference) Implements ICustomSetupView.LoadControl
        Try
            ' The same preference object goes to the three child views in this fixed order. If one
            ' throws, the later views are not loaded, and the exception is logged and rethrown.
            AdvanceViewControl.LoadGasControl(preferenceObject)
            CorrectionModeViewControl.LoadGasControl(preferenceObject)
            GasTypeViewControl.LoadGasControl(preferenceObject)
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This variable is determine the control is loading from file or not.
    ''' True, Load the control values from file
    ''' False, Set the control values from user
    ''' </summary>
    ''' <value>Set the value of initializing control  boolean value.</value>
    ''' <returns>True or False.</returns>
    ''' <remarks></remarks>
    Public Property LoadingFromFile() As Boolean Implements ICustomSetupView.LoadingFromFile
        Get
            ' Plain accessor over m_loadingFromFile; neither accessor has side effects.
            Return m_loadingFromFile
        End Get
        Set(ByVal value As Boolean)
            m_loadingFromFile = value
        End Set
    End Property

#End Region

#Region "Private Method"
    ''' <summary>
    ''' Log the error exception
    ''' </summary>
    ''' <param name="text">text log</param>
    ''' <param name="exception">error</param>
    ''' <remarks></remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As EnumMessageType = EnumMessageType.Usage)
        Try
            ' The text and the stack trace are joined with no separator, so the trace's first "at"
            ' line follows the message directly. Me is passed as the source, and the message type
            ' defaults to Usage.
            Dim errorMessages = New StringBuilder()
            errorMessages.Append(text)
            errorMessages.Append(exception)
            LogClass.LogMessages(Me, errorMessages.ToString(), messageType)
        Catch ex As Exception
            ' If logging itself fails, that failure goes to the trace listeners and is rethrown.
            ' The caller's catch block then propagates this logging exception instead of the one
            ' it was handling.
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Initialize the control
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' DoWork runs on a thread-pool thread, not the UI thread. Full-breadth loads graph, gas
        ' and test-guide settings, while leak and continuous-flow load graph and test-guide
        ' settings; any other id loads nothing. An exception here ends the work and surfaces
        ' through RunWorkerCompleted's Error property instead of being thrown to the UI.
        If testId = Common.PlugInConstants.FullBreadthParameterTestId Then
            If Not PresenterObject Is Nothing Then
                PresenterObject.LoadFBGraphSettings()
                PresenterObject.LoadGasSettings()
                PresenterObject.LoadFBTestGuideSettings()
            End If
        ElseIf testId = Common.PlugInConstants.LeakTestId Then
            If Not PresenterObject Is Nothing Then
                PresenterObject.LoadLTGraphSettings()
                PresenterObject.LoadLTTestGuideSettings()
            End If
        ElseIf testId = Common.PlugInConstants.ContinuosFlowTestId Then
            PresenterObject.LoadCFGraphSettings()
            PresenterObject.LoadCFTestGuideSettings()
        End If
    End Sub

    Public Property Background() As System.ComponentModel.BackgroundWorker Implements ICustomSetupView.Background
        Get
            Return BackgroundWorker1
        End Get
        Set(ByVal value As System.ComponentModel.BackgroundWorker)
            ' BackgroundWorker1 carries a Handles clause, so it is a WithEvents field. Assigning a
            ' new worker here moves the DoWork handler from the old instance to the new one.
            BackgroundWorker1 = value
        End Set
    End Property

    Private Sub txtHelpText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHelpText.Click

    End Sub
#End Region

    '------------------------------------------------------Framework Filters---------------------------------------------------------------------------------------
#Region "Framework Filters"

#Region "VT-305 Zeroing mode"
    Private Sub chkFBVT305ZeroingMode_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        Try
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkFBVT305ZeroingMode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' 32 is the value of Keys.Space, so Space is swallowed here exactly as in the other list
        ' handlers.
        If e.KeyValue.Equals(32) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkFBVT305ZeroingMode_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkFBVT305ZeroingMode_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub chkFBVT305ZeroingMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "VT-305 Flow Status"
    Private Sub chkVT305FlowPort_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#End Region

#Region "VT305D PressurePort"

#Region "Long Term"
    ''' <summary>
    ''' ItemCheck fires before the check state changes, so e.NewValue is the state about to be
    ''' applied and CheckedItems does not yet contain this item. Only pending checks made while
    ''' initialized is False reach the presenter; unchecks do nothing here.
    ''' </summary>
    Private Sub chkVT305LTListBoxPressurePort_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkVT305LTListBoxPressurePort.ItemCheck
        Try
            If (e.NewValue = CheckState.Checked And _
                                          initialized = False) Then

                If Not PresenterObject Is Nothing Then
                    PresenterObject.SingleItemChecked(chkVT305LTListBoxPressurePort)
                End If

                ' SendChangeEvent runs even when PresenterObject is Nothing, so the change is
                ' announced whether or not the presenter was told.
                SendChangeEvent()

            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkVT305LTListBoxPressurePort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkVT305LTListBoxPressurePort.KeyDown

        ' A CheckedListBox toggles the selected item's check on Space. Marking the key handled and
        ' suppressing KeyPress stops that, leaving mouse clicks and the selection handlers as the
        ' ways to change checks.
        If (e.KeyValue.Equals(Keys.Space)) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub chkVT305LTListBoxPressurePort_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkVT305LTListBoxPressurePort.MouseDoubleClick
        Try
            ' A double click with nothing checked checks the selected item, and SetItemChecked
            ' raises ItemCheck, which calls the presenter and SendChangeEvent. A selected item is
            ' needed, since SetItemChecked with SelectedIndex -1 throws
            ' ArgumentOutOfRangeException.
            If (initialized = False AndAlso
                chkVT305LTListBoxPressurePort.CheckedItems.Count = 0) Then
                chkVT305LTListBoxPressurePort.SetItemChecked(chkVT305LTListBoxPressurePort.SelectedIndex, True)
            End If
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkVT305LTListBoxPressurePort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVT305LTListBoxPressurePort.SelectedIndexChanged
        Try
            If (initialized = False) Then
                ' Keeps at least one item checked: with none checked, the newly selected item is
                ' checked first. This raises ItemCheck synchronously, so its SendChangeEvent fires
                ' before the preference below is updated.
                If (chkVT305LTListBoxPressurePort.CheckedItems.Count = 0) Then
                    chkVT305LTListBoxPressurePort.SetItemChecked(chkVT305LTListBoxPressurePort.SelectedIndex, True)
                End If

                ' Items must be KeyValuePair(Of Integer, String), or DirectCast throws
                ' InvalidCastException. keyValuePairObject is a field shared by every list's
                ' selection handler, each of which overwrites it.
                keyValuePairObject = DirectCast(chkVT305LTListBoxPressurePort.SelectedItem, KeyValuePair(Of Integer, String))


                If Not (PresenterObject Is Nothing) Then
                    ' CByte converts the integer key to a byte, so key 2 is stored as 2. A key
                    ' below 0 or above 255 throws OverflowException, which is logged and rethrown.
                    ' The flow-bench pressure-port list writes this same field, so the last list
                    ' changed decides the stored value.
                    PresenterObject.Preference.VentilatorTestSettingsField.VT305.PressurePort.SetValue = CByte(keyValuePairObject.Key)
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "Flow Bench Test"

    ''' <summary>
    ''' Same rule as the long-term list: only a pending check made while initialized is False goes
    ''' to SingleItemChecked and triggers SendChangeEvent.
    ''' </summary>
    Private Sub chkFBVT305PressurePort_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkFBVT305PressurePort.ItemCheck
        Try
            If (e.NewValue = CheckState.Checked And _
                                          initialized = False) Then

                If Not PresenterObject Is Nothing Then
                    PresenterObject.SingleItemChecked(chkFBVT305PressurePort)
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkFBVT305PressurePort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkFBVT305PressurePort.KeyDown
        ' Swallows Space so the keyboard cannot toggle a check in this list.
        If (e.KeyValue.Equals(Keys.Space)) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkFBVT305PressurePort_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFBVT305PressurePort.MouseDoubleClick
        Try
            ' Checks the selected item when a double click finds none checked. The ItemCheck this
            ' raises performs the presenter call and the change notification.
            If (initialized = False AndAlso _
                chkFBVT305PressurePort.CheckedItems.Count = 0) Then

                chkFBVT305PressurePort.SetItemChecked(chkFBVT305PressurePort.SelectedIndex, True)

            End If

        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub
    Private Sub chkFBVT305PressurePort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFBVT305PressurePort.SelectedIndexChanged
        Try
            If initialized = False Then

                ' Same at-least-one-checked rule as the long-term list, applied before the
                ' selected key is read.
                If (chkFBVT305PressurePort.CheckedItems.Count = 0) Then
                    chkFBVT305PressurePort.SetItemChecked(chkFBVT305PressurePort.SelectedIndex, True)
                End If

                keyValuePairObject = DirectCast(chkFBVT305PressurePort.SelectedItem, KeyValuePair(Of Integer, String))


                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.Preference Is Nothing Then
                        ' Writes the same VT305 PressurePort field as the long-term list, and only
                        ' when both PresenterObject and its Preference are set.
                        PresenterObject.Preference.VentilatorTestSettingsField.VT305.PressurePort.SetValue = CByte(keyValuePairObject.Key)
                    End If
                End If

            End If

            ' Placed outside the initialized test, so SendChangeEvent runs on every selection
            ' change of this list, including while initialized is True.
            SendChangeEvent()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#End Region

#Region "VT305 Zero Mode"
    Private Sub chkVT305FBListBoxZeroMode_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkVT305FBListBoxZeroMode.ItemCheck
        Try
            ' Pending checks made while initialized is False go to SingleItemChecked and then
            ' SendChangeEvent; unchecks and changes during initialization are not forwarded.
            If (e.NewValue = CheckState.Checked And _
                                          initialized = False) Then

                If Not PresenterObject Is Nothing Then
                    PresenterObject.SingleItemChecked(chkVT305FBListBoxZeroMode)
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkVT305FBListBoxZeroMode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkVT305FBListBoxZeroMode.KeyDown
        If (e.KeyValue.Equals(Keys.Space)) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkVT305FBListBoxZeroMode_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkVT305FBListBoxZeroMode.MouseDoubleClick
        Try
            ' A double click with nothing checked checks the selected item, and the resulting
            ' ItemCheck notifies the presenter.
            If (initialized = False AndAlso
                chkVT305FBListBoxZeroMode.CheckedItems.Count = 0) Then
                chkVT305FBListBoxZeroMode.SetItemChecked(chkVT305FBListBoxZeroMode.SelectedIndex, True)
            End If

        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkVT305FBListBoxZeroMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVT305FBListBoxZeroMode.SelectedIndexChanged
        Try
            If (initialized = False) Then

                ' Forcing a check here raises ItemCheck first, so one selection change can call
                ' SendChangeEvent twice: once from ItemCheck and once at the end of this method.
                If (chkVT305FBListBoxZeroMode.CheckedItems.Count = 0) Then
                    chkVT305FBListBoxZeroMode.SetItemChecked(chkVT305FBListBoxZeroMode.SelectedIndex, True)
                End If

                keyValuePairObject = DirectCast(chkVT305FBListBoxZeroMode.SelectedItem, KeyValuePair(Of Integer, String))


                If Not PresenterObject Is Nothing Then
                    If Not PresenterObject.Preference Is Nothing Then
                        ' The selected key, converted with CByte (0 to 255), becomes the VT305
                        ' ZeroingMode value.
                        PresenterObject.Preference.VentilatorTestSettingsField.VT305.ZeroingMode.SetValue = CByte(keyValuePairObject.Key)
                    End If
                End If
            End If

            ' Runs for every selection change of this list, whether or not initialized is True.
            SendChangeEvent()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "VT305 Tidal Volume"
    Private Sub chkVT305FBListBoxTidalVolume_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkVT305FBListBoxTidalVolume.ItemCheck
        Try
            ' Same pending-check rule as the other VT305 lists: presenter first, then
            ' SendChangeEvent.
            If (e.NewValue = CheckState.Checked And _
                                          initialized = False) Then

                If Not PresenterObject Is Nothing Then
                    PresenterObject.SingleItemChecked(chkVT305FBListBoxTidalVolume)
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkVT305FBListBoxTidalVolume_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkVT305FBListBoxTidalVolume.KeyDown
        If (e.KeyValue.Equals(Keys.Space)) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkVT305FBListBoxTidalVolume_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkVT305FBListBoxTidalVolume.MouseDoubleClick
        Try
            If (initialized = False AndAlso
                chkVT305FBListBoxTidalVolume.CheckedItems.Count = 0) Then
                chkVT305FBListBoxTidalVolume.SetItemChecked(chkVT305FBListBoxTidalVolume.SelectedIndex, True)
            End If

        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkVT305FBListBoxTidalVolume_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVT305FBListBoxTidalVolume.RightToLeftChanged

    End Sub

    Private Sub chkVT305FBListBoxTidalVolume_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVT305FBListBoxTidalVolume.SelectedIndexChanged
        Try
            If (initialized = False) Then

                ' This handler does not call SendChangeEvent itself. A notification comes only
                ' from the ItemCheck raised when this line checks an item.
                If (chkVT305FBListBoxTidalVolume.CheckedItems.Count = 0) Then
                    chkVT305FBListBoxTidalVolume.SetItemChecked(chkVT305FBListBoxTidalVolume.SelectedIndex, True)
                End If

                keyValuePairObject = DirectCast(chkVT305FBListBoxTidalVolume.SelectedItem, KeyValuePair(Of Integer, String))


                If Not (PresenterObject Is Nothing) Then
                    If Not (PresenterObject.Preference Is Nothing) Then
                        ' Stores the selected key as a byte in VT305 TidalVolume; a key outside 0
                        ' to 255 throws OverflowException, which is logged and rethrown.
                        PresenterObject.Preference.VentilatorTestSettingsField.VT305.TidalVolume.SetValue = CByte(keyValuePairObject.Key)
                    End If
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

#End Region

#Region "VT305 Flow Port"
    Private Sub chkVT305FBListBoxFlowPort_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkVT305FBListBoxFlowPort.ItemCheck
        Try
            ' The flow-port list follows the same pattern: a pending check made outside
            ' initialization goes to SingleItemChecked, then SendChangeEvent.
            If (e.NewValue = CheckState.Checked And _
                                          initialized = False) Then

                If Not PresenterObject Is Nothing Then
                    PresenterObject.SingleItemChecked(chkVT305FBListBoxFlowPort)
                End If
                SendChangeEvent()
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub chkVT305FBListBoxFlowPort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkVT305FBListBoxFlowPort.KeyDown
        ' Swallows Space so the keyboard cannot toggle a flow-port check.
        If (e.KeyValue.Equals(Keys.Space)) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub chkVT305FBListBoxFlowPort_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkVT305FBListBoxFlowPort.MouseDoubleClick
        Try
            ' With nothing checked, a double click checks the selected item, and the ItemCheck it
            ' raises performs the presenter call and the notification.
            If (initialized = False AndAlso _
                chkVT305FBListBoxFlowPort.CheckedItems.Count = 0) Then
                chkVT305FBListBoxFlowPort.SetItemChecked(chkVT305FBListBoxFlowPort.SelectedIndex, True)
            End If
        Catch ex As COMException
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

End Class
