' A form that tells the user how to set the device's numeric filter to 'None', shows a warning
' when the filter mode handed in is non-zero, and keeps the "do not show again" choice in shared
' fields that outlive the form. FilterMode must be set before the form loads, because the
' warning's visibility is decided once during Load. A separate path scans ready FAT32 drives for a
' root Default.CFG and rewrites its Filter= line. It leaves a success flag and the translated mode
' name in instance fields. DisplaySuccessFailMessage reads those fields, so it must run after
' ChangeFilteringMode.
Imports System.Resources


Public Class VT305FilteringOption

#Region "Variables"

    ''' <summary>
    ''' Shared, so callers can read the choice after the form closes; it is cleared at each load and
    ''' then set again from the checkbox.
    ''' </summary>
    Public Shared IsDonotAnnoyMeChecked As Boolean = False

    Private rmHelpImages As ResourceManager

    ''' <summary>
    ''' Supplies LanguageSet for every visible string; the translated "None" text is also the value
    ''' DisplaySuccessFailMessage compares SetFilteringMode against.
    ''' </summary>
    Dim commonClassObject As New Common.PlugInConstants

    Dim isSuccessfullExecution As Boolean = False
    ''' <summary>
    ''' Holds the translated name of the last mode written by GetFileToModify; it stays Nothing
    ''' until a Default.CFG is rewritten with a mode from 0 to 3.
    ''' </summary>
    Dim SetFilteringMode As String
    Dim isFilteringModeChanged As Boolean
    Dim IsFilteringModeSet As Boolean = False

    ''' <summary>
    ''' Keeps the last checkbox state across form instances, so the next instance starts with the
    ''' same tick.
    ''' </summary>
    Public Shared previousChecked As Boolean
#End Region

#Region "Events"

    ''' <summary>
    ''' The flag is passed by reference, so a handler can change it and the raiser sees the new
    ''' value.
    ''' </summary>
    Public Event FilterStopNewTest(ByRef stopTestExecution As Boolean)

#End Region

    Public Shared FilterSettingStopStatus As Boolean
    ''' <summary>
    ''' Backing field for FilterMode; zero hides the non-optimum warning, any other value shows it.
    ''' </summary>
    Private filteringMode As Integer


    Private Sub VT305FilteringOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        ShowIcon = False
        Icon = My.Resources.Resources.F
        ' The flag is cleared before the checkbox is restored; if the next assignment changes the
        ' check state, CheckStateChanged runs and sets the flag from the checkbox again.
        IsDonotAnnoyMeChecked = False
        isSuccessfullExecution = False
        chkDonotAnnoyMeAgain.Checked = previousChecked
        LoadLanguageSupportForTheControls()
    End Sub

#Region "UI/Render"

    Private Sub LoadLanguageSupportForTheControls()
        lblIntroParagraphLine1.Text = commonClassObject.LanguageSet.Translate _
        ("VTPlus", "21028::The graph display for Ansur VT Plug-In for VT305 depends on the 'Numeric screen updated rate filter'")
        lblIntroParagraphLine2.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21044::setting on the VT305 device. Refer 'Graphical values' of VT305 user manual for more information")
        lblIntroParagraphLine3.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21029::For the best graph results on Ansur VT Plug-In make sure that the filter rate is 'None'")
        grbHelpTextBody.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21037::To Reset the filter rate setting")
        grpChangeFilteringMode.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21030::To change the filter rate settings  via Configuration Utility Web Page")
        lblStep1.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21031::1. Connect to the VT305 Configuration Utility Web Page via Ethernet as outlined in the VT305 User Manual.")
        lblStep2.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21032::2. Navigate to the 'Configure Miscellaneous' settings group.")
        lblStep3.Text = commonClassObject.LanguageSet.Translate _
               ("VTPlus", "21034::3. Change the 'Numeric value filter' setting to 'None'.")
        lblStep4.Text = commonClassObject.LanguageSet.Translate _
               ("VTPlus", "21035::4. Press the 'Close' button below to begin executing test.")
        lblNonZeroFilter.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21036::Note: Filter is currently set to a non-optimum value for use with VT Plug-In.")

        ' Decided only here during Load, so FilterMode must be assigned before the form is shown;
        ' for example, FilterMode = 2 shows the note and 0 hides it.
        If filteringMode = 0 Then
            lblNonZeroFilter.Visible = False
        Else
            lblNonZeroFilter.Visible = True
        End If
        lblHelpTextBody1.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21038::For the best graph result on VT305 it is recommended to reset rate filter back to 'High' after completion")
        lblHelpTextBody2.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21045::of the test from Ansur Plug-In.  Follow the same steps above and select 'High' to reset.")
        chkDonotAnnoyMeAgain.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21039::Do not show this window automatically for every")
        lblCheckBoxSecondline.Text = commonClassObject.LanguageSet.Translate _
               ("VTPlus", "21047::testguide, if you have set the filter rate to 'None'.")
        btnClose.Text = commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21041::Close")
    End Sub

#End Region

    ''' <summary>
    ''' The loop keeps going after a success, so every ready FAT32 drive with a root Default.CFG is
    ''' rewritten, and isSuccessfullExecution ends True if at least one was. An exception is logged,
    ''' and the flag keeps whatever earlier drives set.
    ''' </summary>
    Private Sub ChangeFilteringMode(ByVal requestedMode As String)
        Dim driveInfo() As System.IO.DriveInfo
        Dim counter As Integer
        Dim getFileStatus As Boolean
        Try
            counter = 0
            getFileStatus = False
            driveInfo = System.IO.DriveInfo.GetDrives()
            isSuccessfullExecution = False
            For driveCount As Integer = 0 To driveInfo.Length - 1
                ' IsReady is tested first because reading DriveFormat on a drive that is not ready
                ' throws.
                If driveInfo(driveCount).IsReady = True Then
                    If driveInfo(driveCount).DriveFormat = "FAT32" Then
                        Dim strPath As String = driveInfo(driveCount).RootDirectory.FullName
                        getFileStatus = GetFileToModify(strPath, requestedMode)
                        If getFileStatus = True Then
                            isSuccessfullExecution = True
                        End If
                    End If
                End If
            Next driveCount

        Catch ex As Exception
            Common.LogClass.LogMessages("Error while setting the filtering mode", "", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Searches only the top-level files of strPath, with a case-sensitive name match, so
    ''' "default.cfg" is skipped. It returns True after rewriting the first match. If the directory
    ''' exists but holds no match, the loop ends and the function returns the Boolean default,
    ''' False. Any exception also gives False.
    ''' </summary>
    Private Function GetFileToModify(ByVal strPath As String, ByVal requestedMode As String) As Boolean
        Try
            Dim RplcTxt As String
            If Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strPath) Then
                For Each FileName As String In Microsoft.VisualBasic.FileIO.FileSystem.GetFiles(strPath)
                    If String.Equals(System.IO.Path.GetFileName(FileName), "Default.CFG") Then
                        Using strReader As System.IO.StreamReader = New System.IO.StreamReader(FileName)


                            Dim strWriter As System.Text.StringBuilder = New System.Text.StringBuilder()

                            RplcTxt = "0"
                            RplcTxt = "Filter=" & requestedMode

                            Dim txtLine As String = strReader.ReadLine()
                            While Not txtLine Is Nothing
                                ' Each line starting with "Filter=" is replaced; for example,
                                ' "Filter=3" with requestedMode "0" becomes "Filter=0". Other
                                ' lines are copied unchanged, and every line is ended with a
                                ' newline by AppendLine.
                                If txtLine.StartsWith("Filter=") Then
                                    txtLine = RplcTxt
                                End If

                                strWriter.AppendLine(txtLine)

                                txtLine = strReader.ReadLine()
                            End While
                            ' The reader is closed before WriteAllText so the file is no longer
                            ' held open for reading when it is overwritten.
                            strReader.Close()
                            System.IO.File.WriteAllText(FileName, strWriter.ToString())
                        End Using
                        ' The string requestedMode is compared numerically with the integer cases,
                        ' so "2" matches Case 2; a number outside 0 to 3 leaves SetFilteringMode
                        ' as it was.
                        Select Case requestedMode
                            Case 0
                                SetFilteringMode = commonClassObject.LanguageSet.Translate _
                                ("VTPlus", "21053::None")
                            Case 1
                                SetFilteringMode = commonClassObject.LanguageSet.Translate _
                                ("VTPlus", "21051::Low")
                            Case 2
                                SetFilteringMode = commonClassObject.LanguageSet.Translate _
                                ("VTPlus", "21052::Medium")
                            Case 3
                                SetFilteringMode = commonClassObject.LanguageSet.Translate _
                                ("VTPlus", "21050::High")
                        End Select
                        IsFilteringModeSet = True

                        Return True
                    End If
                Next


            Else
                'no directory on that path
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Produces one of three message boxes from the state ChangeFilteringMode leaves behind.
    ''' </summary>
    Private Sub DisplaySuccessFailMessage()
        Dim SuccessNonZeroFilterMessage As String
        Dim SuccessNonZeroFilterMessage1 As String
        Dim SuccessZeroFilterMessage As String
        ' SetFilteringMode holds translated text, so it is compared with a fresh translation of
        ' "None". After writing mode "0" this branch runs; after mode "3" the next branch runs.
        If isSuccessfullExecution = True And SetFilteringMode = commonClassObject.LanguageSet.Translate _
        ("VTPlus", "21053::None") Then
            SuccessNonZeroFilterMessage = String.Format("{0}'{1}'.", commonClassObject.LanguageSet.Translate _
        ("VTPlus", "21025::Filter rate is set to "), SetFilteringMode)
            SuccessNonZeroFilterMessage1 = SuccessNonZeroFilterMessage & Environment.NewLine & commonClassObject.LanguageSet.Translate _
        ("VTPlus", "21026::Restart the VT305 device and on the device press 'No' when it displays 'Use as USB mass storage' or leave it without pressing")
            ' CType(0, MessageBoxOptions) passes no extra options.
            MessageBox.Show(SuccessNonZeroFilterMessage1, commonClassObject.LanguageSet.Translate("VTPlus", "21024::Ansur VT305 Plug-In"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
                                          CType(0, MessageBoxOptions))
        ElseIf isSuccessfullExecution = True And SetFilteringMode <> commonClassObject.LanguageSet.Translate _
                ("VTPlus", "21053::None") Then
            SuccessZeroFilterMessage = String.Format("{0}'{1}'.", commonClassObject.LanguageSet.Translate _
       ("VTPlus", "21025::Filter rate is set to "), SetFilteringMode)
            Dim SuccessZeroFilterMessage1 As String = String.Format("{0}{1}{2}", SuccessZeroFilterMessage, Environment.NewLine, commonClassObject.LanguageSet.Translate _
        ("VTPlus", "21043::Restart the VT305 device to run standalone."))
            MessageBox.Show(SuccessZeroFilterMessage1, commonClassObject.LanguageSet.Translate("VTPlus", "21024::Ansur VT305 Plug-In"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
                                          CType(0, MessageBoxOptions))
        Else
            Dim message As String = commonClassObject.LanguageSet.Translate _
        ("VTPlus", "21027::Unable to set filter settings. Please check whether USB cable is connected to VT305 from this PC properly and USB mass storage option is selected on VT305.")
            MessageBox.Show(message, commonClassObject.LanguageSet.Translate("VTPlus", "21024::Ansur VT305 Plug-In"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                          CType(0, MessageBoxOptions))

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub SetDonotAnnoyMeAgain()
        ' Copies the checkbox state into the shared flag that callers read after the form closes.
        If chkDonotAnnoyMeAgain.Checked = True Then
            IsDonotAnnoyMeChecked = True
        ElseIf chkDonotAnnoyMeAgain.Checked = False Then
            IsDonotAnnoyMeChecked = False
        End If
    End Sub

    Private Sub chkDonotAnnoyMeAgain_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDonotAnnoyMeAgain.CheckStateChanged
        SetDonotAnnoyMeAgain()
        ' CheckState is converted to Boolean: Unchecked gives False, while Checked or
        ' Indeterminate gives True.
        previousChecked = chkDonotAnnoyMeAgain.CheckState
    End Sub

    Private Sub chkDonotAnnoyMeAgain_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDonotAnnoyMeAgain.CheckedChanged
    End Sub

    Private Sub imgVT305_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#Region "Property"

    ''' <summary>
    ''' Read by LoadLanguageSupportForTheControls during Load, so assigning it after the form has
    ''' loaded does not change the warning.
    ''' </summary>
    Public Property FilterMode() As Integer
        Get
            Return filteringMode
        End Get
        Set(ByVal value As Integer)
            filteringMode = value
        End Set
    End Property

#End Region
End Class
