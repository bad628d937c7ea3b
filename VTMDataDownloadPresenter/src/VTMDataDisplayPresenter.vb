' Drives a serial-port device through list, delete and download commands for a display view, and
' keeps status flags that callers read after each call. The constructor sets up logging and the
' port from XML settings. It then probes ports with a list command until a device answers or the
' user picks the saved default again, fills the view's grid and stores the working port.
' DeleteFromMemory and DownloadFile reuse the same DeviceHelper link. A download is retried while
' it yields no records, then parsed by VTMobileDataParser and handed to the view to write a file.
' The commands log and rethrow exceptions, while the constructor logs them and closes the view.
Imports VTMobileDataDownloadModel
Imports VTMobileCommon
Imports VTMobileCommon.LogClass
Imports System.Globalization

Public Class VTMDataDisplayPresenter
    Implements IDisposable
    ''' <summary>
    ''' Assigned only when the constructor finishes with a responding device, and DownloadFile
    ''' writes through it, so downloads depend on the constructor having reached that point.
    ''' </summary>
    Public VTMDispalyView As IVTMDataDisplayView
    ''' <summary>
    ''' Cleared only when the user returns to the default port after more than one failed open in
    ''' the constructor; DeleteFromMemory sets it back to True.
    ''' </summary>
    Public IsVisible As Boolean = True
    Private isDevice As Boolean = True
    ''' <summary>
    ''' Important flag for important check.
    ''' </summary>
    Public Property IsDeviceChecked() As Boolean
        Get
            Return isDevice
        End Get
        Set(ByVal value As Boolean)
            isDevice = value
        End Set
    End Property
    Private isParse As Boolean = True
    ''' <summary>
    ''' flag for check parsing.
    ''' </summary>
    Public Property IsParsed() As Boolean
        Get
            Return isParse
        End Get
        Set(ByVal value As Boolean)
            isParse = value
        End Set
    End Property

    Private isVTM As Boolean = True
    ''' <summary>
    ''' flag for check VTMobile.
    ''' </summary>
    Public Property IsVTMobile() As Boolean
        Get
            Return isVTM
        End Get
        Set(ByVal value As Boolean)
            isVTM = value
        End Set
    End Property
    Private VTMDataDownloadModel As VTMobileDataDownloadModel.DeviceHelper
    ''' <summary>
    ''' Replaced by a fresh instance at the start of the constructor.
    ''' </summary>
    Public DeviceHelper As DeviceHelper = New DeviceHelper
    Public VTMobileDataParser As VTMobileDataParser = New VTMobileDataParser
    Private parsedDownloadedData As ArrayList
    Public ParsedDeleteMessage As String
    ''' <summary>
    ''' Constructor with VTMDataDisplay form as parameter
    ''' loading parsed result of list command.
    ''' </summary>
    ''' <param name="VTMDataDisplayView"></param>
    ''' <remarks></remarks>
    Dim ansurLang As AnsurLng.CLanguageSet = New AnsurLng.CLanguageSetClass
    ''' <summary>
    ''' Counts list attempts whose link reported no VTMobile device; more than one such attempt
    ''' hides the view.
    ''' </summary>
    Dim openPortCount As Integer

    Public Sub New(ByVal VTMDataDisplayView As IVTMDataDisplayView)
        Try
            Dim loginforeader As New VTMobileCommon.logInfo
            DeviceHelper = New DeviceHelper()
            ' The settings object returned for this node drives logging; a Nothing result leaves
            ' logging setup untouched.
            loginforeader = CType(DeviceHelper.ReadFromXml("/DeviceCommunication/logInfo", loginforeader), VTMobileCommon.logInfo)
            If (loginforeader IsNot Nothing) Then
                VTMobileCommon.LogClass.LoggingRequired = CBool(loginforeader.logRequired)
                VTMobileCommon.LogClass.ConfigureLogger(loginforeader.fileSize, loginforeader.backupSize)
                VTMobileCommon.LogClass.LoggingFileName = loginforeader.fileName
            End If
            Dim serialPortReader As New SerialPortSettings
            serialPortReader = CType(DeviceHelper.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings/SerialPortSettings", serialPortReader), SerialPortSettings)
            VTMDataDisplayView.SelectedProtName = serialPortReader.PortSettings.DefaultPort
            ' An empty default port skips the first open and goes straight to asking the user for
            ' a port.
            Dim skipOpenPort As Boolean = String.IsNullOrEmpty(VTMDataDisplayView.SelectedProtName)
            ' Example: default COM1 fails (count 1), user picks COM3, which is opened and fails
            ' (count 2), then user picks COM1, which matches the default, so the loop ends with
            ' IsVisible False and COM1 is not reopened.
            Do
                If Not skipOpenPort Then
                    DeviceHelper.SIport = VTMDataDisplayView.SelectedProtName
                    Me.DeviceHelper.OpenDataLink("List", 0)
                    If Me.DeviceHelper.isVTMobile = False Then
                        openPortCount = openPortCount + 1
                        IsVTMobile = False
                    Else
                        Exit Do
                    End If
                End If
                skipOpenPort = False
                VTMDataDisplayView.SelectPort()
                ' Choosing the default port ends the loop before that port is opened again.
                If serialPortReader.PortSettings.DefaultPort = VTMDataDisplayView.SelectedProtName Then

                    If openPortCount > 1 Then
                        IsVisible = False
                    End If
                    Exit Do
                End If
            Loop


            ' A failed device check is tested before the VTMobile answer, and both return before
            ' the view is stored or its grid is filled.
            If Not Me.DeviceHelper.ISDeviceCheck Then
                Me.IsDeviceChecked = False
                Exit Sub
            End If
            If Not Me.DeviceHelper.isVTMobile Then
                Me.IsVTMobile = False
                Exit Sub
            End If
            Me.IsVTMobile = True
            VTMDispalyView = VTMDataDisplayView
            VTMDataDisplayView.LoadGrid(Me.DeviceHelper.ParsedListData)
            ' The port that answered is saved as the new default so it is tried first on the next
            ' run.
            serialPortReader.PortSettings.DefaultPort = VTMDispalyView.SelectedProtName
            Me.DeviceHelper.WriteToXml("/DeviceCommunication/Devices/Device/DeviceSettings/SerialPortSettings", serialPortReader)
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, ("Exception while listing the files") & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.Err)
            ' Passing True tells the view to close after a failure anywhere in setup.
            VTMDataDisplayView.Close(True)
        End Try
    End Sub

    ''' <summary>
    ''' Delete method for delete command
    ''' </summary>
    ''' <param name="deleteCommand"></param>
    ''' <param name="index"></param>
    ''' <remarks></remarks>
    Sub DeleteFromMemory(ByVal deleteCommand As String, ByVal index As Integer)
        Try
            ' Flags are reset first so results from an earlier command do not carry into this one.
            Me.IsVisible = True
            Me.IsParsed = True
            Me.IsDeviceChecked = True
            Me.DeviceHelper.OpenDataLink(deleteCommand, index)
            If Not Me.DeviceHelper.ISDeviceCheck Then
                Me.IsDeviceChecked = False
                Exit Sub
            End If
            ' Updated only when the device check passed; otherwise the previous message stays.
            Me.ParsedDeleteMessage = Me.DeviceHelper.ParsedDeleteMsg
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, ("Exception while deleting the files") & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.Err)
            ' Rethrown after logging so the caller still sees the failure.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Download command and loading to Vtm parse.
    ''' </summary>
    ''' <param name="rowIndex"></param>
    ''' <remarks></remarks>
    Public Sub DownloadFile(ByVal rowIndex As String)
        Try
            Dim downloadRetryCount As Integer
' Retry target: each jump back reopens the link for the same row.
dLonDwnload:
            Call DeviceHelper.OpenDataLink("Download", rowIndex)
            If Not Me.DeviceHelper.ISDeviceCheck Then
                Me.IsDeviceChecked = False
                Exit Sub
            Else
                Me.IsDeviceChecked = True
            End If

            Me.parsedDownloadedData = New ArrayList()
            ' IsParsed is read from the DeviceHelper type rather than the instance, and the body
            ' always exits after one pass, so this acts as an If.
            While VTMobileDataDownloadModel.DeviceHelper.IsParsed
                Me.IsParsed = True
                Me.parsedDownloadedData = DeviceHelper.ParsedDownloadedData
                ' Example: with retryListCount 2 and empty results each time, the link is opened
                ' three times before the empty list falls through.
                If parsedDownloadedData.Count <= 0 And downloadRetryCount < DeviceHelper.retryListCount Then
                    downloadRetryCount += 1
                    GoTo dLonDwnload
                End If
                Exit While
            End While
            ' If the device never reported parsed data, the list stays the empty one made above
            ' and IsParsed ends False.
            If Me.parsedDownloadedData.Count <> 0 Then
                Me.IsDeviceChecked = True
                ' The parser is loaded before its FileName is read, so the view gets the name of
                ' this download.
                VTMobileDataParser.LoadFromBuffer(Me.parsedDownloadedData)
                Me.VTMDispalyView.FileName = VTMobileDataParser.FileName
                Me.VTMDispalyView.CreateMtrFile(VTMobileDataParser)
            Else
                Me.IsParsed = False
            End If
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, ("Exception while downloading the files") & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.Err)
            Throw
        End Try
    End Sub

    Dim disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Try
            If Not Me.disposedValue Then
                If disposing Then
                    ' Only managed helpers are released, and only on an explicit Dispose call.
                    Me.DeviceHelper.Dispose()
                    If Me.VTMDataDownloadModel IsNot Nothing Then
                        Me.VTMDataDownloadModel.Dispose()
                    End If
                End If
            End If
            ' Set even when disposing is False, so any later call does nothing.
            Me.disposedValue = True
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, ("Exception while dosposing objects") & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.Err)
        End Try
    End Sub

#Region " IDisposable Support "
    ' Dispose() is called by the user and performs cleanup.
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Dispose(True)
            ' Finalization is suppressed because cleanup has already run.
            GC.SuppressFinalize(Me)
        Catch ex As Exception
            VTMobileCommon.LogClass.LogMessages(Me, ("Exception while dosposing objects") & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.Message, VTMobileCommon.EnumMessageType.Err)
        End Try
    End Sub
#End Region
End Class
