Imports Common

''' <summary>
''' Presenter for the device-under-test grid. It keeps only the view passed to its constructor and
''' reads the data items and the grid from that view.
''' </summary>
Public Class DeviceUnderTestPresenter

#Region " Private fields "
    Private _IDeviceUnderTestView As IDeviceUnderTestView
#End Region

#Region " Constructor "
    ''' <summary>
    ''' The constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal objView As IDeviceUnderTestView)

        Try
            ' Only the reference is stored here. The view's TestSetupElement and grid are first
            ' used in LoadUserControl, so they must be ready by the time that runs.
            _IDeviceUnderTestView = objView
        Catch ex As GasFlowAnalyzerException
            ' Each handler logs the local time and the stack trace, then rethrows, so the caller
            ' still receives the original exception.
            LogMessages(Me, "Exception when creating new instance of the class." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + Environment.NewLine + " " + ex.StackTrace, EnumMessageType.Error)
            Throw
            'Catch any COM exeption and write into the log file and throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception when creating new instance of the class." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + Environment.NewLine + " " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception when creating new instance of the class." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + Environment.NewLine + " " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region

#Region " Public methods "
    ''' <summary>
    ''' Loading of UI related information in DeviceUnderTestView
    ''' </summary>
    ''' <remarks>LoadUserControl function is called from DeviceUnderTestView load event
    ''' This function loads Headers for the datagrid and the values related to those headers.</remarks>
    Public Sub LoadUserControl()
        Try

            Dim style As New DataGridViewCellStyle()
            Dim iCount As Integer = 0
            style.BackColor = Color.LightGray

            'Loop through to get the DUT information's. Add the type and update in the data grid
            For Each lDUTInfo As AnsurTypeLib.IDataItem In _IDeviceUnderTestView.TestSetupElement.DUTInfo

                'to add the datagrid with new row and header
                Dim Datagridrow As New DataGridViewRow()
                ' This adds one row per DUT item, in enumeration order. iCount indexes the row
                ' just added, which holds only while the grid starts with no rows.
                _IDeviceUnderTestView.DeviceUnderTestGrid.Rows.Add(Datagridrow)
                _IDeviceUnderTestView.DeviceUnderTestGrid.Rows(iCount).HeaderCell.Value = lDUTInfo.Caption

                ' In VB a Nothing string compares equal to String.Empty. A null data value
                ' therefore takes the Else branch, and the cell gets an empty string instead of
                ' Nothing.
                If lDUTInfo.data <> String.Empty Then

                    _IDeviceUnderTestView.DeviceUnderTestGrid.Rows(iCount).Cells(0).Value = lDUTInfo.data

                Else
                    _IDeviceUnderTestView.DeviceUnderTestGrid.Rows(iCount).Cells(0).Value = ""
                End If
                iCount = iCount + 1
            Next

        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception when loading the control." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + Environment.NewLine + " " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception when loading the control." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + Environment.NewLine + " " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception when loading the control." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + Environment.NewLine + " " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid's values back into the DUT information, in the order LoadUserControl
    ''' filled the rows.
    ''' </summary>
    Public Sub SaveDetails()
        Try
            Dim iCount As Integer = 0
            For Each lDUTInfo As AnsurTypeLib.IDataItem In _IDeviceUnderTestView.TestSetupElement.DUTInfo
                lDUTInfo.data = CStr(_IDeviceUnderTestView.DeviceUnderTestGrid.Rows(iCount).Cells(0).Value)
                iCount = iCount + 1
            Next
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception when saving the template." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception when saving the template." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception when saving the template." + System.DateTime.Now.ToString(Threading.Thread.CurrentThread.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region

End Class
