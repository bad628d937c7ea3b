' Lets a user list, download and delete the records stored on a connected device, acting as the
' view half of a presenter pair. The form hands itself to the presenter, fills the grid through
' LoadGrid, and talks to the device only through presenter calls. Each grid row carries a number,
' a check box in column 1 and the record's text in column 2. The check boxes drive both actions
' through the countFiles total that CountSelectedRows recomputes. Downloading requests one record
' at a time, then saves the XML document last built by CreateMtrFile under the name held in
' FileName. Deleting sends whole-memory or per-row requests and drops from the grid only the rows
' the device answered with ACK.
Option Explicit On

Imports System.Threading
Imports VTMDataDownloadPresenter

''' <summary>
''' Implements the presenter's view interface, so the presenter can call LoadGrid, CreateMtrFile,
''' Close(Boolean), SelectPort and the FileName and SelectedProtName properties; the remaining
''' public members are not part of that interface.
''' </summary>
Public Class VTMobileDataDisplay
    Implements IVTMDataDisplayView

#Region "Public Contructors"

    ''' <summary>
    ''' Created in the Load handler with this form as its view, and used for every device request
    ''' the form makes.
    ''' </summary>
    Private VTMDataDisplayPresenter As VTMDataDownloadPresenter.VTMDataDisplayPresenter
#End Region

#Region "Private Member Variables"

    ''' <summary>
    ''' Holds the document most recently built by CreateMtrFile. It is assigned only after every
    ''' field of the template has been filled, so an exception part-way through leaves the previous
    ''' document in place. The download handler saves whatever this holds.
    ''' </summary>
    Private mtrFIle As Xml.XmlDocument
    ''' <summary>
    ''' Backing store for FileName. The download handler uses it as the suggested save name and
    ''' clears it after each save or cancelled save dialog. A Nothing value found after a download
    ''' request ends the download loop.
    ''' </summary>
    Private downloadedFileName As String
    ''' <summary>
    ''' Supplies every user-visible string; each Translate call passes a section name and a key
    ''' text, and the same pair is repeated wherever the same message appears.
    ''' </summary>
    Private ansurLang As AnsurLng.CLanguageSet = New AnsurLng.CLanguageSet
    ''' <summary>
    ''' Number of checked rows as last computed by CountSelectedRows. It is reset to zero at the
    ''' start of each count, and the download and delete loops stop issuing requests once their own
    ''' counters reach it.
    ''' </summary>
    Private countFiles As Integer
    Private parameter As System.Collections.Generic.KeyValuePair(Of String, String)()
    Private ansurGlobal As ansurCore.GInitialize

#End Region

#Region "Public Member variables"

    Private keys() As String
    Private fDate As Date
    ''' <summary>
    ''' Shared, so the port name written through SelectedProtName is one value for the whole
    ''' process, seen by every instance of this form and kept after a form closes.
    ''' </summary>
    Public Shared selectedPort As String

#End Region

#Region "Form_Load"

    ''' <summary>
    ''' Runs once when the form first loads. It refuses a second instance, translates the title and
    ''' disables the action buttons until a row is checked. It then creates the presenter and closes
    ''' the form when any of the presenter's three status flags says the device cannot be used.
    ''' </summary>
    Private Sub VTMDataDisplay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim canRun As Boolean
            ' Named mutex keyed on the form's current Text, taken before the title is translated
            ' below, so the name is the designer text rather than the translated one. canRun comes
            ' back False when a mutex of that name already exists in the session.
            Dim mutex As New Mutex(True, Me.Text, canRun)
            ' The GC handle is never stored, so the mutex object stays reachable and its name
            ' stays taken for as long as the process runs.
            System.Runtime.InteropServices.GCHandle.Alloc(mutex)
            ' Closing inside Load stops the form from being shown, and Exit Sub skips the
            ' presenter setup, so no device request is made.
            If Not canRun Then 'form is opened already 
                Me.Close()
                Exit Sub
            End If
            ' Keeps the mutex from being collected at least until this point of Load.
            System.GC.KeepAlive(mutex)

            ' Translated only after the mutex is created; moving this above the mutex would change
            ' the mutex name to the translated text.
            Me.Text = ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download")
            ' Both actions stay disabled until the grid click handler or the select-all box finds
            ' at least one checked row.
            Me.BtnDownload.Enabled = False
            Me.BtnDelete.Enabled = False
            DgvVTMList.BringToFront()
            ' The wait cursor covers presenter construction; LoadGrid restores the arrow after it
            ' fills the grid.
            Cursor = Cursors.WaitCursor
            ' Passing Me gives the presenter this form as its view. The three flags below are read
            ' straight after construction, with no other presenter call in between.
            Me.VTMDataDisplayPresenter = New VTMDataDownloadPresenter.VTMDataDisplayPresenter(Me)
            ' Not connected: shows the error with style 16, the critical icon, then closes without
            ' reading the other two flags.
            If VTMDataDisplayPresenter.IsVTMobile = False Then
                MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20939::Device is not connected, Please connect to VTMobile and Try Again"), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                Me.Close()
                Exit Sub
            Else
                ' Connected but IsDeviceChecked is False: the arrow cursor is restored before the
                ' message box, so the user is not left with a wait cursor while reading it.
                If Not VTMDataDisplayPresenter.IsDeviceChecked Then
                    Cursor = Cursors.Arrow
                    MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20940::Device communication failed, Please try again "), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' IsVisible False closes the form with no message of its own here.
            If VTMDataDisplayPresenter.IsVisible = False Then
                Me.Close()
            End If
        Catch ex As VTMobileCommon.VTMobileDownloadException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while loading the Components" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        Catch icoEx As System.Runtime.InteropServices.COMException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while loading the Components" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + icoEx.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        End Try
    End Sub

#End Region

#Region "CANCEL Button click"

    ''' <summary>
    ''' Closes the form; anything thrown while closing is logged and swallowed here rather than
    ''' passed on.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, "Exception when canceling the event." + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.Message, VTMobileCommon.EnumMessageType.Errors)
        End Try
    End Sub

#End Region

#Region "Delete button click"

    ''' <summary>
    ''' Checks that something is selected and asks for confirmation. It then hands the work to
    ''' DeleteFromMemory, which recounts the rows and sends the device requests itself.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try

            ' Refreshes countFiles from the check boxes' committed values; zero stops the handler
            ' before any confirmation is shown.
            Me.CountSelectedRows()
            If Me.countFiles = 0 Then
                MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20615::Please select files for deleting"), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                Exit Sub
            End If
            ' OkCancel also returns Cancel when the box is closed with its close button, so every
            ' answer other than Ok leaves the grid and the device untouched.
            Dim result As MsgBoxResult = MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20616::Are you sure you want to delete the selected files?"), MsgBoxStyle.OkCancel, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
            If (result = MsgBoxResult.Ok) Then
                ' Repaints the form so the closed message box leaves no trace while the device
                ' requests below block the UI thread.
                Me.Refresh()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                DeleteFromMemory()
            ElseIf result = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        Catch icoEx As System.Runtime.InteropServices.COMException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while deleting the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + icoEx.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while deleting the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.Message, VTMobileCommon.EnumMessageType.Errors)

        End Try


    End Sub

#End Region

#Region "Datagrid click"

    ''' <summary>
    ''' Keeps the buttons and the select-all box in step with the check boxes each time the user
    ''' clicks cell content.
    ''' </summary>
    Private Sub DgvVTMList_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvVTMList.CellContentClick

        Try

            ' Hides the previous run's progress bar and count label as soon as the selection
            ' changes.
            Me.PBDownload.Visible = False
            Me.lblCount.Visible = False
            Dim selectedCount As Integer = 0

            ' EditedFormattedValue includes the uncommitted edit, so a click on a check box is
            ' seen at once. CStr of its Boolean gives "True" or "False", never an empty string, so
            ' any such click enables both buttons here, and the count below decides whether they
            ' stay enabled.
            If ((Me.DgvVTMList.CurrentCell IsNot Nothing) AndAlso Not String.IsNullOrEmpty(CStr(Me.DgvVTMList.CurrentCell.EditedFormattedValue))) Then
                Me.BtnDelete.Enabled = True
                Me.BtnDownload.Enabled = True
            End If
            For Each DgRow As DataGridViewRow In Me.DgvVTMList.Rows
                ' Column 1 is the check box column filled by LoadGrid. The edited value is read
                ' because CellContentClick fires before the new check state is committed to Value.
                ' The comparison with True is late-bound, because Option Strict is not on.
                If DgRow.Cells(1).EditedFormattedValue = True Then
                    selectedCount += 1
                End If
            Next

            If (selectedCount = 0) Then
                Me.BtnDelete.Enabled = False
                Me.BtnDownload.Enabled = False
            End If
            ' Example: with 3 rows, ticking the third box gives selectedCount 3 and checks the
            ' select-all box, whose handler then sets every Value to True. Unticking one row gives
            ' 2, so the box is unchecked, and its handler keeps the other two rows ticked because
            ' not every row is still ticked.
            If selectedCount = Me.DgvVTMList.RowCount Then
                Me.ChkSelectAll.Enabled = True
                Me.ChkSelectAll.Checked = True
            Else
                Me.ChkSelectAll.Checked = False
            End If
        Catch fEx As System.FieldAccessException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception when executing event." + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + fEx.Message, VTMobileCommon.EnumMessageType.Errors)
        End Try


    End Sub

#End Region

#Region " Download Button Click "

    ''' <summary>
    ''' Downloads each checked row in grid order. For each row it requests the record from the
    ''' presenter, retries or abandons the batch on a device failure, and offers a save dialog with
    ''' the suggested name. It then writes the built document to the chosen path and tracks saved
    ''' files in fileCount against the countFiles total.
    ''' </summary>
    Private Sub BtnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownload.Click

        Dim failedFiles As String
        Dim downloadedFiles As Integer
        Dim filepath As String
        Dim saveFileDialog1 As SaveFileDialog

        Try
            failedFiles = ""
            PBDownload.Visible = False
            lblCount.Text = Nothing
            Dim fileCount As Integer = 0

            PBDownload.Value = 0
            Me.CountSelectedRows()
            ' Maximum 101 matches the 101 unit steps the fill loop adds after each save, so the
            ' bar, reset to 0 first, ends exactly full without passing its maximum.
            PBDownload.Maximum = 101
            PBDownload.Minimum = 0
            PBDownload.Style = System.Windows.Forms.ProgressBarStyle.Blocks

            ' Nothing checked: shows a plain message with style 0, OK only, and returns before any
            ' device request.
            If Me.countFiles = 0 Then
                MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20611::Please select files for downloading"), 0, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                Exit Sub
            End If
            ' Shows "0/N" before the first request, with N the checked count.
            Me.lblCount.Text = CStr(fileCount) + "/" + CStr(Me.countFiles) + ansurLang.Translate("GasFlowAnalyzer", "30143::Files are downloaded")

            For Each myrow As DataGridViewRow In DgvVTMList.Rows
                ' Reads the committed Value, which the select-all handler writes directly.
                If myrow.Cells(1).Value = True Then
                    ' fileCount counts only files actually saved, so this guard stops new requests
                    ' once as many files have been saved as were checked.
                    If (fileCount < Me.countFiles) Then
                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                        saveFileDialog1 = New SaveFileDialog
                        Dim cellvalue As String
                        ' Column 2 holds the trimmed entry text written by LoadGrid. The two
                        ' characters taken below are read as hex and passed on in decimal: the
                        ' characters 1F give 31, which becomes the string "31".
                        cellvalue = CStr(myrow.Cells(2).Value)
                        ' Takes the two hex digits (the file's number) at positions 1 and 2 of the listed entry,
                        ' skipping the first character. An entry shorter than three characters
                        ' raises ArgumentOutOfRangeException, which the ArgumentException catch
                        ' logs and rethrows.
                        filepath = CStr(Convert.ToInt32(cellvalue.Substring(1, 2), 16))

                        Dim dialogResult1 As MsgBoxResult
' Retry target: choosing Retry below sends the same request again, with no limit on the number of
' attempts.
Start:
                        VTMDataDisplayPresenter.DownloadFile(filepath)
                        ' Both presenter flags must be True after the request; either one being
                        ' False counts as a failed transfer.
                        If (VTMDataDisplayPresenter.IsDeviceChecked AndAlso VTMDataDisplayPresenter.IsParsed) = False Then
                            ' Style 5 shows Retry and Cancel buttons.
                            dialogResult1 = MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20940::Device communication failed, Please try again "), 5, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                            If (dialogResult1 = MsgBoxResult.Retry) Then
                                Me.Refresh()
                                System.Windows.Forms.Cursor.Current = Cursors.Arrow
                                GoTo Start
                            End If
                            ' Cancel abandons the whole batch: every check box is cleared, the
                            ' buttons are disabled and the loop is left. Files saved earlier in
                            ' this run stay on disk, and the final label shows the shortfall in
                            ' red.
                            System.Windows.Forms.Cursor.Current = Cursors.Arrow

                            For Each row As DataGridViewRow In Me.DgvVTMList.Rows
                                row.Cells(1).Value = False
                            Next
                            ' Setting Checked to False runs the select-all handler, which finds no
                            ' row ticked and so clears nothing more.
                            Me.ChkSelectAll.Checked = False
                            Me.BtnDelete.Enabled = False
                            Me.BtnDownload.Enabled = False

                            Exit For
                        End If
                        ' The dialog is prepared, and the progress bar shown, before FileName is
                        ' tested, even when the loop then stops because no name was supplied.
                        With saveFileDialog1
                            .DefaultExt = ".Mtr"
                            .FileName = Me.FileName

                            .Filter = "Mtr Files(*.mtr)|*.mtr"
                            .FilterIndex = 1
                            .OverwritePrompt = True
                            .Title = "Save File Dialog"

                        End With
                        Me.PBDownload.Visible = True
                        ' FileName was cleared after the previous file, so Nothing here means this
                        ' request supplied no name. The rest of the batch is skipped, and the
                        ' dialog created for this row is never shown.
                        If Me.FileName Is Nothing Then
                            Exit For
                        End If
                        ' OverwritePrompt makes the dialog itself ask before an existing file is
                        ' chosen, so Save below overwrites without asking again.
                        If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            Try
                                ' Counted as soon as the user confirms the dialog.
                                fileCount = fileCount + 1
                                Me.Refresh()
                                System.Windows.Forms.Cursor.Current = Cursors.Arrow
                                ' What gets written is the last document CreateMtrFile built.
                                If Not Me.mtrFIle Is Nothing Then
                                    PBDownload.Value = 0
                                    mtrFIle.Save(saveFileDialog1.FileName)
                                    ' Cleared so that the next checked row depends on its own
                                    ' request to supply a name.
                                    Me.FileName = Nothing
                                    Me.lblCount.Visible = True
                                    Me.lblCount.ForeColor = System.Drawing.Color.Black
                                    Me.lblCount.Text = CStr(fileCount) + "/" + CStr(Me.countFiles) + ansurLang.Translate("GasFlowAnalyzer", "30143::Files are downloaded")
                                    ' Fills the bar from 0 to its Maximum of 101 in unit steps.
                                    ' The bar was reset just above, so it shows full for each
                                    ' saved file rather than overall progress.
                                    For i As Integer = 0 To 100
                                        Me.PBDownload.Value += 1
                                    Next
                                    ' Unticking the saved row and the select-all box leaves only
                                    ' unsaved rows checked; the select-all handler then sees fewer
                                    ' than all rows ticked and clears nothing else.
                                    myrow.Cells(1).Value = False
                                    ChkSelectAll.Checked = False

                                End If
                            Catch
                                Throw
                            Finally
                                saveFileDialog1.Dispose()
                                saveFileDialog1 = Nothing
                            End Try
                        Else
                            ' User cancelled the save dialog: the file is not counted, the running
                            ' total turns red, and the loop moves on to the next checked row
                            ' rather than stopping.
                            Me.lblCount.Visible = True
                            Me.lblCount.ForeColor = System.Drawing.Color.Red
                            Me.lblCount.Text = CStr(fileCount) + "/" + CStr(Me.countFiles) + ansurLang.Translate("GasFlowAnalyzer", "30143::Files are downloaded")
                            System.Windows.Forms.Cursor.Current = Cursors.Arrow
                            Me.Refresh()
                            saveFileDialog1.Dispose()
                            saveFileDialog1 = Nothing
                            ' Cleared here too, so the next row's request must supply a fresh
                            ' name.
                            Me.FileName = Nothing

                        End If
                    End If

                End If
            Next
            ' Final colour is green only when every checked row was saved; for example, 2 saved of
            ' 3 checked shows "2/3" in red.
            If fileCount <> Me.countFiles Then
                Me.lblCount.ForeColor = System.Drawing.Color.Red
                Me.lblCount.Text = CStr(fileCount) + "/" + CStr(Me.countFiles) + ansurLang.Translate("GasFlowAnalyzer", "30143::Files are downloaded")
            Else
                Me.lblCount.ForeColor = System.Drawing.Color.Green
                Me.lblCount.Text = CStr(fileCount) + "/" + CStr(Me.countFiles) + ansurLang.Translate("GasFlowAnalyzer", "30143::Files are downloaded")

            End If

            If (failedFiles.Length <> 0) Then
                Dim failedText As String = ansurLang.Translate("GasFlowAnalyzer", "20941::Files are") + downloadedFiles.ToString(System.Threading.Thread.CurrentThread.CurrentCulture) + "(" + failedFiles + ")" + ansurLang.Translate("GasFlowAnalyzer", "20942::not downloaded ,please try Again")
                MessageBox.Show(failedText, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            End If

            ' Recount after the run: saved rows were unticked, so countFiles now holds only the
            ' rows still checked, and zero disables both buttons.
            System.Windows.Forms.Cursor.Current = Cursors.Arrow
            Me.countFiles = 0
            Me.CountSelectedRows()
            If Me.countFiles = 0 Then
                Me.BtnDelete.Enabled = False
                Me.BtnDownload.Enabled = False
            End If

        Catch icoEx As System.Runtime.InteropServices.COMException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while downloading the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + icoEx.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        Catch fExc As System.IO.FileNotFoundException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while downloading the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + fExc.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        Catch exp1 As VTMobileCommon.VTMobileDownloadException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while downloading the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + exp1.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        Catch aExc As System.ArgumentException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while downloading the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + aExc.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        End Try

    End Sub

#End Region

#Region "Datagrid Operations"

    ''' <summary>
    ''' Counts the number of rows selected
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub CountSelectedRows()
        Try
            ' With select-all checked, every row counts without its cells being read. Otherwise
            ' only rows whose committed column-1 Value is True are counted. Callers read the
            ' result from countFiles, which is zero on an empty grid or when nothing is ticked.
            Me.countFiles = 0
            If Me.ChkSelectAll.Checked = True Then
                Me.countFiles = Me.DgvVTMList.RowCount
            Else
                For Each myRow As DataGridViewRow In Me.DgvVTMList.Rows
                    If myRow.Cells(1).Value = True Then
                        Me.countFiles = Me.countFiles + 1
                    End If

                Next
            End If
        Catch ex As Exception
            ' Logged, then rethrown to the calling handler.
            VTMobileCommon.LogClass.LogMessages(Me, "Exception when executing event." + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs both when the user clicks the box and when code sets Checked, which the grid click,
    ''' download and delete code all do.
    ''' </summary>
    Private Sub ChkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectAll.CheckedChanged
        Try
            Dim counter As Integer
            ' Checked: ticks every row and enables both actions.
            If Me.ChkSelectAll.Checked = True Then
                For Each myRow As DataGridViewRow In Me.DgvVTMList.Rows
                    myRow.Cells(1).Value = True
                Next
                Me.BtnDelete.Enabled = True
                Me.BtnDownload.Enabled = True
            Else
                ' Unchecked: rows are cleared only if every row is still ticked, which is the case
                ' when the user unticked the box itself. When code unticks it after one row
                ' changed, fewer rows are ticked and the others are kept. Example: with 4 rows,
                ' the user unticks the box, counter reaches 4 and all are cleared. After a
                ' download unticks one saved row, counter is 3 and the remaining ticks stay.
                For Each myRow As DataGridViewRow In Me.DgvVTMList.Rows
                    If myRow.Cells(1).EditedFormattedValue = True Then
                        counter = counter + 1
                    End If
                Next
                ' On an empty grid, counter and Rows.Count are both 0, so this branch runs and
                ' only disables the buttons.
                If counter = Me.DgvVTMList.Rows.Count Then
                    For Each myRow As DataGridViewRow In Me.DgvVTMList.Rows
                        myRow.Cells(1).Value = False
                    Next
                    Me.BtnDelete.Enabled = False
                    Me.BtnDownload.Enabled = False
                End If
            End If
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, "Exception when executing event." + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        End Try
    End Sub

#End Region

#Region "Public Properties"

    Public Property Parameters() As System.Collections.Generic.KeyValuePair(Of String, String)()
        Get
            Return Me.parameter
        End Get
        Set(ByVal value As System.Collections.Generic.KeyValuePair(Of String, String)())
            Me.parameter = value
        End Set
    End Property

    Public Property Key() As String()
        Get
            Return Me.keys
        End Get
        Set(ByVal value As String())
            Me.keys = value
        End Set
    End Property

    Public Property SaveDate() As Date
        Get
            Return Me.fDate
        End Get
        Set(ByVal value As Date)
            Me.fDate = value
        End Set
    End Property

    ''' <summary>
    ''' Gets the name of the file to be downloaded
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Public Property FileName() As String Implements VTMDataDownloadPresenter.IVTMDataDisplayView.FileName
        Get
            ' Written from outside through the view interface and read by the download loop as the
            ' suggested save name; the loop treats Nothing as the end of the batch.
            Return Me.downloadedFileName
        End Get
        Set(ByVal Value As String)
            Me.downloadedFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the name of the Com port selected for the communication 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SelectedProtName() As String Implements VTMDataDownloadPresenter.IVTMDataDisplayView.SelectedProtName
        Get
            ' Reads and writes the Shared selectedPort, so setting it on one instance changes it
            ' for all instances.
            Return VTMobileDataDisplay.selectedPort
        End Get
        Set(ByVal value As String)
            VTMobileDataDisplay.selectedPort = value
        End Set

    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Lists the files and displays in the screen
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub LoadGrid(ByVal parsedListData() As String) Implements VTMDataDownloadPresenter.IVTMDataDisplayView.LoadGrid
        ' Counts the rows added. It stays 0 when the first entry is Nothing, which leaves the
        ' select-all box disabled.
        Dim Flag As Integer
        Try
            ' A Nothing array is treated as failed communication and handled in the Else branch;
            ' otherwise one row is added per entry.
            If (Not (parsedListData Is Nothing)) Then
                ' Reads at most 18 entries and stops at the first Nothing. The array must
                ' therefore hold 18 elements or contain a Nothing before its end. A shorter array
                ' with no Nothing raises IndexOutOfRangeException, which neither Catch below
                ' handles.
                For Counter As Integer = 0 To 17 Step 1
                    If parsedListData(Counter) Is Nothing Then
                        Exit For
                    End If
                    Flag = Flag + 1
                    Dim dgv As New DataGridViewRow
                    ' Rows are addressed by Counter, which matches the newly added row only when
                    ' the grid is empty on entry.
                    DgvVTMList.Rows.Add(dgv)
                    ' Column 0 shows a 1-based number and column 1 an editable, unticked check
                    ' box. Column 2 holds the trimmed entry from which the download and delete
                    ' code later cut the hex digits.
                    DgvVTMList.Rows(Counter).Cells(0).Value = (Counter + 1)
                    DgvVTMList.Rows(Counter).Cells(1).ReadOnly = False
                    DgvVTMList.Rows(Counter).Cells(1).Value = False
                    DgvVTMList.Rows(Counter).Cells(2).Value = Trim(parsedListData(Counter).ToString)
                Next
                ' Restores the arrow cursor that was set to wait during Load.
                Cursor = Cursors.Arrow
                If Flag = 0 Then
                    Me.ChkSelectAll.Enabled = False
                Else
                    Me.ChkSelectAll.Enabled = True
                End If
            Else
                Me.Cursor = Cursors.Arrow
                MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20940::Device communication failed, Please try again "), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                Me.Close()
            End If
        Catch exp As ArgumentNullException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while listing the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + exp.Message, VTMobileCommon.EnumMessageType.Errors)
        Catch exp2 As ArgumentOutOfRangeException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while listing the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + exp2.Message, VTMobileCommon.EnumMessageType.Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Deleting a file from device memory
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub DeleteFromMemory()
        ' There are two paths. With select-all ticked, one request covers all of memory. Otherwise
        ' one request is sent per ticked row, each with its own retry loop. Rows answered with ACK
        ' are collected in indexForDeletion and removed after the loop. logCounter counts requests
        ' that passed the device check, and flag records that the user cancelled after a failure.
        Dim selectedIndex As Integer
        Dim indexForDeletion As List(Of Integer)
        Dim logCounter As Integer
        Dim flag As Boolean
        Dim filePath As String
        Dim cellValue As String
        Try
            ' Clears the previous download's label and hides its progress bar.
            Me.lblCount.Text = Nothing
            Me.PBDownload.Visible = False
            indexForDeletion = New List(Of Integer)
            Dim myRow As DataGridViewRow
            Dim dialogResult As MsgBoxResult
            ' countFiles limits how many per-row requests are sent below.
            Me.CountSelectedRows()
            If ChkSelectAll.Checked = True Then
                ' Sends one request with the value 255 instead of a row's number, and treats the
                ' whole grid as one result.
                VTMDataDisplayPresenter.DeleteFromMemory("Delete", 255)
                ' ACK disables all controls and clears every row. Any other reply leaves the grid
                ' untouched and picks the message by IsDeviceChecked.
                If VTMDataDisplayPresenter.ParsedDeleteMessage = "ACK" Then
                    Me.ChkSelectAll.Enabled = False
                    Me.BtnDelete.Enabled = False
                    Me.BtnDownload.Enabled = False
                    System.Windows.Forms.Cursor.Current = Cursors.Arrow
                    MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20612::Files are deleted successfully "), 0, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                    Me.DgvVTMList.Rows.Clear()
                ElseIf (Not VTMDataDisplayPresenter.IsDeviceChecked) Then
                    MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20940::Device communication failed, Please try again "), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                Else
                    MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20613::Files are not deleted, please try again"), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                End If
            Else

                For selectedIndex = 0 To (Me.DgvVTMList.RowCount - 1) Step 1
                    myRow = Me.DgvVTMList.Rows(selectedIndex)
                    cellValue = CStr(Me.DgvVTMList.Rows(selectedIndex).Cells(2).Value)
                    ' The identifier is cut from every row, not only from checked rows, so every
                    ' entry must be at least three characters long. For checked rows, those two
                    ' characters must be hex digits. A failure here is logged by the
                    ' general Catch, and the remaining rows are not processed.
                    filePath = cellValue.Substring(1, 2)

                    If myRow.Cells(1).Value = True Then
                        ' Stops sending once logCounter reaches the checked count.
                        If logCounter < Me.countFiles Then
' Retry target for a failed device check; each Retry sends the same request again, without a
' limit.
Start:
                            ' The two characters are parsed as hex, so 1F is sent as 31.
                            VTMDataDisplayPresenter.DeleteFromMemory("Delete", Convert.ToInt32(filePath, 16))
                            If (VTMDataDisplayPresenter.IsDeviceChecked) = False Then
                                ' Style 5 shows Retry and Cancel. On Cancel, flag is set, every
                                ' check box is cleared and the row loop is left, but rows already
                                ' answered with ACK are still removed below.
                                dialogResult = MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20940::Device communication failed, Please try again "), 5, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                                Me.Refresh()
                                If (dialogResult = MsgBoxResult.Retry) Then
                                    GoTo Start
                                Else
                                    flag = True
                                    System.Windows.Forms.Cursor.Current = Cursors.Arrow
                                    For Each row As DataGridViewRow In Me.DgvVTMList.Rows
                                        row.Cells(1).Value = False
                                    Next
                                    Exit For
                                End If
                            End If
                            ' Counted only after the device check passes, so it matches the number
                            ' of requests whose reply is inspected.
                            logCounter = logCounter + 1
                            If VTMDataDisplayPresenter.ParsedDeleteMessage = "ACK" Then
                                If ChkSelectAll.Checked = True Then
                                    ChkSelectAll.Checked = False
                                End If
                                ' Indices are added in ascending row order, which the removal loop
                                ' depends on.
                                indexForDeletion.Add(myRow.Index)
                            End If

                        End If
                    End If
                Next
                ' Each removal shifts later rows up by one, so the counter-th index is reduced by
                ' counter. Example: indices 1, 3 and 4 become RemoveAt(1), RemoveAt(2),
                ' RemoveAt(2), which removes exactly the original rows 1, 3 and 4.
                For counter As Integer = 0 To indexForDeletion.Count - 1 Step 1
                    Me.DgvVTMList.Rows.RemoveAt(indexForDeletion.Item(counter) - counter)
                Next

                ' Both buttons are disabled in either case, and select-all stays usable only while
                ' rows remain. The numbers in column 0 of the remaining rows are kept as they
                ' were.
                If (Me.DgvVTMList.RowCount) <= 0 Then
                    Me.BtnDelete.Enabled = False
                    Me.BtnDownload.Enabled = False
                    Me.ChkSelectAll.Enabled = False
                Else
                    Me.BtnDelete.Enabled = False
                    Me.BtnDownload.Enabled = False
                    Me.ChkSelectAll.Enabled = True
                End If
                ' Success needs every request that was sent to have been answered with ACK, with
                ' at least one sent. Example: 3 sent and 2 answered with ACK skips the success
                ' message. The next branches then choose by IsDeviceChecked between the
                ' communication and not-deleted messages. No message is shown when the user
                ' cancelled and flag is True.
                If indexForDeletion.Count = logCounter AndAlso indexForDeletion.Count <> 0 Then
                    MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20612::Files are deleted successfully "), 0, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                ElseIf (Not VTMDataDisplayPresenter.IsDeviceChecked) AndAlso flag = False Then
                    MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20940::Device communication failed, Please try again "), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                ElseIf flag = False Then
                    MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20613::Files are not deleted, please try again"), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                End If
            End If

        Catch exp1 As VTMobileCommon.VTMobileDownloadException
            Throw
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while deleting the files" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.Message, VTMobileCommon.EnumMessageType.Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Creating an xml file 
    ''' </summary>
    ''' <param name="vtmDataParser"></param>
    ''' <remarks></remarks>

    Public Sub CreateMtrFile(ByVal vtmDataParser As Object) Implements VTMDataDownloadPresenter.IVTMDataDisplayView.CreateMtrFile
        ' Builds the export document by loading an embedded XML template and writing the parser's
        ' values into it at fixed child-node positions, then stores it in mtrFIle. Every position
        ' is a ChildNodes index, which counts all child nodes, comments included. Any change to
        ' the template's node order therefore shifts the values into different elements.
        Try
            Dim resources As System.Reflection.Assembly
            Dim path As String
            Dim mtrElement As Xml.XmlElement
            path = "VTMobileCommon"
            ' Loads the assembly named VTMobileCommon and reads its embedded resource
            ' VTMobileCommon.Template.mtr; GetManifestResourceStream returns Nothing when no
            ' resource has that name.
            resources = System.Reflection.Assembly.Load(path)
            Dim templateStream As System.IO.Stream = resources.GetManifestResourceStream(path + ".Template.mtr")
            Dim myReader As Xml.XmlTextReader = New Xml.XmlTextReader(templateStream)
            Dim tempMtrFile As Xml.XmlDocument = New Xml.XmlDocument
            tempMtrFile.Load(myReader)
            ' Closed right after loading, since the loaded document no longer needs the stream.
            templateStream.Close()

            ' vtmDataParser is typed Object, so every member used below is bound at run time. A
            ' missing member throws MissingMemberException, which the general Catch logs and
            ' rethrows. When Dtime is a string, CDate converts it using the current culture.
            Dim dateStr As Date = CDate(vtmDataParser.Dtime)
            ' Date element: the second child of the first child of the root's fourth child
            ' receives the six date parts as attribute text.
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(0).ChildNodes.Item(1), System.Xml.XmlElement)

            mtrElement.SetAttribute("Year", dateStr.Year)
            mtrElement.SetAttribute("Month", dateStr.Month)
            mtrElement.SetAttribute("Day", dateStr.Day)
            mtrElement.SetAttribute("Hour", dateStr.Hour)
            mtrElement.SetAttribute("Minute", dateStr.Minute)
            mtrElement.SetAttribute("Seconds", dateStr.Second)
            ' AppendChild on a node already in the tree moves it, so this element becomes the last
            ' child of its parent. The later paths go through a different branch and are not
            ' shifted by the move.
            tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(0).AppendChild(mtrElement)

            ' From here on, each measured parameter is one child of a fixed node. Child 1 gets the
            ' last-breath value, and children 2 to 5 get maximum, minimum, average and unit name
            ' from BreathParamStats. The stats index differs per parameter: node 1 uses 8, node 2
            ' uses 1, node 4 uses 0, node 6 uses 9, node 8 uses 10, node 10 uses 4, node 11 uses
            ' 6, node 12 uses 7, node 15 uses 5, node 18 uses 2 and node 19 uses 3.
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(1).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.RR 'Breath rate
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(1).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(8).ForceMax 'Breath rate
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(1).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(8).ForceMin 'Breath rate
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(1).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(8).ForceAvg 'Breath rate
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(1).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(8).UnitName 'Breath rate

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.MV  'Minute Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(1).ForceMax  'Minute Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(1).ForceMin  'Minute Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(1).ForceAvg  'Minute Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(1).UnitName  'Minute Volume

            ' Nodes 3, 5, 7, 9, 16 and 17 receive only their last-breath value in child 1; their
            ' children 2 to 5 keep the template text.
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(3).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.TVI  'Tidal Volume

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.TVE 'Exhaled Tidal Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(0).ForceMax   'Exhaled Tidal Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(0).ForceMin   'Exhaled Tidal Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(0).ForceAvg   'Exhaled Tidal Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(0).UnitName  'Exhaled Tidal Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(5).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.IE 'Inspiration/Exhalation Ratio

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.TI  'Inspiration Time
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(9).ForceMax   'Inspiration Time
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(9).ForceMin  'Inspiration Time
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(9).ForceAvg   'Inspiration Time
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(9).UnitName  'Inspiration Time

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(7).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.HoldTI 'Inspiration Hold Time

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(8).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.TE
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(8).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(10).ForceMax
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(8).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(10).ForceMin
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(8).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(10).ForceAvg
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(8).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(10).UnitName

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(9).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.HoldTE

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(10).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.PIP 'Peak Inspaired Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(10).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(4).ForceMax  'Peak Inspaired Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(10).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(4).ForceMin  'Peak Inspaired Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(10).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(4).ForceAvg  'Peak Inspaired Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(10).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(4).UnitName  'Peak Inspaired Pressure

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(11).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.IPP 'Intrapulmonary pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(11).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(6).ForceMax  'Intrapulmonary pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(11).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(6).ForceMin  'Intrapulmonary pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(11).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(6).ForceAvg  'Intrapulmonary pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(11).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(6).UnitName  'Intrapulmonary pressure

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(12).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.MAP  'Mean Airway Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(12).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(7).ForceMax   'Mean Airway Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(12).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(7).ForceMin  'Mean Airway Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(12).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(7).ForceAvg   'Mean Airway Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(12).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(7).UnitName   'Mean Airway Pressure

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(15).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.PEEP 'Peak End Expiratory Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(15).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(5).ForceMax   'Peak End Expiratory Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(15).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(5).ForceMin   'Peak End Expiratory Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(15).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(5).ForceAvg   'Peak End Expiratory Pressure
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(15).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(5).UnitName   'Peak End Expiratory Pressure

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(16).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.ASSISTP   'Assisted percent

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(17).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.MINP 'Minute Pressure

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(18).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.PIF  'Peak Inspiration Flow Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(18).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(2).ForceMax 'Peak Inspiration Flow Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(18).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(2).ForceMin 'Peak Inspiration Flow Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(18).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(2).ForceAvg 'Peak Inspiration Flow Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(18).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(2).UnitName 'Peak Inspiration Flow Volume

            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(19).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.LastbreathParameters.PEF  'Peak Expiratory Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(19).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(3).ForceMax 'Peak Expiratory Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(19).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(3).ForceMin 'Peak Expiratory Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(19).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(3).ForceAvg 'Peak Expiratory Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(19).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BreathParamStats(3).UnitName 'Peak Expiratory Flow
            'resistance
            Dim resist As String

            ' Resistance is the last-breath TVE divided by the difference between IPP and PEEP; a
            ' zero difference gives "---" instead of a division. Example: TVE 500, IPP 25 and PEEP
            ' 5 give 500 / 20 = 25, written as "25". CStr uses the current culture for fractional
            ' results.
            If vtmDataParser.LastbreathParameters.IPP - vtmDataParser.LastbreathParameters.PEEP <> 0 Then

                resist = CStr((vtmDataParser.LastbreathParameters.TVE) / (vtmDataParser.LastbreathParameters.IPP - vtmDataParser.LastbreathParameters.PEEP))
            Else
                resist = "---"
            End If

            ' Node 21 gets the resistance text in child 1. Nodes 0, 13, 14, 20, 22 and 24 of this
            ' branch are never written and keep their template content.
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(21).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = resist 'Resistance

            ' Node 23 takes BarometricPressure as it is.
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(23).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.BarometricPressure 'BarometricPressure

            ' Five comma-separated sample lists are built in one pass over SignalBuffer. With a
            ' SignalCount of 0, the loop does not run and all the lists stay empty.
            Dim flowlist As String = ""
            Dim apresslist As String = ""
            Dim volumelist As String = ""
            Dim hpresslist As String = ""
            Dim secondApressList As String = ""


            ' The upper bound is inclusive, so the loop ends at SignalCount - 1: the SignalCount
            ' samples the parser read.
            For Counter As Integer = 0 To CInt(vtmDataParser.SignalCount) - 1
                ' Each list gets a comma before every value except the first, since an empty list
                ' means nothing has been added yet. Example: flow samples 1, 2 and 3 produce
                ' "1,2,3". IIf evaluates both of its branches every time, so each sample's member
                ' is read twice.
                Dim condition As Boolean = Not (String.IsNullOrEmpty(flowlist))
                Dim flowWithComma As String = flowlist + ","

                flowlist = CStr(IIf(condition, flowWithComma & vtmDataParser.SignalBuffer(Counter).Flow, vtmDataParser.SignalBuffer(Counter).Flow))
                Dim condition1 As Boolean = Not (String.IsNullOrEmpty(apresslist))
                Dim apressWithComma As String = apresslist + ","
                apresslist = CStr(IIf(condition1, apressWithComma & vtmDataParser.SignalBuffer(Counter).Apress, vtmDataParser.SignalBuffer(Counter).Apress))
                Dim condition2 As Boolean = Not (String.IsNullOrEmpty(volumelist))
                Dim volumeWithComma As String = volumelist + ","
                volumelist = CStr(IIf(condition2, volumeWithComma & vtmDataParser.SignalBuffer(Counter).Volume, vtmDataParser.SignalBuffer(Counter).Volume))
                Dim condition3 As Boolean = Not (String.IsNullOrEmpty(hpresslist))
                Dim hpressWithComma As String = hpresslist + ","
                hpresslist = CStr(IIf(condition3, hpressWithComma & vtmDataParser.SignalBuffer(Counter).Hpress, vtmDataParser.SignalBuffer(Counter).Hpress))
                Dim condition4 As Boolean = Not (String.IsNullOrEmpty(secondApressList))
                Dim secondApressWithComma As String = secondApressList + ","
                ' APress and Apress name the same member, because Visual Basic names are
                ' case-insensitive, so secondApressList ends up with the same text as apresslist.
                secondApressList = CStr(IIf(condition4, secondApressWithComma & vtmDataParser.SignalBuffer(Counter).APress, vtmDataParser.SignalBuffer(Counter).APress))


            Next

            ' Graph section: node 25 leads down to graph nodes at indices 2 to 7. Each graph's
            ' child 0 holds limit values written as minimum, maximum, minimum, maximum, and the
            ' graph's child 1 gets a sample list. Graph 2 uses limit children 3 to 6 with
            ' SignalStats(0) and flowlist. Graphs 3 and 4 use children 2 to 5 with SignalStats(2)
            ' and, respectively, apresslist and secondApressList. Graphs 5 and 6 use children 1 to
            ' 4 with SignalStats(3) and hpresslist, then SignalStats(1) and volumelist.
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(0).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(0).ForceMin 'Paw
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(0).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(0).ForceMax  'Paw
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(0).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(0).ForceMin 'Paw
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(0).ChildNodes.Item(6), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(0).ForceMax 'Paw
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(2).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = flowlist 'Paw List

            'Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(3).ChildNodes.Item(0).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(2).ForceMin 'Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(3).ChildNodes.Item(0).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(2).ForceMax 'Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(3).ChildNodes.Item(0).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(2).ForceMin 'Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(3).ChildNodes.Item(0).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(2).ForceMax 'Flow
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(3).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = apresslist 'Flow List

            'apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(0).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(2).ForceMin 'Apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(0).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(2).ForceMax 'Apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(0).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(2).ForceMin 'Apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(0).ChildNodes.Item(5), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(2).ForceMax 'Apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(4).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = secondApressList 'Apress List

            'volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(5).ChildNodes.Item(0).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(3).ForceMin 'Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(5).ChildNodes.Item(0).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(3).ForceMax 'Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(5).ChildNodes.Item(0).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(3).ForceMin 'Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(5).ChildNodes.Item(0).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(3).ForceMax 'Volume
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(5).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = hpresslist 'Volume List

            'Hpress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(0).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(1).ForceMin 'Hpress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(0).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(1).ForceMax 'Hpress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(0).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(1).ForceMin 'Hpress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(0).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(1).ForceMax 'Hpress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(6).ChildNodes.Item(1), Xml.XmlElement)
            mtrElement.InnerText = volumelist 'Hpress List

            'Apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(7).ChildNodes.Item(0).ChildNodes.Item(1), Xml.XmlElement)
            ' Graph 7 gets only its limits, from SignalStats(4), in children 1 to 4; no sample
            ' list is written for it.
            mtrElement.InnerText = vtmDataParser.SignalStats(4).ForceMin 'Apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(7).ChildNodes.Item(0).ChildNodes.Item(2), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(4).ForceMax 'Apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(7).ChildNodes.Item(0).ChildNodes.Item(3), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(4).ForceMin 'Apress
            mtrElement = CType(tempMtrFile.DocumentElement.ChildNodes.Item(3).ChildNodes.Item(1).ChildNodes.Item(0).ChildNodes.Item(25).ChildNodes.Item(0).ChildNodes.Item(0).ChildNodes.Item(7).ChildNodes.Item(0).ChildNodes.Item(4), Xml.XmlElement)
            mtrElement.InnerText = vtmDataParser.SignalStats(4).ForceMax 'Apress

            ' Assigned only once the whole template has been filled, so the download handler never
            ' sees a half-filled document from this call.
            mtrFIle = tempMtrFile


        Catch icoEx As System.Runtime.InteropServices.COMException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while creating the mtr file" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + icoEx.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        Catch exp1 As VTMobileCommon.VTMobileDownloadException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while creating the mtr file" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + exp1.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        Catch fEx As System.IO.FileNotFoundException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while creating the mtr file" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + fEx.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while creating the mtr file" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.Message, VTMobileCommon.EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form
    ''' </summary>
    ''' <param name="deviceCheck"></param>
    ''' <remarks></remarks>

    Public Overloads Sub Close(ByVal deviceCheck As Boolean) Implements VTMDataDownloadPresenter.IVTMDataDisplayView.Close
        ' Adds an overload to the form's Close; the parameterless Me.Close() calls inside resolve
        ' to the inherited Form.Close, not back to this method. False shows the communication
        ' error first, and both branches then close the form.
        Try
            If deviceCheck = False Then
                MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20940::Device communication failed, Please try again "), 16, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                Me.Close()
            Else
                Me.Close()
            End If
        Catch exp As System.FieldAccessException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while closing the form" + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + exp.Message, VTMobileCommon.EnumMessageType.Errors)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the port selection dialog modally, blocking until it closes, then disposes it; nothing
    ''' is read back from the dialog here.
    ''' </summary>
    Public Sub SelectPort() Implements VTMDataDownloadPresenter.IVTMDataDisplayView.SelectPort
        Dim portselector As New SelectPort
        portselector.ShowDialog()
        portselector.Dispose()
    End Sub

#End Region


End Class
