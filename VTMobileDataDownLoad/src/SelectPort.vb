' Lets the user pick one serial port from a grid and stores the choice in the shared
' VTMobileDataDisplay.SelectedProtName value. On load, each port name the machine reports becomes
' a grid row, and the row matching any stored name is ticked. Column 0 holds the tick box and
' column 1 the port name. Clicking a tick box clears the other rows, so OK reads back at most one
' ticked row. Cancel empties the shared name, and each handler logs COM and download exceptions
' with a timestamp before rethrowing them.
Imports System
Imports System.Runtime.InteropServices
Imports AnsurLng
Imports System.Globalization

Public Class SelectPort
    Dim ansurLang As New AnsurLng.CLanguageSet

    Private Sub SelectPort_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Row index of the next added row; this stays correct only because the grid starts
            ' empty and rows are appended in order, e.g. ports COM1 and COM3 land in rows 0 and 1.
            Dim intPortCount As Integer
            For Each strPortNames As String In My.Computer.Ports.SerialPortNames
                Dim dgrow As New DataGridViewRow
                DgvComportList.Rows.Add(dgrow)
                DgvComportList.Rows(intPortCount).Cells(1).Value = strPortNames
                intPortCount = intPortCount + 1
            Next
            'check whether downloader class have comport information
            If Not String.IsNullOrEmpty(VTMobileDataDisplay.SelectedProtName) Then
                'if comport name available in list, select that with checked condition
                For Each row As DataGridViewRow In DgvComportList.Rows

                    ' A stored "COM3" ticks row 1 in the example above; if no row matches, nothing
                    ' is ticked.
                    If row.Cells(1).Value = VTMobileDataDisplay.SelectedProtName Then
                        row.Cells(0).Value = True
                    End If
                Next
            End If

        Catch ex As VTMobileCommon.VTMobileDownloadException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while loading the Components" & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.CommonErrorMessage)
            Throw
        Catch ex As COMException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while loading the Components" & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.CommonErrorMessage)
            Throw

        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            'Get the selected port name and set in the downloader class
            For Each row As DataGridViewRow In DgvComportList.Rows
                ' The last ticked row wins; if none is ticked, the stored name keeps its earlier
                ' value.
                If row.Cells(0).Value = True Then
                    VTMobileDataDisplay.SelectedProtName = row.Cells(1).Value
                End If
            Next
            ' The form stays open with a prompt only when no port name is stored at all.
            If String.IsNullOrEmpty(VTMobileDataDisplay.SelectedProtName) Then
                MsgBox(ansurLang.Translate("GasFlowAnalyzer", "20985::Please select a comport and then press on ok to continue"), 0, ansurLang.Translate("GasFlowAnalyzer", "20634::VT Mobile Data Download"))
                Exit Sub
            End If
            Me.Close()

        Catch ex As VTMobileCommon.VTMobileDownloadException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while selecting the comport" & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.CommonErrorMessage)
            Throw
        Catch ex As COMException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while selecting the comport" & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.CommonErrorMessage)
            Throw
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' Emptying the shared name tells later readers that no port was chosen.
            VTMobileDataDisplay.SelectedProtName = ""
            Me.Close()
        Catch ex As VTMobileCommon.VTMobileDownloadException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while canceling the comport" & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.CommonErrorMessage)
            Throw
        Catch ex As COMException
            VTMobileCommon.LogClass.LogMessages(Me, "Exception while canceling the comport" & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.CommonErrorMessage)
            Throw
        End Try
    End Sub

    Private Sub DgvComportList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvComportList.CellContentClick
        Try
            ' EditedFormattedValue holds the tick box's pending state, which Value does not yet
            ' show during the click. When a box is being ticked, every row's committed value is
            ' reset to False so that earlier ticks are cleared.
            If e.ColumnIndex = 0 AndAlso DgvComportList.CurrentRow.Cells(0).EditedFormattedValue = True Then
                For Each row As DataGridViewRow In DgvComportList.Rows
                    row.Cells(0).Value = False
                Next
            End If
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, "Exception when executing event." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.CommonErrorMessage)
            Throw
        End Try
    End Sub
End Class
