' Turns a numbered step of the device conversation into hex-text command frames and returns them
' as a list. Each frame is laid out as start byte, command byte, two-digit length, an optional
' data byte, a checksum and the end byte, all written as hex text. Besides building frames, the
' function sets shared state: the test state, CommandType, the write timeout, the device-check
' flag and the serial baud rate. ManualZeroSignal and IsManualZeroStarted decide whether the
' zeroing steps emit anything.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports Common
Imports System.Windows.Forms

Partial Public Class DeviceCommunication


    ''' <summary>
    ''' count selects the step: 3 pings, 4 asks for the version, and 5 and 6 send the zero-mode
    ''' command with the manual zero signal as its data byte; any other count returns an empty list.
    ''' isRunning suppresses the ping and version frames, and VTMobile or VT305 suppress step 5.
    ''' </summary>
    Private Function GetZeroingCommand(ByVal CommandList As PlugInDTO.IDeviceSettings, ByVal count As Integer, ByVal VTMobile As Boolean, ByVal VT305 As Boolean, ByVal isRunning As Boolean) As List(Of String)
        Dim write_cmd_string As String = String.Empty
        Dim start_cmd_string As String = String.Empty
        Dim strip_cmd_string As String = String.Empty
        Dim length_cmd_string As String = String.Empty
        Dim strHex As String
        Dim msg_info As String = String.Empty
        Dim standby_return As String = String.Empty
        Dim i As Integer
        Dim standby As Boolean


        Dim lstData As List(Of String) = New List(Of String)()

        Dim chcksm_cmd_string, cmd_hex As String
        ' Asc takes only the first character, and its decimal code is turned back into text, which
        ' Option Strict Off lets Hex convert to a number. The result is the character's code in
        ' hex, so "A" gives 65 and then "41".
        cmd_hex = Hex(Asc(CommandList.StartCommand.cmd).ToString())
        ' A "0" is always prefixed, so end values 0 to 15 give two digits, while 16 or more give
        ' three.
        strHex = "0" + Hex(CType(CommandList.EndCommand.cmd, System.Int32))
        ' The state is set to performing a test for every count, even one that produces no frame.
        mvtiState = VTIState.evtiPerformingTest
        CommandType = ""
        ' With Option Strict Off the string cases are converted and compared numerically with
        ' count, so count = 3 matches "3".
        Select Case count
            Case "3"


                If isRunning = False Then
                    length_cmd_string = Hex(CType(CommandList.PingCommand.Length, System.Int32))
                    If length_cmd_string.Length = 1 Then
                        length_cmd_string = "0" + length_cmd_string
                    End If
                    start_cmd_string = Hex(Asc(CommandList.PingCommand.cmd).ToString())
                    ' The checksum is the plain sum of the start, command and length values,
                    ' written in hex without padding or masking. For example, start 0x02, command
                    ' "P" (0x50) and length 1 sum to 0x53, and with end 3 the frame is
                    ' "0250015303". A sum below 16 gives one digit and a sum above 255 gives
                    ' three.
                    chcksm_cmd_string = Hex(Convert.ToInt16(cmd_hex, 16) + Convert.ToInt16(start_cmd_string, 16) + Convert.ToInt16(length_cmd_string, 16))
                    write_cmd_string = cmd_hex + start_cmd_string + length_cmd_string + chcksm_cmd_string + strHex
                    lstData.Add(write_cmd_string)
                    LogClass.LogMessages(Me, write_cmd_string + DateTime.Now.ToString + "\n ", EnumMessageType.Comm)
                    ' The ping command's own delay becomes the write timeout, and bDeviceCheck is
                    ' raised only on this step.
                    iWriteTimeOut = CommandList.PingCommand.Commanddelay
                    bDeviceCheck = True
                    CommandType = "PING"
                End If
                Exit Select
            Case "4"


                If isRunning = False Then
                    ' The port is switched to 38400 baud before the version request; step 6, and
                    ' step 5 for other devices, do the same.
                    deviceConfigurationObject.commPortObj.BaudRate = "38400"
                    length_cmd_string = Hex(CType(CommandList.versionString.length, System.Int32))
                    If length_cmd_string.Length = 1 Then
                        length_cmd_string = "0" + length_cmd_string
                    End If

                    start_cmd_string = Hex(Asc(CommandList.versionString.cmd).ToString())
                    chcksm_cmd_string = Hex(Convert.ToInt16(cmd_hex, 16) + Convert.ToInt16(start_cmd_string, 16) + Convert.ToInt16(length_cmd_string, 16))
                    write_cmd_string = cmd_hex + start_cmd_string + length_cmd_string + chcksm_cmd_string + strHex
                    lstData.Add(write_cmd_string)
                    iWriteTimeOut = CommandList.versionString.Commanddelay
                    CommandType = "Version"
                End If
                Exit Select
            Case "5"


                ' Both branches build the same frame, and because their test ID conditions are
                ' opposite, exactly one of them runs.
                If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                    ' VTMobile and VT305 devices get no zeroing frame, baud change or timeout on
                    ' this step, though CommandType is still set.
                    If Not VTMobile And Not VT305 Then
                        deviceConfigurationObject.commPortObj.BaudRate = "38400"
                        start_cmd_string = Hex(Asc(CommandList.SetZeroModeCmd.Cmd))
                        length_cmd_string = Hex(CType(CommandList.SetZeroModeCmd.Length, System.Int32))
                        If length_cmd_string.Length = 1 Then
                            length_cmd_string = "0" + length_cmd_string
                        End If
                        ' A frame is produced only once manual zeroing has started and a signal
                        ' exists. An empty signal is first reset to Nothing so it is skipped like
                        ' a missing one.
                        If IsManualZeroStarted = True Then
                            If ManualZeroSignal IsNot Nothing Then
                                If String.IsNullOrEmpty(ManualZeroSignal) Then
                                    ManualZeroSignal = Nothing
                                End If
                            End If
                            strip_cmd_string = ManualZeroSignal
                            If (Not strip_cmd_string Is Nothing) Then
                                strip_cmd_string = Hex(Asc(strip_cmd_string))
                                ' The signal's first character becomes the data byte and is also
                                ' added into the checksum. For example, start 0x02, command 0x5A,
                                ' length 1 and data 0x31 sum to 0x8E.
                                chcksm_cmd_string = Hex(Convert.ToInt16(cmd_hex, 16) + Convert.ToInt16(start_cmd_string, 16) + Convert.ToInt16(length_cmd_string, 16) + Convert.ToInt16(strip_cmd_string, 16))
                                write_cmd_string = cmd_hex + start_cmd_string + length_cmd_string + strip_cmd_string + chcksm_cmd_string + strHex
                                lstData.Add(write_cmd_string)
                                LogClass.LogMessages(Me, write_cmd_string + DateTime.Now.ToString + "\n ", EnumMessageType.Comm)
                            End If
                        End If
                        iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                    End If
                End If
                If configDataObj.TestElement.TestID = PlugInConstants.LeakTestId Then
                    If Not VTMobile And Not VT305 Then
                        deviceConfigurationObject.commPortObj.BaudRate = "38400"
                        start_cmd_string = Hex(Asc(CommandList.SetZeroModeCmd.Cmd))
                        length_cmd_string = Hex(CType(CommandList.SetZeroModeCmd.Length, System.Int32))
                        If length_cmd_string.Length = 1 Then
                            length_cmd_string = "0" + length_cmd_string
                        End If
                        If IsManualZeroStarted = True Then
                            If ManualZeroSignal IsNot Nothing Then
                                If String.IsNullOrEmpty(ManualZeroSignal) Then
                                    ManualZeroSignal = Nothing
                                End If
                            End If
                            standby_return = ManualZeroSignal
                            If (Not standby_return Is Nothing) Then
                                standby_return = Hex(Asc(standby_return))
                                chcksm_cmd_string = Hex(Convert.ToInt16(cmd_hex, 16) + Convert.ToInt16(start_cmd_string, 16) + Convert.ToInt16(length_cmd_string, 16) + Convert.ToInt16(standby_return, 16))
                                write_cmd_string = cmd_hex + start_cmd_string + length_cmd_string + standby_return + chcksm_cmd_string + strHex
                                lstData.Add(write_cmd_string)
                                LogClass.LogMessages(Me, write_cmd_string + DateTime.Now.ToString + "\n ", EnumMessageType.Comm)
                            End If
                        End If
                        iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                    End If
                End If
                ' CommandType is set whether or not a frame was built.
                CommandType = "AutomaticZeroMode"
                Exit Select

            Case "6"


                ' Unlike step 5, this step ignores isRunning, the device flags and
                ' IsManualZeroStarted; only a non-empty ManualZeroSignal decides whether a frame
                ' is added.
                deviceConfigurationObject.commPortObj.BaudRate = "38400"
                start_cmd_string = Hex(Asc(CommandList.SetZeroModeCmd.Cmd))
                length_cmd_string = Hex(CType(CommandList.SetZeroModeCmd.Length, System.Int32))
                If length_cmd_string.Length = 1 Then
                    length_cmd_string = "0" + length_cmd_string
                End If
                If (Not ManualZeroSignal Is Nothing) Then
                    If String.IsNullOrEmpty(ManualZeroSignal) Then
                        ManualZeroSignal = Nothing
                    End If
                End If
                standby_return = ManualZeroSignal
                If (Not standby_return Is Nothing) Then
                    standby_return = Hex(Asc(standby_return))
                    chcksm_cmd_string = Hex(Convert.ToInt16(cmd_hex, 16) + Convert.ToInt16(start_cmd_string, 16) + Convert.ToInt16(length_cmd_string, 16) + Convert.ToInt16(standby_return, 16))
                    write_cmd_string = cmd_hex + start_cmd_string + length_cmd_string + standby_return + chcksm_cmd_string + strHex
                    lstData.Add(write_cmd_string)
                End If
                LogClass.LogMessages(Me, write_cmd_string + DateTime.Now.ToString + "\n ", EnumMessageType.Comm)
                iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                ' CommandType stays empty here, matching the value cleared before the Select.
                CommandType = ""
        End Select


        ' Each case adds at most one frame, so the list holds zero or one entry.
        Return lstData
    End Function


End Class
