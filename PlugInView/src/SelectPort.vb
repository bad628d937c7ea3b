' Lists the serial ports the user can pick for the device link and returns the chosen port through
' the shared TestGuideScreen.SelectedPortName. On load it asks WMI for Plug and Play entities
' whose caption holds "(COM", splits each name into a port and a description, and fills the grid.
' Shared flags from PlugInConstants decide whether a warning is shown and whether the flagged
' error port is dropped from the list. The checkbox handler keeps one row ticked and gates OK. OK
' copies the ticked port into SelectedPortName, and Cancel sets it to Nothing.
Imports Common.PlugInConstants
Imports Common

Public Class SelectPort
    ''' <summary>
    ''' Every use of this object in the form is a LanguageSet.Translate lookup that supplies label,
    ''' link and message text.
    ''' </summary>
    Dim commonClassObject As Common.PlugInConstants = New Common.PlugInConstants
    Private CheckColIndex As Integer
    Private Sub SelectPort_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The warning labels start hidden and are shown again only when the error-port test
            ' further down succeeds.
            EnableExceptionMsg(False)
            DisplaySelectPortMsg()
            DisplayHelpMsg()
            LinkLabel1.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21084::Help")
            ' The shared flag is reset before the scan because the loop below only ever sets it to
            ' True, and only when the error port is among the WMI devices. Without the reset, a
            ' True left from an earlier opening would still count.
            Common.PlugInConstants.IsVT305Exception = False
            ' OK stays disabled until a checkbox in column 0 is ticked in
            ' DgvComportList_CellContentClick.
            btnOk.Enabled = False
            Dim deviceNo As Integer
            Dim list As List(Of KeyValuePair(Of String, String))
            list = New List(Of KeyValuePair(Of String, String))()

            'Collect all ports present in device manager to the list
            Dim collection As Object = New Object() {}
            Try
                ' The LIKE pattern with % on both sides matches any caption containing "(COM", for
                ' example "USB Serial Device (COM5)".
                Dim searcher As New Management.ManagementObjectSearcher("root\CIMV2", _
                "SELECT * FROM Win32_PnPEntity WHERE Caption like '%(COM%'")

                ' The searcher is disposed straight away, but the returned collection is still
                ' used by the loop and is disposed after it.
                collection = searcher.Get()
                searcher.Dispose()
            Catch ex As NotImplementedException
                ' Mono has no WMI: the serial ports Mono finds and the master file's port (the analyzer's link) while they exist.
                For Each port As String In New List(Of String)(IO.Ports.SerialPort.GetPortNames()) From {DeviceAccess.DeviceCommunication.IBEDeviceSettings.SerialPortSettings.PortSettings.DefaultPort}
                    ' Each fallback entry uses the path as both key and value, so the grid shows
                    ' the same text in both columns. There is no duplicate check, so a default
                    ' port that GetPortNames also returns is added twice.
                    If IO.File.Exists(port) Then list.Add(New KeyValuePair(Of String, String)(port, port))
                Next
            End Try
            Dim before As String, comport As String, nameArr() As String, displayport As String
            ' When the fallback ran, collection is still the empty Object array, so this loop does
            ' nothing and list holds only the fallback ports.
            For Each device As Management.ManagementObject In collection

                ' Parsing relies on the last "(" in Name being the one just before the port name.
                before = device("Name")

                'Before will have the value like Prolific USB-serial convertor (COM21)
                'nameArr always will have two values nameArr(0) is description of the port
                '                                    nameArr(1) is the actual port name like COM3 etc
                nameArr = New String() {before.Substring(0, before.LastIndexOf("("c)), before.Substring(before.LastIndexOf("("c) + 1)}
                ' Worked example: for Name "Prolific USB-serial convertor (COM21)", nameArr(0) is
                ' "Prolific USB-serial convertor " with its trailing space, and nameArr(1) is
                ' "COM21)". A name with no "(" makes LastIndexOf return -1, and the Substring call
                ' then throws ArgumentOutOfRangeException, which neither handler below catches.
                displayport = nameArr(0)
                comport = nameArr(1)
                ' Keeps the text before the first ")", so "COM21)" becomes "COM21".
                comport = comport.Split(")"c)(0)
                ' The key is the port name, later written to SelectedPortName, and the value is
                ' the description shown beside it.
                list.Add(New KeyValuePair(Of String, String)(comport, displayport))

                'Find whether the comport throwing an error is present for this application or not
                If (comport = ErrorCOMPort) Then IsVT305Exception = True
                ' Each ManagementObject is released as soon as its Name has been read.
                device.Dispose()

            Next
            ' collection is typed Object because it is either the WMI collection or the empty
            ' array, and only the first one is IDisposable.
            If TypeOf collection Is IDisposable Then CType(collection, IDisposable).Dispose()
            ' IsErrorCOMPort, ErrorCOMPort and IsErrorCOM1Port are shared values from
            ' PlugInConstants that are set outside this form.
            If (IsErrorCOMPort) Then
                'Show exception msg if error port excluding COM1
                If (IsVT305Exception = True And IsErrorCOM1Port = False And ErrorCOMPort <> "COM1") Then
                    EnableExceptionMsg(True)

                    'Hide exception msg if COM1 throws error
                ElseIf (IsVT305Exception = False And IsErrorCOM1Port = True And ErrorCOMPort = "COM1") Then
                    EnableExceptionMsg(False)
                End If

                For Each vp As KeyValuePair(Of String, String) In list
                    ' If the COM port throws error remove it from the list
                    If (vp.Key = ErrorCOMPort And vp.Key <> "COM1") Then
                        ' Remove finds the entry by KeyValuePair equality, which compares both key
                        ' and value, so the rebuilt pair matches the current item.
                        list.Remove(New KeyValuePair(Of String, String)(vp.Key, vp.Value))
                        ' Leaving the loop here is required because changing list during For Each
                        ' would make the next iteration throw InvalidOperationException. Only the
                        ' first matching entry is removed, so a duplicate from the fallback path
                        ' stays.
                        Exit For
                    End If
                Next
            End If
            ' deviceNo starts at 0 and always equals the index of the row just added, which
            ' assumes the grid is empty when the form loads.
            For Each vp As KeyValuePair(Of String, String) In list
                'Load the values to the grid
                Dim DgRow As New DataGridViewRow()
                DgvComportList.Rows.Add(DgRow)
                ' Column 1 holds the port name that btnOk_Click reads, column 2 holds the
                ' read-only description, and column 0 is the selection checkbox.
                DgvComportList.Rows(deviceNo).Cells(1).Value = vp.Key
                DgvComportList.Rows(deviceNo).Cells(2).Value = vp.Value
                DgvComportList.Columns(2).ReadOnly = True
                DgvComportList.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                DgvComportList.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                deviceNo += 1
            Next
        Catch gass As Common.GasFlowAnalyzerException
            ' Only these two exception types are logged, and both are rethrown to whoever opened
            ' the form. Any other exception passes through without logging.
            Common.LogClass.LogMessages(Me, "Exception when initializing the class." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine & gass.StackTrace, EnumMessageType.Error)

            Throw
        Catch ex As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides all four warning labels together. The text is split across the labels and is
    ''' filled in only when they are shown.
    ''' </summary>
    Private Sub EnableExceptionMsg(ByVal State As Boolean)
        ErrorLabel1.Visible = State
        ErrorLabel2.Visible = State
        ErrorLabel3.Visible = State
        ErrorLabel4.Visible = State
        If (State = True) Then
            ErrorLabel1.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21088::Please restart VT305 ")
            ErrorLabel2.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21089::device to show its ")
            ErrorLabel3.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21090::COM# in the list. Click")
            ErrorLabel4.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21091::Cancel and try again")
        End If
    End Sub
    ''' <summary>
    ''' Fills the three instruction labels with translated text.
    ''' </summary>
    Private Sub DisplaySelectPortMsg()
        SLabel1.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21094::Please select a port from ")
        SLabel2.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21095::the list and then")
        SLabel3.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21096::press 'OK' to Continue")
    End Sub
    ''' <summary>
    ''' Fills the two help labels that sit beside LinkLabel1.
    ''' </summary>
    Private Sub DisplayHelpMsg()
        HelpLabel1.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21092::Having communication")
        HelpLabel2.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21093::problem, click")
    End Sub
    ''' <summary>
    ''' Reads HKLM HARDWARE\DEVICEMAP\SERIALCOMM, where each value's data is a port name such as
    ''' COM3, and returns True if any value equals COMPort. It checks every value with no early
    ''' exit. Any exception, including a missing key that leaves Key as Nothing, is logged, and the
    ''' function then falls off the end and returns False, the Boolean default.
    ''' </summary>
    Private Function CheckIfTheCOMExistInRegistry(ByVal COMPort As String) As Boolean
        Try
            Dim portFound As Boolean = False
            'using the HKEY_LOCAL_MACHINE/Hardware/DeviceMap/SerialComm

            Dim BaseKey As String = "HARDWARE\\DEVICEMAP\\SERIALCOMM"
            Dim Key As Microsoft.Win32.RegistryKey
            Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(BaseKey, False)
            Dim ValueNames() As String
            ValueNames = Key.GetValueNames()
            Dim ValueName As String
            For Each ValueName In ValueNames
                Dim ValueObject As Object = Key.GetValue(ValueName)
                If COMPort = ValueObject.ToString() Then
                    portFound = True
                End If
            Next

            Return portFound
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine & ex.StackTrace, EnumMessageType.Error)
        End Try
    End Function
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Every row is scanned, so the last ticked row would win. The CellContentClick handler
            ' keeps at most one row ticked.
            For Each row As DataGridViewRow In DgvComportList.Rows
                If (row.Cells(0).Value = True) Then
                    'Findout the cell which contains the com port
                    TestGuideScreen.SelectedPortName = row.Cells(1).Value
                End If
            Next

            'Close the form only if the com pot is selected
            If String.IsNullOrEmpty(TestGuideScreen.SelectedPortName) Then
                MsgBox("Select a com port and then press OK to continue.", , Me.Text)
            Else
                ' Closing with a port set is what tells the caller a port was chosen.
                Me.Close()
            End If
        Catch gass As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception when initializing the class." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine & gass.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Nothing is the signal to the caller that no port was chosen.
            TestGuideScreen.SelectedPortName = Nothing
            Me.Close()
        Catch gass As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception when initializing the class." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine & gass.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & vbNewLine & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub DgvComportList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvComportList.CellClick
    End Sub

    Private Sub DgvComportList_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvComportList.CellContentClick
        ' Only clicks on the checkbox column affect the selection.
        If e.ColumnIndex <> 0 Then Return
        ' EditedFormattedValue already holds the state the click produced, while Value still holds
        ' the old, uncommitted state. Clearing Value on every row therefore unticks the others and
        ' leaves only the row being edited ticked.
        If DgvComportList.CurrentRow.Cells(0).EditedFormattedValue = True Then

            For Each dr As DataGridViewRow In DgvComportList.Rows
                dr.Cells(0).Value = False
            Next
            If (DgvComportList.CurrentRow.Cells(0).Selected()) Then
                ' OK is enabled only when the clicked checkbox cell is also the selected cell.
                ' Unticking it takes the Else branch and disables OK again.
                btnOk.Enabled = True
            End If
        Else
            btnOk.Enabled = False
        End If
    End Sub

    Private Sub DgvComportList_CellToolTipTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellToolTipTextNeededEventArgs) Handles DgvComportList.CellToolTipTextNeeded

    End Sub
    Private Sub DgvComportList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvComportList.Click


    End Sub
    ''' <summary>
    ''' Opens HelpForm modally. A form shown with ShowDialog is hidden rather than disposed when it
    ''' closes, so it is disposed explicitly afterwards.
    ''' </summary>
    Private Sub DisplayHelpForm()
        Dim SPortHelpForm As New HelpForm
        Me.SendToBack()
        SPortHelpForm.BringToFront()
        SPortHelpForm.ShowDialog()
        SPortHelpForm.Dispose()
    End Sub
    Private Sub DisplayMessageBox()
        Try
            Dim ThreeDotsMsg, AllManageDevices As New System.Text.StringBuilder
            Dim UseDotichar As String

            Dim help As New Label
            Dim FamilyName As String = "Arial"
            Dim Fontsize As Integer = 20
            Dim graphRect As Graphics = Me.CreateGraphics()
            Dim pen As New Pen(Color.Black, 3)
            graphRect.DrawRectangle(pen, 250, 50, 300, 300)
            help.Text = " □ "
            Dim DynamicFont As New System.Drawing.Font(FamilyName, Fontsize, System.Drawing.FontStyle.Regular)
            help.Font = DynamicFont
            UseDotichar = Convert.ToChar(&H83)
            ' This assignment replaces the character set on the previous line, so the separator
            ' used in finalMsg is " □ ".
            UseDotichar = " □ "
            Dim yesIcon As New PictureBox
            yesIcon.Image = My.Resources.VT305USBYesIcon
            ' The steps are built in two StringBuilders, and only their joined text reaches the
            ' message box.
            With ThreeDotsMsg
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21057::If you are trying to connect VT Plus/Mobile and don’t find"))
                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21058::'COM# - Communications Port' in the list, please check"))
                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21059::for the proper connection between PC and VT Plus/Mobile"))
                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21060::device and that the device is powered ON, and try again."))
                .Append(vbNewLine)
                .Append("_____________________________________________________________")
                .Append(vbNewLine)

                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21061::If you are trying to connect to VT305 and don’t find"))
                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21062::'COM# - Mobile Gas Flow Analyzer CDC Device' in the"))
                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21063::list, you may be missing VT305 drivers."))
                .Append(vbNewLine)
                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21083::To install drivers,"))
                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21064::1. Connect VT305 device to PC through USB cable."))
                .Append(vbNewLine)
                .Append(vbNewLine)
                .Append(commonClassObject.LanguageSet.Translate("VTPlus", "21065::2. Restart VT305 device and make sure that you press"))
                .Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21066::YES and it shows 'Device locked for USB'."))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21067::3. On your PC open"))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21068::4. Look for 'Mobile Gas Flow Analyzer CDC Device'. It"))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21069::    may be available under 'Other devices' with"))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21070::    indicating the driver is not installed."))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21071::5. Right click on 'Mobile Gas Flow Analyzer CDC Device'"))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21072::    and select 'Update Driver Software…' from the context"))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21073::    menu."))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21074::6. Select 'Browse my computer for driver software'."))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21075::7. Browse and select 'USB-Driver' folder from the new"))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21076::    'Removable Disk' created in your PC and click OK."))

                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21077::8. Click Next. VT305 driver is successfully installed."))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(vbNewLine)

                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21078::9. Click CLOSE."))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21079::Your VT305 device is ready for use with Ansur. Click"))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21080::Cancel from the 'Select Port' window. Restart VT305"))
                AllManageDevices.Append(vbNewLine)
                AllManageDevices.Append(commonClassObject.LanguageSet.Translate("VTPlus", "21081::device and try again."))

            End With

            ' ThreeDotsMsg ends with a newline, so the separator begins a new line in front of the
            ' step text from AllManageDevices.
            Dim finalMsg As String = ThreeDotsMsg.ToString() + UseDotichar + AllManageDevices.ToString()
            ' Style 64 is MsgBoxStyle.Information.
            MsgBox(finalMsg, 64, commonClassObject.LanguageSet.Translate("VTPlus", "21085::Help Window"))
        Catch ex As Exception

            ' The exception is rethrown unchanged and without logging, unlike the other handlers
            ' in this form.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' The help link opens HelpForm rather than the message box built above.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        DisplayHelpForm()
    End Sub
End Class
