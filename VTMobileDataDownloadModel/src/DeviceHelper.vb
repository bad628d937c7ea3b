#Region "NameSpace"
Imports System.Threading
Imports System.Text
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.Net.IPAddress
Imports VTMobileCommon
Imports System.IO
Imports System.IO.Ports
Imports System.Xml
Imports System.Xml.XPath
#End Region

#Region "DevicecHelper Class"
Public Class DeviceHelper
    Implements IDisposable

#Region "Variables... "
    ''' <summary>loading the Configuration data to commandObject</summary>
    Private commandObject As Object
    ''' <summary>Interface for devicesettings</summary>
    Private iDeviceSettings As IDeviceSettings
    ''' <summary>Initialise the List Calss (Generic)</summary>
    Private byteList As New List(Of Byte)
    Private byteArray As New List(Of Byte)
    ''' <summary>Initialise the SerialPort object</summary>
    Private commPort As New SerialPort()
    ''' <summary>
    ''' Shared, so the hex text of the last reply is visible to every instance.
    ''' </summary>
    Private Shared _msg As String
#End Region

#Region "Declarations... "
    Private FinalCommand As System.Text.StringBuilder
    ''' <summary>Array of string that will store the Filelist data</summary>
    Dim listData() As String
    ''' <summary>Array of string that will store the DownoadedFile data</summary>
    Private downloadedData As New ArrayList
    ''' <summary>String for delete ack And Nack msg</summary>
    Dim deleteMsg As String = ""
    ''' <summary>Command Variable to initilise the command For ping,list,file download And file delete</summary>
    Dim Command As String = ""
    ''' <summary>Declaration of Byterange</summary>
    Public Shared IntCarriageReturn As Integer
    ''' <summary>
    ''' These Shared values are overwritten by each OpenDataLink call.
    ''' </summary>
    Public Shared IntCommandStart As Integer
    Public Shared IntParameterStart As Integer
    Public Shared IntStatusStart As Integer
    Public Shared ByteRange As Integer

#End Region
#Region "Enumeration"
    Public Enum MessageType
        Incoming
        Outgoing
        Normal
        Warning
        [Error]
    End Enum
#End Region

#Region "Constructor... "

#End Region

#Region "Property Declaration... "
    Private writeTimeout As Integer
    Private readTimeout As Integer
    Public Shared IntSignalString As Integer
    Private isDeviceChk As Boolean

    Private isComport As Boolean = True
    Private iport As String
    Public Property isDefaultComport() As Boolean
        Get
            Return Me.isComport
        End Get
        Set(ByVal value As Boolean)
            Me.isComport = value
        End Set
    End Property
    '<SUMMARY.If Parsing Successeded then it will set True,otherwise it will set False.>
    Public Shared IsParsed As Boolean
    Public PingAck As Boolean
    ''' <summary>
    ''' Also caps ping resends and ACK resends in WriteData, not only list commands.
    ''' </summary>
    Public retryListCount As Integer

    Public Property ISDeviceCheck() As Boolean
        Get
            Return isDeviceChk
        End Get
        Set(ByVal value As Boolean)
            isDeviceChk = value
        End Set
    End Property

    Private retryPingCount As Integer
    Private retryDeleteCount As Integer
    Private retryDownloadCount As Integer
    Private codeType As String
    Private retryCount As Integer
    ''' <summary> This property has been added to check current mobile is VTMobile or Not.</summary>
    ''' <value>It may accept VTMobileType(True,False).</value>
    Public isVTMobile As Boolean

    Public Property ParsedDownloadedData() As ArrayList
        Set(ByVal value As ArrayList)
            downloadedData = value
        End Set
        Get
            Return downloadedData
        End Get
    End Property

    Public Property SIport() As String
        Get
            Return iport
        End Get

        Set(ByVal value As String)
            iport = value
        End Set
    End Property

    Public Property ParsedListData() As String()
        Set(ByVal value As String())
            listData = value
        End Set
        Get
            Return listData
        End Get
    End Property

    Public Property ParsedDeleteMsg() As String
        Set(ByVal value As String)
            deleteMsg = value
        End Set
        Get
            Return deleteMsg
        End Get
    End Property

    ''' <summary>
    ''' Shared, so it is read by FindByte in every instance.
    ''' </summary>
    Private Shared iByteRange As Integer
    Private ValidateArray As List(Of Byte)
#End Region

#Region "Open Port"
    ''' <summary>
    ''' This method has been used to Open the Port according to Configuration settings..
    ''' </summary>
    ''' <param name="port"></param>
    ''' <param name="baudRate"></param>
    ''' <param name="dataBits"></param>
    ''' <param name="readTime"></param>
    ''' <param name="writeTime"></param>
    ''' <returns>It will return True After port Openned Successfully.</returns>
    ''' <remarks></remarks>
    Public Function OpenPort(ByVal port As String, ByVal baudRate As String, ByVal dataBits As Integer, ByVal readTime As Integer, ByVal writeTime As Integer) As Boolean
        ' Closes an already open port first, so a second call reopens it with the new settings. A
        ' failed Open returns False and clears isDefaultComport; Return Nothing in the outer
        ' handler also yields False.
        Try

            'Check if port is already open,If it is Then close the port
            If commPort.IsOpen Then commPort.Close()
            ' Set the serial port name
            commPort.PortName = port
            ' Set the BaudRate
            commPort.BaudRate = baudRate
            ' Set Parity
            commPort.Parity = Parity.None
            ' Set the databits
            commPort.DataBits = dataBits
            ' Set the StopBits
            commPort.StopBits = StopBits.One
            'Set readtimeout
            commPort.ReadTimeout = readTime
            'Set writetimeout
            commPort.WriteTimeout = writeTime
            'set RTS enable
            commPort.RtsEnable = True
            'set DtrEnable
            commPort.DtrEnable = True
            'set Handshake
            commPort.Handshake = Handshake.None
            'set ReadBufferSize
            commPort.ReadBufferSize = 16000
            Try
                'Opens a new serial port connection
                commPort.Open()
                Return True
            Catch
                isDefaultComport = False
                Return False
            End Try
        Catch comCom As COMException
            LogClass.LogMessages(Me, "Exception while opening the port" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & comCom.Message, EnumMessageType.Error)
            Return Nothing
        End Try
    End Function
#End Region

#Region "Open Data Link"

    ''' <summary>
    ''' This method will open the link with our host Device.
    ''' </summary>
    ''' <param name="code"></param>
    ''' <param name="index"></param>
    ''' <remarks></remarks>
    Public Sub OpenDataLink(ByVal code As String, ByVal index As String)
        ' Each call reloads settings, opens the port and pings. Only when the ping is answered
        ' does it send the List, Download or Delete command named by code; index is the file index
        ' for Download and Delete. Results are left in the Parsed properties, and the port is
        ' disposed in Finally.
        Try
            codeType = ""
            commandObject = New DeviceSettings
            ' A failure reading the configuration surfaces as XmlException from ReadFromXml;
            ' Finally still disposes the port.
            iDeviceSettings = CType(ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", commandObject), IDeviceSettings)
            ''Sets Serialport commands values to variables from DeviceSettings class
            IntCommandStart = iDeviceSettings.SerialPortSettings.PortSettings.StartString
            IntCarriageReturn = iDeviceSettings.SerialPortSettings.PortSettings.CarriageReturn
            IntParameterStart = iDeviceSettings.SerialPortSettings.PortSettings.ParameterString
            IntStatusStart = iDeviceSettings.SerialPortSettings.PortSettings.StatusString
            IntSignalString = iDeviceSettings.SerialPortSettings.PortSettings.SignalString
            retryDeleteCount = iDeviceSettings.VTMobileFileCommands.FileDeleteCommand.NumberofRetry
            retryDownloadCount = iDeviceSettings.VTMobileFileCommands.FileDownloadCommand.NumberofRetry
            retryListCount = iDeviceSettings.VTMobileFileCommands.FileListCommand.NumberofRetry
            readTimeout = iDeviceSettings.SerialPortSettings.PortSettings.ReadTimeout
            '' Sets CommunicationTimeout variable to the value in the Configuration file
            writeTimeout = iDeviceSettings.SerialPortSettings.PortSettings.WriteTimeout
            ' Download replies get a fixed 10000 ms read timeout regardless of the configured
            ' value.
            If (code = "Download") Then
                readTimeout = 10000
            End If
            '' Call the method to initialise the port
            OpenPort(SIport, 38400, iDeviceSettings.SerialPortSettings.DataBits, readTimeout, writeTimeout)

            ' When the port does not open nothing is sent, and the Parsed properties keep their
            ' values from the previous call.
            If commPort.IsOpen Then
                Dim commandDelay As Integer
                commandDelay = 2000
                '' Single Parameter Command
                Command = PingCommand(iDeviceSettings)
                ''Writedata command is a method 
                WriteData(Command, commandDelay, writeTimeout)
                If (PingAck = False) Then
                    ISDeviceCheck = False
                    LogClass.LogMessages(Me, "Ping command is Not responding properly", EnumMessageType.Error)
                Else
                    ' A Nothing from PingCommand also compares equal to "" here.
                    If Command = "" Then

                    Else
                        '' File List Command is a Multi Parameter Command
                        Select Case code
                            Case "List" '' Calls the execute method and shifts the flow to the case so
                                '' it is going to execute the code under it where it is assigned to True
                                '' Single Parameter Command
                                Command = FileListCommand(iDeviceSettings)
                                ''Writedata command is a method 
                                WriteData(Command, commandDelay, writeTimeout)


                            Case "Download" '' Calls the execute method and shifts the flow to the case where it is assigned to true
                                '' to execute the code that resides under this case
                                '' Multi Parameter Command
                                Command = FileDownloadCommand(iDeviceSettings, index)
                                ''Writedata command is a method 
                                WriteData(Command, commandDelay, writeTimeout)

                            Case "Delete" '' Calls the execute method and shifts the flow to the case where it is assigned to true
                                '' to execute the code that resides under this case
                                '' Multi Parameter Command
                                Command = FileDeleteCommand(iDeviceSettings, index).ToString()
                                ''Writedata command is a method 
                                WriteData(Command, commandDelay, writeTimeout)

                        End Select

                    End If
                End If
            End If
        Catch comCom As COMException
            LogClass.LogMessages(Me, "Exception while opening the port" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & comCom.Message, EnumMessageType.Error)
            Throw
        Finally
            ''close connection
            commPort.Dispose()
        End Try
    End Sub
#End Region

#Region "Write Data"
    ''' <summary>
    ''' This Method writes the andoid comnmand to devise and Read from 
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <param name="commandDelay"></param>
    ''' <param name="writeTime"></param>
    ''' <remarks></remarks>
    Sub WriteData(ByVal msg As String, ByVal commandDelay As Integer, ByVal writeTime As Integer)
        ' Sends one hex command, waits commandDelay, then reads only what is already buffered.
        ' Resends are made by calling this method again.
        Try
            ''Declaring the variables
            Dim readbytescount As Integer = 0
            Dim bytecount As Integer
            Dim tempByteCount As Integer
            Dim tempArrayIndex As Integer
            Dim resultvalue As String
            ''declare the array
            Dim bytes() As Byte
            ' msg must be an even-length string of hex digits; each pair becomes one byte.
            bytes = HexToByte(msg)
            resultvalue = ""
            ''Declaring the variables
            Dim startCharIndex As Integer
            tempByteCount = 0
            bytecount = 0
            startCharIndex = 0
            ' Results are cleared before every send. After a failed attempt ParsedListData is
            ' Nothing, ParsedDownloadedData is empty and ISDeviceCheck is False.
            ParsedDownloadedData = New ArrayList
            ParsedListData = Nothing
            ISDeviceCheck = False
            tempArrayIndex = 0
            commPort.WriteTimeout = writeTime
            ''write the data to serial port
            commPort.Write(bytes, 0, bytes.Length)
            _msg = ""
            '' if byte is greater than zero then store it
            Dim checkEventArgs As Boolean
            ' The reply must be complete within commandDelay (2000 ms from OpenDataLink), because
            ' BytesToRead is sampled once and not polled.
            Thread.Sleep(commandDelay)
            readbytescount = commPort.BytesToRead
            ' Ping resends are allowed only while retryPingCount differs from retryListCount.
            ' retryPingCount only increases, so this budget is shared by every ping this instance
            ' sends.
            If (msg = "3A4705860D" And retryListCount <> retryPingCount) Then
                checkEventArgs = True
            Else
                checkEventArgs = False
            End If
            ' An empty ping reply, or one longer than 10 bytes, is treated as no answer and the
            ' ping is resent.
            If (checkEventArgs And (readbytescount = 0 Or readbytescount > 10)) Then
                retryPingCount = retryPingCount + 1
                WriteData(msg, commandDelay, writeTime)
                PingAck = False
            ElseIf ((msg = "3A4705860D") And (readbytescount <> 0)) Then
                PingAck = True
            End If
            ' PingAck stays True after the ping, which lets the later list, download and delete
            ' replies reach the parsing below.
            If ((readbytescount <> 0) And (PingAck = True)) Then
                '' Logic behind this flow is that the message length is defined
                '' Data that comes from the device is parsed and bytecount = ab OP xy OP i OP j OP ef  
                _msg = ""
                byteList = New List(Of Byte)
                ' ISDeviceCheck becomes True on any non-empty reply, before the device type is
                ' checked, so callers also need isVTMobile.
                ISDeviceCheck = True
                Dim tempData(readbytescount - 1) As Byte
                commPort.Read(tempData, 0, readbytescount)
                '' add the data to the byteList
                byteList.AddRange(tempData)
                '' Converting Byte to Hex Formate using ByteToHex Method
                _msg = ByteToHex(tempData) + vbCrLf
                '' Do while the byte is less than total count 
                byteArray = byteList
                If (msg = "3A4705860D") And (byteList.Count > 0) Then

                    ' The reply is accepted with the 58, 103 pair at index 0, or after one leading
                    ' byte at index 1, followed by a byte of at least 9. A reply shorter than
                    ' three bytes raises ArgumentOutOfRangeException here, which the COMException
                    ' handler does not catch.
                    If byteList(0) = 58 And byteList(1) = 103 AndAlso byteList(2) >= 9 Then
                        isVTMobile = True
                    ElseIf byteList(1) = 58 And byteList(2) = 103 AndAlso byteList(3) >= 9 Then
                        isVTMobile = True
                    Else
                        isVTMobile = False
                        ' Leaving here skips the ACK check below, so no resend is made for a
                        ' device that fails this test.
                        Exit Sub
                    End If

                End If
                ' Replies to commands whose code type is "58" skip frame parsing and are read from
                ' _msg directly.
                If ((Not msg = "3A4705860D") And (Not codeType = "58") And byteList.Count > 0) Then
                    ' Only a reply whose first byte is 6 is split into frames; that byte is kept
                    ' as tempParseData(0) and the frames follow it.
                    If byteList(0) = 6 Then

                        Dim tempParseData(readbytescount - 1) As Byte
                        tempParseData(0) = byteList(0)
                        byteList.RemoveAt(0)
                        ' The loop count is fixed once, from the length byte at index 2 of the
                        ' first frame, so every frame is assumed to have that length. Example: 84
                        ' bytes left with a length byte of 42 give 2 passes.
                        For i As Integer = 1 To (byteList.Count / byteList(startCharIndex + 2))

                            ' FindByte compares against the shared iByteRange, so it must be set
                            ' just before each FindIndex call; carriageReturnIndex becomes the first index of 13
                            ' and startCharIndex the first index of 58.
                            iByteRange = PlugInConstants.CarriageReturn
                            'found the Carriage output position from the list
                            Dim carriageReturnIndex As Integer = byteList.FindIndex(AddressOf FindByte)
                            iByteRange = PlugInConstants.Startchar
                            'found the command Start position from the list
                            startCharIndex = byteList.FindIndex(AddressOf FindByte)
                            'found the command Start position from the list(Index)
                            Dim singleData As Integer = byteList.IndexOf(byteList(startCharIndex))
                            ValidateArray = New List(Of Byte)
                            'found the command Start position from the list(Index)
                            If (byteList.Count >= (singleData + byteList(startCharIndex + 2))) Then
                                For k As Integer = singleData To (singleData + byteList(startCharIndex + 2) - 1)
                                    ValidateArray.Add(byteList(k))
                                Next
                                ' An empty slice occurs only when the length byte is 0; then bytes
                                ' are dropped through the first 13, or up to the first 58 when 13
                                ' is at index 0.
                                If ValidateArray.Count = 0 Then
                                    If carriageReturnIndex = -1 Then
                                        byteList.Clear()
                                    ElseIf carriageReturnIndex = 0 Then
                                        byteList.RemoveRange(0, startCharIndex)
                                    Else
                                        byteList.RemoveRange(0, carriageReturnIndex + 1)

                                    End If
                                Else
                                    Dim isValidate As Boolean = GetCheckSum(ValidateArray)
                                    ' A frame that fails the checksum is still counted and
                                    ' removed, but its bytes are not copied into tempParseData.
                                    If isValidate Then
                                        'write data to another array
                                        For j As Integer = 0 To (ValidateArray.Count - 1)
                                            ' Valid frames are packed back to back after byte 0.
                                            ' tempParseData is sized to the whole read, so unused
                                            ' trailing slots stay 0 and appear as "00 " in
                                            ' resultvalue.
                                            tempParseData(tempArrayIndex + 1) = ValidateArray(j)
                                            tempArrayIndex = tempArrayIndex + 1
                                        Next
                                    End If
                                    bytecount = bytecount + ValidateArray.Count

                                    ' check remove data from the list where it is come
                                    If byteList.Count <> 0 Then
                                        ' Removal starts at index 0, not at the frame start, so
                                        ' each frame is expected to begin at the head of the
                                        ' remaining list.
                                        byteList.RemoveRange(0, ValidateArray.Count)
                                    End If

                                End If
                            Else
                                byteList.Clear()
                            End If
                        Next
                        ' resultvalue is ByteToHex text, "XX " per byte, plus a line break; both
                        ' parsers strip these by fixed character counts.
                        resultvalue = resultvalue + ByteToHex(tempParseData) + "" + vbCrLf + ""
                    End If
                End If
                ' The hex text of the first byte is compared with "0" plus ACK written in decimal,
                ' so this matches only when ACK is 0 to 9. Example: ACK 6 gives "06".
                If _msg.Substring(0, 2) = "0" + iDeviceSettings.SerialPortSettings.PortSettings.ACK.ToString(CultureInfo.InvariantCulture) Then
                    '' Item.toString = "ACK" 
                    If (Not msg = "3A4705860D") And isVTMobile = True Then
                        ' Characters 9 and 10 of _msg are the hex of the fourth raw byte; "2A"
                        ' routes to list parsing and "24" to download parsing.
                        If (_msg.Length > 11 AndAlso (_msg.Substring(9, 2)) = "2A") Then
                            '' Parse the FileList Data returned by the device
                            ParsedListDataRecieved(resultvalue)
                        ElseIf (_msg.Length > 11 AndAlso (_msg.Substring(9, 2)) = "24") Then
                            '' Parse the downloaded Data returned by the device
                            ParsedDownloadedDataRecieved(resultvalue)
                        ElseIf ((codeType = "58") And (_msg.Length = 5)) Then
                            ' A five-character _msg is one byte as "XX " plus a two-character line
                            ' break.
                            ParsedDeleteMsgRecieved(_msg)
                        End If
                    End If

                Else
                    ' The condition holds for any non-empty msg. retryCount only increases, so the
                    ' resend limit set by retryListCount covers the whole lifetime of the
                    ' instance.
                    If (Not (msg = "")) Or (msg.Contains(codeType)) Then
                        If Not (retryCount = retryListCount) Then
                            retryCount = retryCount + 1
                            WriteData(msg, commandDelay, writeTime)
                        Else
                            LogClass.LogMessages(Me, "The Response from the device not contain ""ACK"" Message ", EnumMessageType.Error)
                        End If
                    End If

                End If
            End If

        Catch comCom As COMException
            LogClass.LogMessages(Me, "Exception while opening the port" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & comCom.Message, EnumMessageType.Error)
        End Try

    End Sub
#End Region

#Region "Parse Downloaded Data Recieved"
    ''' <summary>
    ''' This method retrieves the downloadeddata from the device and parses it and assigns it to the ParsedDownloadedData Property.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks></remarks>
    Private Sub ParsedDownloadedDataRecieved(ByVal data As String)
        'set the parsing status true or false
        IsParsed = False
        ' Turns the hex text from WriteData into one UInt32 per data byte and appends them to
        ' ParsedDownloadedData. IsParsed is True only when the whole parse finishes.
        Try
            Dim strDataRecieved As String = ""
            Dim strData As String = ""
            Dim hexString As String = ""

            ' Drops the first three characters, which are tempParseData(0) as "XX ", and the last
            ' two, which are the line break.
            strData = data.Substring(3, data.Length - 5)

            Do While (strData.Length > 0)

                ' The text is walked in 108-character blocks of 36 bytes. In each block the first
                ' 27 characters (9 bytes) are skipped and the next 75 (25 bytes) are kept. A
                ' remainder shorter than 102 characters is discarded.
                If strData.Length - 27 < 75 Then

                    strData = strData.Remove(0, strData.Length)
                Else
                    strDataRecieved += strData.Substring(27, 75)

                    strData = strData.Remove(0, 108)
                End If

            Loop
            ' Stepping by 3 takes the two hex digits of each byte. Example: "1A 2B " becomes "
            ' 0x1A 0x2B".
            For i As Integer = 0 To strDataRecieved.Length() - 1 Step +3
                hexString = hexString + " 0x" + strDataRecieved.Substring(i, 2)
            Next i
            ' Drops the leading space. When no data was kept, hexString is empty and Remove throws
            ' ArgumentOutOfRangeException, which is not caught here, so IsParsed stays False.
            hexString = hexString.Remove(0, 1)

            Do While (hexString.Length > 0)
                If Not String.IsNullOrEmpty(hexString.Substring(0, 4)) Then
                    ' Convert.ToUInt32 with base 16 accepts the "0x" prefix, so "0x2B" adds 43.
                    ParsedDownloadedData.Add(Convert.ToUInt32(Trim(hexString.Substring(0, 4)), 16))
                End If

                If (hexString.Length <= 5) Then
                    Exit Do
                End If
                ' Skips the five-character token "0xAB " to reach the next one; the last token has
                ' no trailing space, which the length test above catches.
                hexString = Trim(hexString.Substring(5, hexString.Length - 5))
            Loop
            ' set parse status true for dowloading status
            IsParsed = True

        Catch fexc As FieldAccessException
            LogClass.LogMessages(Me, "Exception while parsing" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & fexc.Message, EnumMessageType.Error)
        End Try
    End Sub
#End Region

#Region "Parse Delete Message Recieved"
    ''' <summary>
    ''' This method assigns the Delete ACK/NACK Status to the ParsedDeleteMsg Property.
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <remarks></remarks>
    Private Sub ParsedDeleteMsgRecieved(ByVal msg As String)
        Try
            If CDbl(msg.Substring(0, 2)) = _
                        iDeviceSettings.SerialPortSettings.PortSettings.ACK Then

                '' Item.toString = "ACK" 
                ParsedDeleteMsg = "ACK"
            ElseIf CDbl(msg.Substring(0, 2)) = _
                        iDeviceSettings.SerialPortSettings.PortSettings.NACK Then
                '' Item.toString = "NACK"
                ParsedDeleteMsg = "NACK"
            End If
        Catch argException As ArgumentNullException
            LogClass.LogMessages(Me, "Exception while parsing" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & argException.Message, EnumMessageType.Error)

        End Try

    End Sub
#End Region

#Region "Parse List Data Recieved"
    ''' <summary>
    ''' This method parses the filelist returned by the device and assigns the parsed data to 
    ''' ParsedListData Property.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks></remarks>
    Private Sub ParsedListDataRecieved(ByVal data As String)
        ' Splits the hex text into 42-byte packets, at most 18. Each packet whose fifth byte is 01
        ' becomes "[index] name date", and the 18-slot array is stored in ParsedListData.
        Try
            ''Declaring the variables
            Dim i, count, j As Integer
            Dim tempString As Integer
            Dim tempPacketCount As Integer
            If Not (data Is Nothing) Then

                Dim info(17) As String
                Dim FileContent As String = ""
                Dim fileNamesHex As String = ""
                Dim time As String = ""
                Dim packetCode As String = ""
                Dim packet(17) As String
                Dim mStringArray() As String
                mStringArray = New String(17) {}
                ''Removes white spaces from both ends
                data = Trim(data.Substring(2, data.Length - 4))
                For i = 0 To (Len(data) / 3) - 1
                    'Gets the data in the form of charecters from the dataReceived and stores                        
                    packet(count) += data.Substring(tempString, 2)
                    tempString += 3


                    ' Every 42 bytes start a new packet, so each packet holds 84 hex characters.
                    ' Example: i = 41 closes packet 0 and i = 83 closes packet 1. More than 18
                    ' packets would index past packet(17).
                    If (i = tempPacketCount + 41) Then
                        count = count + 1
                        tempPacketCount += 42

                    End If

                Next
                If Not (packet Is Nothing) Then
                    Dim j1 As Integer = 0


                    count = 0
                    Dim date1 As String = ""
                    For i = 0 To 17

                        If (packet(i) Is Nothing) Then
                            Exit For

                        End If

                        If (packet(i).Substring(8, 2) Is Nothing) Then
                            Exit For

                        End If

                        ' Characters 8 and 9 are the fifth byte. Packets where it is not 01 are
                        ' skipped and leave no gap in mStringArray.
                        If (packet(i).Substring(8, 2) = "01") Then
                            Dim strPacketCode As String = ""
                            info(i) = packet(i).Substring(12, packet(i).Length - 12)
                            ' The sixth byte is rewritten as two uppercase hex digits for the
                            ' bracketed index. Example: 0A prints as "[0A]".
                            strPacketCode = CType(Convert.ToUInt16(packet(i).Substring(10, 2), 16), UInt32).ToString("X")
                            If (strPacketCode.Length = 1) Then
                                strPacketCode = "0" & strPacketCode
                            End If
                            ' info starts at the seventh byte. FileContent is 25 bytes from info
                            ' character 4, time is the next 3 bytes, and packetCode is the 3 bytes
                            ' after that.
                            FileContent = info(i).Substring(4, 50)
                            time = info(i).Substring(54, 6)
                            packetCode = info(i).Substring(60, 6)

                            j = 0
                            ' Name bytes are read as characters until a 00 or 20 byte. FileContent
                            ' holds 25 bytes, so a name without such a byte makes Substring throw
                            ' ArgumentOutOfRangeException, which is not caught here.
                            For k As Integer = 0 To Len(FileContent)
                                Select Case CType(Convert.ToUInt16(FileContent.Substring(j, 2), 16), UInt32).ToString("X")
                                    Case "0", "20"
                                        GoTo exitloop
                                    Case Else
                                        fileNamesHex = fileNamesHex & ChrW(Convert.ToUInt16(FileContent.Substring(j, 2), 16))
                                End Select

                                j += 2

                            Next
exitloop:
                            Dim dateTime1 As DateTime
                            Try
                                ' time holds hour, minute and second, and packetCode holds day,
                                ' month and a year offset from 2000, each as one hex byte.
                                ' Example: time "0E1E05" is 14:30:05.
                                dateTime1 = New DateTime(2000 +
                                                               Int32.Parse(packetCode.Substring(4, 2).ToString(System.Globalization.CultureInfo.InvariantCulture),
                                                                           Globalization.NumberStyles.HexNumber), Int32.Parse(packetCode.Substring(2, 2).ToString(System.Globalization.CultureInfo.InvariantCulture),
                                                                               Globalization.NumberStyles.HexNumber),
                                                               Int32.Parse(packetCode.Substring(0, 2).ToString(System.Globalization.CultureInfo.InvariantCulture),
                                                                           Globalization.NumberStyles.HexNumber),
                                                               Int32.Parse(time.Substring(0, 2).ToString(System.Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.HexNumber),
                                                               Int32.Parse(time.Substring(2, 2).ToString(System.Globalization.CultureInfo.InvariantCulture),
                                                                           Globalization.NumberStyles.HexNumber),
                                                               Int32.Parse(time.Substring(4, 2).ToString(System.Globalization.CultureInfo.InvariantCulture),
                                                                           Globalization.NumberStyles.HexNumber))
                            Catch argonExc As ArgumentOutOfRangeException
                                ' A field out of range for DateTime, such as month 0, gives the
                                ' default DateTime instead of failing the whole list.
                                dateTime1 = New DateTime()
                            End Try
                            ' Format prints a 12-hour clock without seconds, and the month name
                            ' follows the current culture.
                            mStringArray(j1) = "[" & strPacketCode & "] " & fileNamesHex & " " & Format(dateTime1, "dd/MMM/yyyy hh:mm tt")
                            j1 = j1 + 1
                            ' Reset so the next entry's name does not append to this one.
                            fileNamesHex = Nothing
                        Else
                            Continue For
                        End If
                    Next
                End If
                ' mStringArray is never Nothing here, so ParsedListData always gets 18 slots;
                ' slots past the last file entry are Nothing.
                If Not (mStringArray Is Nothing) Then
                    ParsedListData = mStringArray
                    mStringArray = Nothing
                End If
            End If
        Catch vtException As VTMobileDownloadException
            LogClass.LogMessages(Me, "Exception while parsing" & DateTime.Now().ToString(CultureInfo.CurrentCulture) + "\n " & vtException.Message, EnumMessageType.Error)
            Throw
        Catch argException As ArgumentNullException
            LogClass.LogMessages(Me, "Exception while parsing" & DateTime.Now().ToString(CultureInfo.CurrentCulture) + "\n " & argException.Message, EnumMessageType.Error)

        End Try
    End Sub
#End Region

#Region "Convert Byte To Hex"
    ''' <summary>
    ''' This method is used for conversion of bytes to hexadecimal.
    ''' </summary>
    ''' <param name="comByte"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function ByteToHex(ByVal comByte() As Byte) As String
        ' Each byte becomes two uppercase hex digits plus a space. Example: {10, 255} gives "0A FF
        ' ". Both parsers rely on this three-character stride.
        Try
            'create a new StringBuilder object
            Dim builder As New StringBuilder(comByte.Length * 3)
            'loop through each byte in the array
            For Each data As Byte In comByte
                builder.Append(Convert.ToString(data, 16).PadLeft(2, "0"c).PadRight(3, " "c)) 'convert the byte to a string and add to the stringbuilder
            Next

            Return builder.ToString().ToUpper(CultureInfo.CurrentCulture) 'return the converted value
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

#Region "Convert Hex To Byte"
    ''' <summary>
    ''' This method is used for conversion of hexadecimal to bytes.
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function HexToByte(ByVal msg As String) As Byte()
        'create a byte array the length of the
        'divided by 2 (Hex is 2 characters in length)
        Dim comBuffer As Byte() = New Byte(msg.Length / 2 - 1) {}
        Dim i As Integer
        Try
            ' comBuffer was sized from the length before spaces are removed, so spaces leave zero
            ' bytes at the end. Example: "0A1B" gives {10, 27}. An odd-length msg throws at the
            ' last Substring.
            msg = msg.Replace(" ", "")

            For i = 0 To msg.Length - 1 Step +2

                comBuffer(CType(i / 2, Integer)) = Convert.ToByte(msg.Substring(i, 2), 16)

            Next i
        Catch argException As ArgumentNullException
            LogClass.LogMessages(Me, "Exception while parsing" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & argException.Message, EnumMessageType.Error)

        End Try
        Return comBuffer
    End Function
#End Region

#Region "File List Command"
    ''' <summary>
    ''' This method creates the Filelist Command and returns it to the method OpenDatalink
    ''' </summary>
    ''' <param name="CommandList"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FileListCommand(ByVal CommandList As IDeviceSettings) As String
        ' Builds start, index code, list command, code type, checksum and end as hex text. Fields
        ' are not padded, so the command stays byte-aligned only when every field has two digits.
        Try
            Dim strBackupMsg As String
            Dim strStartCommand As String
            Dim strEndCommand As String
            Dim strIndexCode As String
            Dim strListCmd As String
            Dim strCodeType As String
            Dim strCheckSun As String

            strStartCommand = Hex(Asc(CommandList.StartCommand.cmd))
            ' The leading "0" assumes the end value is below 16, so it fills one byte.
            strEndCommand = "0" + Hex(CommandList.EndCommand.cmd)
            strIndexCode = Hex(Asc(CommandList.VTMobileFileCommands.FileListCommand.IndexCode))
            ' ListCmd is written in decimal with a leading "0" and later read as hex, so only
            ' values 0 to 9 give one correct byte.
            strListCmd = "0" + CommandList.VTMobileFileCommands.FileListCommand.ListCmd.ToString(Thread.CurrentThread.CurrentCulture)
            strCodeType = Hex(Asc(CommandList.VTMobileFileCommands.FileListCommand.CodeType))
            ' codeType is kept for WriteData, which uses it to choose the reply handling.
            codeType = strCodeType ' Set CodeType according to the Device CodeType
            ' The checksum is the plain sum of the fields; a sum of 0x100 or more gives three hex
            ' digits. Example: 0x10 + 0x20 + 0x05 + 0x30 gives "65".
            strCheckSun = Hex(Convert.ToInt16(strStartCommand, 16) + _
                       Convert.ToInt16(strIndexCode, 16) + Convert.ToInt16(strListCmd, 16) + Convert.ToInt16(strCodeType, 16))


            'Create FinalCommand and the Genrated command is assigned to strBackupMsg variable
            FinalCommand = New System.Text.StringBuilder
            FinalCommand.Append(strStartCommand)
            FinalCommand.Append(strIndexCode)
            FinalCommand.Append(strListCmd)
            FinalCommand.Append(strCodeType)
            FinalCommand.Append(strCheckSun)
            FinalCommand.Append(strEndCommand)

            'Convert into string
            strBackupMsg = FinalCommand.ToString()

            Return strBackupMsg '' returns the generated commad to the Opendatalink

        Catch comCom As COMException
            LogClass.LogMessages(Me, "Exception while opening the port" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & comCom.Message, EnumMessageType.Error)
            Return Nothing
        End Try

    End Function
#End Region

#Region "File Download Command"
    ''' <summary>
    ''' This method creates the file Donwload Command and sends it back to the method OpenDatalink
    ''' </summary>
    ''' <param name="CommandList"></param>
    ''' <param name="Index"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FileDownloadCommand(ByVal CommandList As IDeviceSettings, ByVal Index As String) As String
        Try
            Dim strBackupMsg As String
            Dim strStartCommand As String
            Dim strEndCommand As String
            Dim strIndexCode As String
            Dim strListCmd As String
            Dim strCodeType As String
            Dim strIndex1 As String
            Dim strCheckSun As String

            strIndex1 = ""
            strStartCommand = Hex(Asc(CommandList.StartCommand.cmd))
            strEndCommand = "0" + Hex(CommandList.EndCommand.cmd)

            'Check Index Values
            strIndex1 = Hex(Index)
            If (strIndex1.Length = 1) Then
                strIndex1 = "0" + strIndex1
            End If
            strIndexCode = Hex(Asc(CommandList.VTMobileFileCommands.FileDownloadCommand.IndexCode))
            strListCmd = "0" + CommandList.VTMobileFileCommands.FileDownloadCommand.ListCmd.ToString(Thread.CurrentThread.CurrentCulture)
            strCodeType = Hex(Asc(CommandList.VTMobileFileCommands.FileDownloadCommand.CodeType))
            codeType = strCodeType ' Set CodeType according to the Device CodeType

            strCheckSun = Hex(Convert.ToInt16(strStartCommand, 16) + _
                        Convert.ToInt16(strIndexCode, 16) + Convert.ToInt16(strListCmd, 16) + _
                        Convert.ToInt16(strCodeType, 16) + Convert.ToInt16(strIndex1, 16))


            FinalCommand = New System.Text.StringBuilder
            FinalCommand.Append(strStartCommand)
            FinalCommand.Append(strIndexCode)
            FinalCommand.Append(strListCmd)
            FinalCommand.Append(strCodeType)
            FinalCommand.Append(strIndex1)
            FinalCommand.Append(strCheckSun)
            FinalCommand.Append(strEndCommand)

            'Convert into string
            strBackupMsg = FinalCommand.ToString()


            Return strBackupMsg '' Sends the Command that was formed back to the method OpenDatalink

        Catch comCom As COMException
            LogClass.LogMessages(Me, "Exception while opening the port" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & comCom.Message, EnumMessageType.Error)
            Return Nothing
        End Try
    End Function
#End Region

#Region "Signal Status command"
    Private Function SignalStatusCommand(ByVal CommandList As IDeviceSettings) As String
        Try
            Dim strBackupMsg As String
            Dim strStartCommand As String
            Dim strEndCommand As String
            Dim strSignal As String
            Dim strTotalLengthCode As String

            ' The length goes through ToString and back into Hex; lengths below 16 are padded to
            ' two digits.
            strTotalLengthCode = Hex(CommandList.SetStatusString.Length.ToString)
            If strTotalLengthCode.Length = 1 Then
                strTotalLengthCode = "0" + strTotalLengthCode
            End If
            strStartCommand = Hex(Asc(CommandList.StartCommand.cmd)).ToString(CultureInfo.InvariantCulture)
            strEndCommand = "0" + Hex(CommandList.EndCommand.cmd).ToString(CultureInfo.InvariantCulture)
            ' This overwrites the class-level Command field that OpenDataLink also uses.
            Command = Hex(Asc(CommandList.SetStatusString.cmd))
            strSignal = Hex(Convert.ToInt16(strStartCommand, 16) + Convert.ToInt16(Command, 16) + Convert.ToInt16(strTotalLengthCode, 16))


            FinalCommand = New System.Text.StringBuilder
            FinalCommand.Append(strStartCommand)
            FinalCommand.Append(Command)
            FinalCommand.Append(strTotalLengthCode)
            FinalCommand.Append(strSignal)
            FinalCommand.Append(strEndCommand)
            strBackupMsg = FinalCommand.ToString()

            Return strBackupMsg
        Catch comCom As COMException
            LogClass.LogMessages(Me, "Exception while opening the port" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & comCom.Message, EnumMessageType.Error)
            Return Nothing
        End Try
    End Function
#End Region

#Region "File Delete Command"
    ''' <summary>
    ''' This method creates the FileDelete command and sends it back to the method OpenDatalink
    ''' </summary>
    ''' <param name="CommandList"></param>
    ''' <param name="Index"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FileDeleteCommand(ByVal CommandList As IDeviceSettings, ByVal Index As String) As String
        Try
            Dim strBackupMsg As String
            Dim strStartCommand As String
            Dim strEndCommand As String
            Dim strIndexCode As String
            Dim strListCmd As String
            Dim strCodeType As String
            Dim strIndex1 As String
            Dim strCheckSun As String

            strIndex1 = ""
            strStartCommand = Hex(Asc(CommandList.StartCommand.cmd))
            strEndCommand = "0" + Hex(CommandList.EndCommand.cmd)
            'Check the Index Values
            strIndex1 = Hex(Index)
            If (strIndex1.Length = 1) Then
                strIndex1 = "0" + strIndex1
            End If
            strIndexCode = Hex(Asc(CommandList.VTMobileFileCommands.FileDeleteCommand.IndexCode))
            strListCmd = "0" + CommandList.VTMobileFileCommands.FileDeleteCommand.ListCmd.ToString(Thread.CurrentThread.CurrentCulture)
            strCodeType = Hex(Asc(CommandList.VTMobileFileCommands.FileDeleteCommand.CodeType))
            codeType = strCodeType ' Set CodeType according to the Device CodeType

            strCheckSun = Hex(Convert.ToInt16(strStartCommand, 16) + _
                        Convert.ToInt16(strIndexCode, 16) + Convert.ToInt16(strListCmd, 16) + _
                        Convert.ToInt16(strCodeType, 16) + Convert.ToInt16(strIndex1, 16))
            'temp flow control for strCheckSun is >256
            If (strCheckSun = "1E1") Then
                strCheckSun = "E1"
            End If
            'Create FinalCommand and the Genrated command is assigned to strBackupMsg variable
            FinalCommand = New System.Text.StringBuilder
            FinalCommand.Append(strStartCommand)
            FinalCommand.Append(strIndexCode)
            FinalCommand.Append(strListCmd)
            FinalCommand.Append(strCodeType)
            FinalCommand.Append(strIndex1)
            FinalCommand.Append(strCheckSun)
            FinalCommand.Append(strEndCommand)

            'Convert into string
            strBackupMsg = FinalCommand.ToString()

            Return strBackupMsg '' Sends the command that was formed back to the method OpenDatalink


        Catch comCom As COMException
            LogClass.LogMessages(Me, "Exception while opening the port" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & comCom.Message, EnumMessageType.Error)
            Return Nothing
        End Try

    End Function
#End Region

#Region "Ping Command"
    ''' <summary>
    ''' This method creates the ping command and sends it back tothe method OpenDatalink.
    ''' he genrated Command will be assigned to Command variable 
    ''' </summary>
    ''' <param name="CommandList"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PingCommand(ByVal CommandList As IDeviceSettings) As String
        Try
            Dim strStartCommand As String
            Dim strEndCommand As String
            Dim strTotalLength As String
            Dim strCommand As String
            Dim strPingCommand As String

            strStartCommand = Hex(Asc(CommandList.StartCommand.cmd))
            strEndCommand = "0" + Hex(CommandList.EndCommand.cmd)
            ' The frame is start, command, length, checksum and end, where the checksum is start +
            ' command + length. The result is also stored in Command.
            strTotalLength = Hex(CType(CommandList.PingCommand.Length, Integer))

            If (strTotalLength.Length = 1) Then
                strTotalLength = "0" + strTotalLength
            End If

            strCommand = Hex(Asc(CommandList.PingCommand.cmd))
            ''Convert string to hex 
            strPingCommand = Hex(Convert.ToInt16(strStartCommand, 16) + _
                                 Convert.ToInt16(strCommand, 16) + Convert.ToInt16(strTotalLength, 16))

            FinalCommand = New System.Text.StringBuilder
            FinalCommand.Append(strStartCommand)
            FinalCommand.Append(strCommand)
            FinalCommand.Append(strTotalLength)
            FinalCommand.Append(strPingCommand)
            FinalCommand.Append(strEndCommand)
            Command = FinalCommand.ToString()

            Return Command


        Catch argException As ArgumentNullException
            LogClass.LogMessages(Me, "Exception while opening the port" & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " & argException.Message, EnumMessageType.Error)
            Return Nothing
        End Try
    End Function

#End Region

#Region "Read From XML"
    ''' <summary>
    ''' This method reads the XML and assigns the values to the entityData object passed to it
    ''' </summary>
    ''' <param name="nodeName"></param>
    ''' <param name="entityData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReadFromXml(ByVal nodeName As String, ByVal entityData As Object) As Object
        ' Finds the configuration folder from the registry value "Configuration", loads the master
        ' XML from there or from the application base folder, and deserializes the first node
        ' matching nodeName into the type of entityData. Any failure is rethrown as a new
        ' XmlException without the original message.
        Try
            'Declaring the variables
            Dim intPosition As Integer
            Dim registry As New DVUtils.CRegistryKey
            Dim xDocument As XPathDocument

            Dim currentNavigator As XPathNavigator
            Dim expression As XPathNodeIterator
            Dim serializer As XmlSerializer = New XmlSerializer(entityData.GetType())
            Dim i, ItemCount As Integer
            'ReadXML 
            'Call the OS method and passing the Constant registry parameter
            registry.OpenKey(DVUtils.HKEYS.HKEY_LOCAL_MACHINE, "Software\Fluke\ansur\VTPlus")
            ItemCount = registry.ItemCount
            For i = 1 To ItemCount
                If (registry.ItemName(i) = ("Configuration")) Then '' Configuration file name
                    applicationLocation = CType(registry.Item("Configuration"), String)
                    intPosition = applicationLocation.LastIndexOf("\")
                    ' Keeps the folder including its trailing backslash. applicationLocation is
                    ' Shared and keeps the last folder found, and WriteToXml reuses it. If the
                    ' registry value is absent it keeps its previous value, which is initially "".
                    applicationLocation = applicationLocation.Substring(0, intPosition + 1)
                    Exit For '' Exit from the loop if the file is found
                End If
            Next

            If applicationLocation IsNot Nothing Then
                'Selects the specified file(VTPlusMaster.xml)
                Try
                    xDocument = New XPathDocument(applicationLocation + "VTPlusMaster.xml")
                Catch fnex As Exception
                    ' Any failure loading from the configured folder falls back to the application
                    ' base folder.
                    xDocument = New XPathDocument(AppDomain.CurrentDomain.BaseDirectory + "VTPlusMaster.xml")
                End Try
            End If


            'XPath you use for XML selection.
            'In the following code we will retrieve only the enetity based on the nodeKey
            currentNavigator = xDocument.CreateNavigator()
            expression = currentNavigator.Select(nodeName)

            ' When nodeName matches nothing, entityData is returned unchanged.
            If expression.Count > 0 Then
                currentNavigator = expression.Current.SelectSingleNode(nodeName)

                'Format the selection and create the XmlReader
                Dim xContent As String
                xContent = currentNavigator.OuterXml
                ' The root element of this fragment must match what XmlSerializer expects for the
                ' type of entityData.
                xContent = "<?xml version='1.0' encoding='utf-8' ?> " + xContent
                Dim xmlReader As XmlReader
                xmlReader = XmlReader.Create(New System.IO.StringReader(xContent))

                'Dserialise the XML Data into an object using the Deserialize method
                entityData = serializer.Deserialize(xmlReader)
            End If

        Catch xmlEx As Xml.XmlException
            Throw New Xml.XmlException
        Catch ex As Exception
            Throw New Xml.XmlException
        End Try
        Return entityData
    End Function
#End Region

#Region "Write XML"
    ''' <summary>
    ''' This method writes to XML
    ''' </summary>
    ''' <param name="nodeName"></param>
    ''' <param name="entityData"></param>
    Public Function WriteToXml(ByVal nodeName As String, ByVal entityData As Object) As Boolean
        ' Serializes entityData, replaces the node at nodeName in the master XML under
        ' applicationLocation, and saves the file. ReadFromXml must run first to set
        ' applicationLocation. A load failure returns False with no fallback folder; other
        ' failures, including a missing node, are rethrown as XmlException.
        Dim returnVal As Boolean = False
        Try
            'Write XML
            Dim xmlDOC As New XmlDocument
            ' External resources referenced by the file are not resolved.
            xmlDOC.XmlResolver = Nothing
            Try
                xmlDOC.Load(applicationLocation + "VTPlusMaster.xml")
            Catch ex As Exception
                Return returnVal
            End Try
            Dim stringWriter As New StringWriter(New StringBuilder, System.Globalization.CultureInfo.InvariantCulture)
            Dim xmlSerializer As New XmlSerializer(entityData.GetType)
            Dim newData As String
            xmlSerializer.Serialize(stringWriter, entityData)
            newData = stringWriter.ToString

            ' Strips the xsi and xsd namespace declarations that XmlSerializer adds, so the
            ' replaced node carries no extra attributes.
            newData = newData.Replace("xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""", "")
            newData = newData.Trim()

            Dim newDoc As New XmlDocument

            newDoc.LoadXml(newData)

            Dim oldNode As XmlNode = xmlDOC.SelectSingleNode(nodeName)
            ' ImportNode is needed because the nodes of newDoc belong to another document.
            Dim impNode As XmlNode = xmlDOC.ImportNode(newDoc.DocumentElement, True)

            oldNode.ParentNode.ReplaceChild(impNode, oldNode)
            ' Clears read-only and other attributes so Save can overwrite the file.
            SetAttr(applicationLocation + "VTPlusMaster.xml", FileAttribute.Normal)
            xmlDOC.Save(applicationLocation + "VTPlusMaster.xml")
            returnVal = True
            Return returnVal
        Catch xmlEx As Xml.XmlException
            Throw New Xml.XmlException
        Catch ex As Exception
            Throw New Xml.XmlException
        End Try
    End Function
#End Region

#Region "Validate the command received is correct or not"

    ''' <summary>
    ''' This methods Validates the command with it's checksum
    ''' </summary>
    ''' <param name="Bytelistvalidate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetCheckSum(ByVal Bytelistvalidate As List(Of Byte)) As Boolean
        ' Sums every byte except the last two and compares the hex text of the sum's low byte with
        ' the hex of the second-to-last byte. Example: {0x10, 0x20, 0x05, 0x35, x} sums to 0x35 and
        ' passes. Fewer than two bytes makes the index negative and throws.
        Dim strOPResult As String = String.Empty
        Dim intTotalBytes As Long = 0
        Dim CheckSum As String = String.Empty
        Dim m As Integer
        For m = 0 To Bytelistvalidate.Count - 3
            intTotalBytes += Bytelistvalidate(m)
        Next
        strOPResult = Hex(intTotalBytes Mod 256)

        If (strOPResult.Length() = 3) Then
            strOPResult = strOPResult.Substring(strOPResult.Length() - 2, strOPResult.Length() - 1)

        End If
        CheckSum = Hex(Bytelistvalidate(Bytelistvalidate.Count - 2))
        If strOPResult = CheckSum Then

            Return True
        Else
            Return False
        End If
    End Function

    Private Shared applicationLocation As String = ""
    ''' <summary> 
    ''' This Methos checks the byte which is an carriage return and check for the start command Get/Gete
    ''' </summary>
    ''' <param name="byteVal"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindByte(ByVal byteVal As Byte) As Boolean

        ' iByteRange is Shared, so every instance searches for the same value.
        If (byteVal = DeviceHelper.iByteRange) Then
            Return True
        Else
            Return False
        End If

    End Function
#End Region

#Region "Dispose"


    Private disposedValue As Boolean

    ''' <summary>
    ''' This overriden Dispose method dispose the Serial port.
    ''' </summary>
    ''' <param name="disposing"></param>
    Protected Overridable Overloads Sub Dispose( _
      ByVal disposing As Boolean)
        ' disposedValue makes repeated calls do nothing.
        Try
            If Not Me.disposedValue Then
                If disposing Then
                    commPort.Dispose()
                End If
            End If
            Me.disposedValue = True

        Catch comEx As Exception
            LogClass.LogMessages(Me, "Exception while dosposing objects" + DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " + comEx.Message, EnumMessageType.Error)
        End Try

    End Sub
#End Region

#Region "Implementation of IDisposable"
    ''' <summary>
    ''' This method implements the IDispose method to dispose the unused objects.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Try
            Me.Dispose(True)
            GC.SuppressFinalize(Me)

        Catch comEx As Exception
            LogClass.LogMessages(Me, "Exception while dosposing objects" + DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " + comEx.Message, EnumMessageType.Error)
        End Try

    End Sub
#End Region

#Region "Constructor3"
    ''' <summary>
    ''' Empty constructor3.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

    End Sub
#End Region

End Class
#End Region
