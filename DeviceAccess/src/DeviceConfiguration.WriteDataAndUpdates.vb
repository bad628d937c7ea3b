' Sends hex-encoded commands over an already-open serial port, waits, reads whatever bytes have
' arrived, and interprets the reply according to a command-type string. Along the way it retries,
' changes the baud rate and records which device family answered. WriteData first copies its many
' arguments into class fields, then moves between the labels WriteCommand, SendCommand,
' ReadCommand and EndCommand with GoTo; its Boolean result is the class field check. HexToByte and
' ByteToHex convert between spaced hex text and byte arrays, and StopCommand repeats a frame until
' a short reply or a pass limit. The remaining members forward data to event handlers unless
' StopCheck is set, and expose two objects through properties.
Imports System.IO.Ports
Imports System.Threading
Imports System.Globalization
Imports System.Text
Imports System.Runtime
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Collections.Generic
Imports System.Xml
Imports Common
Imports PlugInDTO
Imports PlugInBO
Imports System.Windows.Forms
Imports ansurCore


Partial Public Class DeviceConfiguration

    ''' <summary>
    ''' Returns the class field check, so nested calls and early exits all report through the same
    ''' field. Exit Function and the Catch path return without a Return value, so they yield False.
    ''' </summary>
    Public Function WriteData(ByVal msg As String, ByVal CommandDelay As Integer, ByVal WriteTimeOut As Integer, ByVal configDataObj As Object, ByVal CommandStart As Integer, ByVal CarriageReturn As Integer,
                                ByVal ParameterStart As Integer, ByVal StatusStart As Integer, ByVal SignalString As Integer, ByVal DeviceCheck As Boolean, ByVal CommandType As String, ByVal defaultresultobj As List(Of TestGuideResults), ByVal VTPlusVersionNo As String, ByVal VTMobileVersionNo As String, ByVal VT305VersionNo As String) As Boolean
        Dim Index As Integer
        Dim setVTMobile As Boolean
        Try
            ' Caps the wait on comReadstatus in the SerialEnd path at four one-second sleeps.
            Dim RetryCountcomReadStatus As Integer = 0
            Me.check = True
            ' Makes the switch to 38400 baud on the sixth retry happen at most once per call.
            Dim intFlag As Boolean = False
            Dim serialRetryCount As Integer = 0
            Dim pingRetryCount As Integer = 0
            ' These copies persist after the call returns, so later code in this class sees the
            ' values from the most recent call.
            defaultTestGuideResultListObj = defaultresultobj
            bDeviceCheck = DeviceCheck
            Me.CommandTypeCheck = CommandType
            iCommandStart = CommandStart
            iCarriageReturn = CarriageReturn
            iParameterStart = ParameterStart
            iStatusStart = StatusStart
            iSignalString = SignalString
            VTPlusVersionNumber = VTPlusVersionNo
            VTMobileVersionNumber = VTMobileVersionNo
            VT305VersionNumber = VT305VersionNo
            configDataObject = configDataObj
' Retries jump here, re-checking that the port is open and re-encoding msg. Local counters
' declared above keep their values across the jump.
WriteCommand:

            If commPortObj.IsOpen Then
                Dim a As Byte()
                Dim Command As Byte()
                ' HexToByte ignores spaces, so "0A 1B" and "0A1B" both give {&H0A, &H1B}.
                Command = HexToByte(msg)
' Jumps to SendCommand resend the current Command bytes without re-encoding msg.
SendCommand:
                ' SerialEnd flushes both buffers first. When StopCheck is set, StopCommand repeats
                ' the frame, then the port is closed and the current check is returned.
                If CommandType = "SerialEnd" Then
                    commPortObj.DiscardInBuffer()
                    commPortObj.DiscardOutBuffer()
                    If StopCheck = True Then
                        StopCommand(Command)
                        commPortObj.Close()
                        Return check
                    End If
                ElseIf CommandType = "PING" Then
                    commPortObj.DiscardInBuffer()
                End If
                ' For SerialEnd the first write is skipped; the command is sent further down,
                ' after waiting on comReadstatus.
                If Not CommandType = "SerialEnd" Then
                    commPortObj.Write(Command, 0, Command.Length)
                End If
                ' The four sleeps give a total wait of 4 × WriteTimeOut before reading, for
                ' example 200 ms for a WriteTimeOut of 50.
                Thread.Sleep(WriteTimeOut)
                Thread.Sleep(WriteTimeOut)
                Thread.Sleep(WriteTimeOut)
                Thread.Sleep(WriteTimeOut)
                iBytes = commPortObj.BytesToRead
                ' With no bytes waiting, iBytes is 0 and this creates an empty array. smsg then
                ' becomes NewLine alone.
                a = New Byte(iBytes - 1) {}
                commPortObj.Read(a, 0, iBytes)
                ' smsg is spaced uppercase hex plus NewLine; for example, bytes {&H3A, &H67} give
                ' "3A 67 " followed by NewLine.
                smsg = ByteToHex(a) & "" & System.Environment.NewLine & ""
                ' byteList holds the raw bytes for the index-based checks below.
                byteList.Clear()
                byteList.AddRange(a)
                typeObj = MessageType.Incoming
                ' Clearing CommandType here makes the retry check and every ReadCommand block skip
                ' this call. The bytes read above came before this final write, and no reply to it
                ' is read here.
                If CommandType = "SerialEnd" Then
                    CommandType = ""
                    While comReadstatus = True And RetryCountcomReadStatus < 4
                        Thread.Sleep(1000)
                        RetryCountcomReadStatus += 1
                    End While
                    commPortObj.DiscardInBuffer()
                    commPortObj.DiscardOutBuffer()
                    commPortObj.Write(Command, 0, Command.Length)
                    Thread.Sleep(WriteTimeOut)
                    Thread.Sleep(WriteTimeOut)
                End If
                ' Only non-empty command types other than Status go through the retry check.
                If Not CommandType = "" And Not CommandType = "Status" Then
                    ' setVTMobile is raised when switching to 2400 or during PING retries. A reply
                    ' holding the pair "06" clears it; because of the spacing, that pair can only
                    ' come from a byte of &H06.
                    If setVTMobile = True Then
                        If smsg.Contains("06") Then
                            setVTMobile = False
                        End If
                    End If
                    ' smsg always ends with NewLine, so Asc never receives an empty string here.
                    Debug.Print(Asc(smsg))
                    ' A retry happens only when no bytes arrived, because smsg then equals NewLine
                    ' alone.
                    If (smsg.Contains("06") = False Or setVTMobile = True) And (smsg = System.Environment.NewLine Or smsg = "") Then
                        retryCount = retryCount + 1
                        If retryCount <= PlugInConstants.MaxRetry Then
                            ' With MaxRetry at 10, for example, retries 1 to 5 run at the original
                            ' rate. Retry 6 switches to 38400 and resets the count to 2, leaving
                            ' retries 3 to 10 at the new rate.
                            If retryCount = 6 And intFlag = False Then
                                retryCount = 2
                                intFlag = True
                                commPortObj.BaudRate = 38400
                            End If
                            GoTo WriteCommand
                        Else
                            ' Once retries run out, a PING not yet at 2400 drops to 2400, resets
                            ' the count, marks setVTMobile and resends the same bytes.
                            If CommandType = "PING" And Not commPortObj.BaudRate = "2400" Then
                                If commPortObj.BaudRate = "2400" Then
                                    retryCount = 0
                                End If
                                commPortObj.BaudRate = "2400"
                                retryCount = 0
                                setVTMobile = True
                                GoTo SendCommand
                            ElseIf Not PlugInConstants.SetGasSettingsFlag Then
                                If commPortObj.IsOpen Then
                                    Command = HexToByte("3A4D0658E50D")
                                    StopCommand(Command)
                                    commPortObj.Close()
                                    commPortObj.Dispose()
                                End If
                                ' The message box appears whatever the command type.
                                If Not CommandType = "PING" Then
                                    MessageBox.Show(gtranslateobj.Translate("VTPlus", "20966::Error while communicating to the device."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                End If
                                If CommandType = "PING" Then
                                    MessageBox.Show(gtranslateobj.Translate("VTPlus", "20966::Error while communicating to the device."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                End If
                                Me.check = False
                                RaiseEvent SetToolBarStatus()
                                Exit Function
                            End If
                        End If
                    End If
                End If
                ' retryCount is a class field, so it is cleared here to keep a later call from
                ' starting with an exhausted count.
                retryCount = 0
                If Me.check = True Then
                    If CommandType = "PING" Then
                        ' A PING that gets nothing even at 2400 baud closes the port, raises
                        ' SetToolBarStatus, shows an error and returns False.
                        If (iBytes = 0) And (byteList.Count = 0) And commPortObj.BaudRate.ToString = "2400" Then
                            If commPortObj.IsOpen Then
                                commPortObj.Close()
                                commPortObj.Dispose()
                            End If
                            RaiseEvent SetToolBarStatus()
                            MessageBox.Show(gtranslateobj.Translate("VTPlus", "20966::Error while communicating to the device."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            check = False
                            Exit Function
                        Else
                            ' A short PING reply switches to 2400 with RTS handshake and repeats
                            ' the whole call. The nested call's outcome is left in check, and
                            ' this call returns it.
                            If iBytes < 6 Then
                                commPortObj.BaudRate = "2400"
                                commPortObj.Handshake = Handshake.RequestToSend
                                WriteData(msg, CommandDelay, WriteTimeOut, configDataObj, CommandStart, CarriageReturn, ParameterStart, StatusStart, SignalString, DeviceCheck, CommandType, defaultresultobj, VTPlusVersionNo, VTMobileVersionNo, VT305VersionNo)
                                Return check
                            ElseIf iBytes >= 6 Then
                                If smsg.Contains("06") Or smsg <> "" Then
                                    ' Six or more bytes are needed before the device family is
                                    ' read from the reply.
                                    If byteList.Count >= 6 Then
                                        check = True
                                        smsg = smsg.Replace(" ", String.Empty)
                                        Dim integerValue As Integer
                                        ' Spaces are removed so that a hex index divided by 2
                                        ' gives a byte index; for example, "AB3A6709" finds "3A67"
                                        ' at 2, which is byte 1. When the pair is absent, -1 / 2 =
                                        ' -0.5 rounds to 0, so the test below looks at bytes 0 to
                                        ' 2.
                                        integerValue = smsg.IndexOf("3A67") / 2
                                        ' The byte after &H3A &H67 picks the family: 10 or more
                                        ' sets bVT305, 9 sets bVTMobile, and below 9 sets bVTPlus.
                                        ' For example, 3A 67 09 selects bVTMobile. Every match
                                        ' saves the port name with "38400" as the baud rate,
                                        ' whatever rate is in use.
                                        If byteList(integerValue) = &H3A And byteList(1 + integerValue) = &H67 AndAlso byteList(2 + integerValue) >= 10 Then
                                            bVT305 = True
                                            bVTMobile = False
                                            bVTPlus = False
                                            WriteSuccessfullDeviceSettingsToXML(commPortObj.PortName, "38400")
                                        ElseIf byteList(integerValue) = &H3A And byteList(1 + integerValue) = &H67 AndAlso byteList(2 + integerValue) >= 9 Then
                                            bVTMobile = True
                                            bVT305 = False
                                            bVTPlus = False
                                            WriteSuccessfullDeviceSettingsToXML(commPortObj.PortName, "38400")
                                        ElseIf byteList(integerValue) = &H3A And byteList(1 + integerValue) = &H67 AndAlso byteList(2 + integerValue) < 9 Then
                                            bVTPlus = True
                                            bVTMobile = False
                                            bVT305 = False
                                            WriteSuccessfullDeviceSettingsToXML(commPortObj.PortName, "38400")
                                        ElseIf PlugInConstants.SetGasSettingsFlag = False Then
                                            If pingRetryCount <= PlugInConstants.MaxRetry Then
                                                setVTMobile = True
                                                commPortObj.BaudRate = "38400"
                                                Command = HexToByte("3A4D0658E50D")
                                                commPortObj.Write(Command, 0, Command.Length)
                                                Thread.Sleep(WriteTimeOut * 2)
                                                pingRetryCount = pingRetryCount + 1
                                                GoTo WriteCommand
                                            ElseIf StopCheck = False Then
                                                Command = HexToByte("3A4D0658E50D")
                                                commPortObj.Write(Command, 0, Command.Length)
                                                If commPortObj.IsOpen Then
                                                    commPortObj.Close()
                                                    commPortObj.Dispose()
                                                End If
                                                RaiseEvent SetToolBarStatus()
                                                MessageBox.Show(gtranslateobj.Translate("VTPlus", "20966::Error while communicating to the device."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                                check = False
                                                CommandTypeCheck = ""
                                                Exit Function
                                            End If
                                        End If
                                        byteList.Clear()
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' While check is still True, every command type passes through ReadCommand,
                    ' where only the matching block acts.
                    GoTo ReadCommand
                End If
                GoTo EndCommand

ReadCommand:
                ' Index is the first byte of 58 (&H3A), and the byte after it picks the parser:
                ' 114 parses values as a non-mobile reply, and 242 marks bVTMobile and takes
                ' iStatusStartM from byte 2. Otherwise a byte 2 of 33 marks bVT305. If 58 is
                ' absent, Index is -1 and byte 0 is inspected.
                If CommandType = "Status" Then
                    byteList.Clear()
                    byteList.AddRange(a)
                    Index = byteList.IndexOf(58)
                    If byteList.Count > 2 Then
                        If byteList(Index + 1) = 114 Then
                            ParameterValues(byteList)
                            bVTMobile = False
                        ElseIf byteList(Index + 1) = 242 Then
                            bVTMobile = True
                            iStatusStartM = byteList(2)
                            CheckVTMobileStatus(byteList)
                        ElseIf byteList(2) = 33 Then
                            bVT305 = True
                            ParameterValues(byteList)
                        End If
                    End If
                End If
                ' A 114 in byte 1 or 2 sets scount to 1 before parsing, and 101 parses without it.
                ' Any other reply resends the command, at most MaxRetry times. An empty list skips to the end.
                If CommandType = "SerialNumber" Then
                    If byteList.Count <> 0 Then
                        If byteList(1) = 114 Or byteList(2) = 114 Then
                            byteList.Clear()
                            byteList.AddRange(a)
                            PlugInConstants.scount = 1
                            ParameterValues(byteList)
                            Return check
                        ElseIf byteList(1) = 101 Or byteList(2) = 101 Then
                            byteList.Clear()
                            byteList.AddRange(a)
                            ParameterValues(byteList)
                            Return check
                        Else
                            retryCount = retryCount + 1
                            serialRetryCount += 1
                            ' Retries resend the same bytes through SendCommand. After MaxRetry
                            ' failures check becomes False, and flow continues to the end and
                            ' returns it.
                            If serialRetryCount <= PlugInConstants.MaxRetry Then
                                GoTo SendCommand
                            End If
                            check = False
                        End If
                    End If
                End If
                ' versionNumber is read after CheckVersion. The dotted minimum loses its dots and
                ' is parsed as Int16, so "1.2.3" becomes 123. A lower versionNumber shows the
                ' unsupported-firmware message and sets check False, and a versionNumber of 0
                ' skips the comparison.
                If CommandType = "Version" Then
                    byteList.Clear()
                    byteList.AddRange(a)
                    If byteList.Count <> 0 Then
                        CheckVersion(byteList)
                        If versionNumber <> 0 Then
                            If bVTMobile = True Then
                                If versionNumber < Convert.ToInt16(VTMobileVersionNo.Replace(".", "")) Then
                                    MessageBox.Show(gtranslateobj.Translate("VTPlus", "20305::This Firmware Version is not supported."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                    check = False
                                End If
                            ElseIf bVT305 = True Then
                                If versionNumber < Convert.ToInt16(VT305VersionNo.Replace(".", "")) Then
                                    MessageBox.Show(gtranslateobj.Translate("VTPlus", "20305::This Firmware Version is not supported."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                    check = False
                                End If
                            ElseIf Not bVTMobile And Not bVT305 Then
                                If versionNumber < Convert.ToInt16(VTPlusVersionNo.Replace(".", "")) Then
                                    MessageBox.Show(gtranslateobj.Translate("VTPlus", "20305::This Firmware Version is not supported."), gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                    check = False
                                End If
                            End If
                        End If
                    End If
                End If
EndCommand:
            Else
                ' A closed port makes the call return False without writing anything.
                Me.check = False
            End If

            Return check
        Catch ex As System.Exception
            ' The exception is logged without being rethrown, so callers see only the False
            ' result.
            LogClass.LogMessages(Me, ("Exception while writing the data to the port..." & (DateTime.Now.ToString & ("\" & ("n " & ex.StackTrace)))), EnumMessageType.Error)
        End Try
End Function
''' <summary>
''' Updates the port name and baud rate in the shared DeviceCommunication settings object, then
''' writes that object to the given XML path. It proceeds when at least one argument is not Nothing;
''' exceptions are logged and swallowed.
''' </summary>
Public Sub WriteSuccessfullDeviceSettingsToXML(ByVal COMPort As String, ByVal BaudRate As String)
        Try
            If COMPort <> Nothing Or BaudRate <> Nothing Then
                Dim configObj As New XmlParser()
                DeviceCommunication.IBEDeviceSettings.SerialPortSettings.PortSettings.DefaultPort = COMPort
                DeviceCommunication.IBEDeviceSettings.SerialPortSettings.BaudRate = BaudRate
                configObj.WriteToXml("/DeviceCommunication/Devices/Device/DeviceSettings", DeviceCommunication.IBEDeviceSettings)
            End If
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while writting the settings to the XML" & (DateTime.Now.ToString & ("\" & ("n " & ex.StackTrace))), EnumMessageType.Error)
        End Try
End Sub
''' <summary>
''' Sends the frame once, then loops: it sends again, waits one second, and reads everything pending
''' into the class field smsg. The loop ends when the trimmed reply is exactly "06", which is a
''' single byte of &amp;H06, or after nine passes, or when the fifth pass is empty. It then calls
''' OnStop. Count is a class field reset here, and the return value is never set, so it stays 0.
''' </summary>
Private Function StopCommand(ByVal newmsg As Byte()) As Integer
        Count = 0
        Dim val As Integer = 0
        Dim a As Byte()
        commPortObj.Write(newmsg, 0, newmsg.Length)
        Do
            commPortObj.Write(newmsg, 0, newmsg.Length)
            Thread.Sleep(1000)
            val = commPortObj.BytesToRead
            a = New Byte(val - 1) {}
            commPortObj.Read(a, 0, val)
            smsg = ByteToHex(a) & "" & System.Environment.NewLine & ""
            smsg = smsg.Trim()
            Count = Count + 1
            If smsg = "" And Count = 5 Then
                Exit Do
            End If
        Loop While Not (smsg.Contains("06") And smsg.Length = 2 Or Count > 8)
        OnStop()
    End Function
    ''' <summary>
    ''' Convert.ToByte throws on any non-hex digit; the exception is logged and rethrown to the
    ''' caller.
    ''' </summary>
    Private Function HexToByte(ByVal smsg As String) As Byte()
        Try
            smsg = smsg.Replace(" ", "")
            Dim newBytes As Byte() = New Byte(smsg.Length / 2 - 1) {}
            For i As Integer = 0 To smsg.Length - 1 Step 2
                ' The guard skips a trailing single digit when the text has odd length, so no
                ' partial byte is converted.
                If i <= smsg.Length - 2 Then
                    newBytes(i / 2) = Convert.ToByte(smsg.Substring(i, 2), 16)
                End If
            Next
            Return newBytes
        Catch ex As System.Exception
            LogClass.LogMessages(Me, ("Exception while writing the data to the port..." & (DateTime.Now.ToString & ("\" & ("n " & ex.StackTrace)))), EnumMessageType.Error)
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Each byte becomes two uppercase hex digits and a space, so {&amp;H0A, &amp;HFF} gives "0A FF
    ''' " and an empty array gives an empty string.
    ''' </summary>
    Private Function ByteToHex(ByVal comByte As Byte()) As String
        Try
            Dim builder As New StringBuilder(comByte.Length * 3)
            For Each Data As Byte In comByte
                builder.Append(Convert.ToString(Data, 16).PadLeft(2, "0"c).PadRight(3, " "c))
            Next
            Return builder.ToString().ToUpper()
        Catch ex As System.Exception
            LogClass.LogMessages(Me, "Exception while writing the data to the port..." & (DateTime.Now.ToString & ("\" & ("n " & ex.StackTrace))), EnumMessageType.Error)
            Throw ex
        End Try
End Function
    ''' <summary>
    ''' Raises Datagrid unless StopCheck is set. On Error Resume Next makes any exception raised
    ''' there, including one from a handler, be ignored instead of reaching the caller.
    ''' </summary>
    Public Sub UpdateTestGuide(ByVal testGuideResultsListObj As List(Of TestGuideResults), ByVal totalParametersList As List(Of TestGuideResults), ByVal startTest As Double, ByVal endTest As Double)
        If Not StopCheck Then
            On Error Resume Next
            RaiseEvent Datagrid(testGuideResultsListObj, totalParametersList, startTest, endTest)
        End If
    End Sub
    ''' <summary>
    ''' Raises updateTrendVal unless stopping. Handler exceptions are logged and rethrown with
    ''' Throw, which keeps their original stack trace.
    ''' </summary>
    Public Sub UpdateTrendData(ByVal testGuideResultsListObj As List(Of TestGuideResults), ByVal IERatioValue As Double, Optional ByVal stackedVolumeCalculated As Double = 0)
        Try
            If Not StopCheck Then
                RaiseEvent updateTrendVal(testGuideResultsListObj, IERatioValue, stackedVolumeCalculated)
            End If
        Catch Comex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, ("20971::Exception while sending or receiving data." & (DateTime.Now.ToString(CultureInfo.CurrentCulture) & ("\" & ("n " & Comex.StackTrace)))), EnumMessageType.Error)
            Throw
        Catch Comex As COMException
            LogClass.LogMessages(Me, ("20971::Exception while sending or receiving data." & (DateTime.Now.ToString(CultureInfo.CurrentCulture) & ("\" & ("n " & Comex.StackTrace)))), EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogClass.LogMessages(Me, ("20965::Exception while opening the port." & (DateTime.Now.ToString(CultureInfo.CurrentCulture) & ("\" & ("n " & ex.StackTrace)))), EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as UpdateTrendData, forwarding graph values and the three mode flags through
    ''' GraphValues.
    ''' </summary>
    Public Sub UpdateGraphParameters(ByVal graphParametersObj As GraphParameters, ByVal breathdetect As Boolean, ByVal flowzero As Boolean, ByVal calibration As Boolean)
        Try
            If Not StopCheck Then
                RaiseEvent GraphValues(graphParametersObj, breathdetect, flowzero, calibration)
            End If
        Catch Comex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, ("20971::Exception while sending or receiving data." & (DateTime.Now.ToString(CultureInfo.CurrentCulture) & ("\" & ("n " & Comex.StackTrace)))), EnumMessageType.Error)
            Throw
        Catch Comex As COMException
            LogClass.LogMessages(Me, ("20971::Exception while sending or receiving data." & (DateTime.Now.ToString(CultureInfo.CurrentCulture) & ("\" & ("n " & Comex.StackTrace)))), EnumMessageType.Error)
            Throw
        Catch ex As System.Exception
            LogClass.LogMessages(Me, ("20965::Exception while opening the port." & (DateTime.Now.ToString(CultureInfo.CurrentCulture) & ("\" & ("n " & ex.StackTrace)))), EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' True only when byteVal equals the class field iByteRange.
    ''' </summary>
    Public Function FindByte(ByVal byteVal As Byte) As Boolean
        If byteVal = iByteRange Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Plain accessors over the fields IFullBreathDTOObject and ILeakDTOObject, with no validation
    ''' on set.
    ''' </summary>
    Public Property FullBreathObject() As IFullBreathParameterTest
        Get
            Return IFullBreathDTOObject
        End Get
        Set(ByVal value As IFullBreathParameterTest)
            IFullBreathDTOObject = value
        End Set
    End Property

    Public Property LeakTestObject() As ILeakTest
        Get
            Return ILeakDTOObject
        End Get
        Set(ByVal value As ILeakTest)
            ILeakDTOObject = value
        End Set
    End Property
End Class
