' Builds the hex-text frames that set up a serial device before a test, one setup step per call.
' GetCommand takes a step number from 3 to 18 and returns a list of zero, one or more frames. Each
' frame it assembles is written as two hex characters per byte, in this order: start byte, command
' character code, two-digit length, optional payload, one-byte checksum and end byte. Most setting
' steps first compare the preference value with the value cached in deviceConfigurationObject, and
' they add a frame only when the two differ. Every call also writes shared class state: mvtiState,
' CommandType, usually iWriteTimeOut and the port baud rate, and bDeviceCheck for the ping step.
Option Explicit On
Option Strict Off

Imports System.IO
Imports System.Runtime.InteropServices
Imports Common
Imports PlugInBO
Imports PlugInDTO
Imports Ansur

Partial Public Class DeviceCommunication

    ''' <summary>
    ''' This method returns the command to write that is based on the sequence.
    ''' </summary>
    ''' <returns>List of Command to send to Device</returns>
    Private Function GetCommand(ByVal CommandList As IDeviceSettings, ByVal count As Integer, ByVal VTMobile As Boolean, ByVal VT305 As Boolean) As List(Of String)
        ' The whole assembly runs inside one Try. Any conversion failure, such as a non-numeric
        ' setting reaching Convert.ToInt32, CDbl or Convert.ToInt16, is logged and rethrown. In
        ' that case the caller gets no list at all, not a partial one.
        Try
            ' checksum holds the low byte of a frame's byte sum as two hex characters. It is used
            ' by frames whose payload is a single character code or has no payload at all.
            Dim checksum As String
            ' CkHexString is the hex code of a command's identifying character. It is the second
            ' byte of a frame and the second term of its checksum.
            Dim CkHexString As String
            ' FinalCk is the frame's length field, padded to two characters. In every step except
            ' viscosity it is formed with Hex.
            Dim FinalCk As String
            ' sString holds the last frame built in this call. It is added to cmdList and also
            ' written to the log.
            Dim sString As String
            ' GasTempvalue holds the hex code of the selector character that follows the length in
            ' two-value frames. Examples are the inspiratory, expiratory or ambient selector of
            ' the temperature, viscosity, molecular weight and humidity commands.
            Dim GasTempvalue As String
            Dim GasTempvalueExp As String
            Dim GasTempvalueAmb As String

            ' These start empty so that string concatenation and comparisons on them have a
            ' defined value on every path through the Select.
            GasTempvalue = String.Empty
            GasTempvalueExp = String.Empty
            GasTempvalueAmb = String.Empty
            ' The returned list may be empty. That is the normal result when every setting already
            ' matches the device, when the test type skips the step, or when count matches no
            ' case.
            Dim cmdList As List(Of String) = New List(Of String)
            Dim Temp1 As String
            Dim Temp2 As String

            ' Temp1 and Temp2 carry the high and low byte of a two-byte payload, two hex
            ' characters each. They are shared by every value built in one step, so each branch
            ' that builds a value must set both before its checksum is summed.
            Temp1 = String.Empty
            Temp2 = String.Empty

            ' Asc gives the code of the start command's first character. With Option Strict Off,
            ' the ToString text is converted back to a number before Hex, so a code of 65 becomes
            ' "41". This byte opens every frame built here and is the first term of every
            ' checksum.
            Dim HexCommand As String = Hex(Asc(CommandList.StartCommand.cmd).ToString)
            ' The end byte is written as "0" plus its hex digits. That gives exactly two
            ' characters only while the value is below 16; a value of 13 gives "0D". It is
            ' appended after the checksum and is never summed into it.
            Dim FinalCommand As String = "0" + Hex(CommandList.EndCommand.cmd)
            ' mvtiState is set on every call, before the step is chosen. Even a step number that
            ' matches no case changes it.
            mvtiState = VTIState.evtiPerformingTest
            ' VTPlus and VT305G2 are local copies of the parameters. Steps 4 and 6 branch on
            ' DeviceConfiguration.bVTMobile and DeviceConfiguration.bVT305 instead, so the
            ' parameters and those flags can lead to different choices within one call.
            Dim VTPlus As Boolean = VTMobile
            Dim VT305G2 As Boolean = VT305
            ' CommandType is cleared first. Any step that returns before setting its own label, or
            ' a count that matches no case, therefore leaves it empty rather than keeping the
            ' previous step's label.
            CommandType = ""

            ' count is an Integer compared against string labels. With Option Strict Off each
            ' label is converted to a number, so count 3 matches "3". Values outside 3 to 18 fall
            ' through the Select, and the empty list is returned.
            Select Case count
                Case "3"
                    ' The ping frame has no payload, so the length field is just
                    ' PingCommand.Length in hex. For example, 4 gives "4", padded to "04", and 18
                    ' gives "12".
                    FinalCk = Hex(CommandList.PingCommand.Length)
                    If FinalCk.Length = 1 Then
                        FinalCk = "0" + FinalCk
                    End If
                    ' The command byte is the hex code of the ping command character, formed the
                    ' same way as the start byte.
                    CkHexString = Hex(Asc(CommandList.PingCommand.cmd).ToString)
                    ' The checksum is the plain sum of the start byte, command byte and length
                    ' byte, of which only the low byte is kept. For example, 0x41 + 0x50 + 0x04 =
                    ' 0x95 gives "95", and a sum of 0x1A3 gives "1A3", which is trimmed to "A3"
                    ' below.
                    checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16))
                    ' Padding and trimming keep the checksum at exactly two characters. A sum of
                    ' 0x0F becomes "0F", and a three-digit sum keeps its last two digits, which
                    ' equals the sum Mod 256.
                    If checksum.Length = 1 Then
                        checksum = "0" + checksum
                    ElseIf checksum.Length > 2 Then
                        checksum = checksum.Substring(checksum.Length - 2, 2)
                    End If
                    ' The frame is start, command, length, checksum and end, with no payload.
                    ' Every byte before the checksum is part of the sum.
                    sString = HexCommand + CkHexString + FinalCk + checksum + FinalCommand
                    cmdList.Add(sString)

                    LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                    ' The ping's own delay from CommandList becomes the write timeout for this
                    ' step.
                    iWriteTimeOut = CommandList.PingCommand.Commanddelay
                    ' bDeviceCheck is set only in this step; no other case in this method assigns
                    ' it.
                    bDeviceCheck = True
                    CommandType = "PING"
                    ' Exit Select ends this case early. VB cases never fall through, so the other
                    ' cases end at the next Case without it.
                    Exit Select

                Case "4"
                    ' Step 4 switches the shared port object to 38400 baud. The setting stays on
                    ' the port after this call returns, and most later steps set the same rate
                    ' again.
                    deviceConfigurationObject.commPortObj.BaudRate = 38400
                    ' For a VT305G2 this step adds nothing, but the fixed 250 timeout and the
                    ' "SerialNumber" label below are still applied.
                    If VT305G2 = False Then
                        ' The length computed here is not placed into any frame in this step. The
                        ' frames added below are fixed strings.
                        FinalCk = Hex(CommandList.SerialNumberString.length)
                        If FinalCk.Length = 1 Then
                            FinalCk = "0" + FinalCk
                        End If

                        ' The frame added here is a fixed hex string chosen first by
                        ' DeviceConfiguration.bVTMobile and then by PlugInConstants.scount. It is
                        ' not built from CommandList, so changes to the frame layout elsewhere do
                        ' not affect it.
                        If DeviceConfiguration.bVTMobile Then
                            cmdList.Add("3A720A00254E0F50880D") 'Override Ping and Sn Request if VTMobile.
                        Else
                            ' A zero scount selects the first of the two fixed strings; any other
                            ' value selects the second.
                            If PlugInConstants.scount = 0 Then '' for 3A
                                cmdList.Add("3A45070054DA0D") 'Override Ping and Sn Request if 3A is Connected
                            Else
                                cmdList.Add("3A45070055DB0D") 'Override Ping and Sn Request if 3A is Connected
                            End If

                        End If
                    End If

                    ' A fixed 250 is used as the write timeout instead of a delay taken from
                    ' CommandList.
                    iWriteTimeOut = 250
                    CommandType = "SerialNumber"

                    'Serial Number
                Case "5"
                    ' The version request has the same layout and checksum rule as the ping, built
                    ' from versionString's character, length and delay.
                    deviceConfigurationObject.commPortObj.BaudRate = 38400
                    FinalCk = Hex(CommandList.versionString.length)
                    If FinalCk.Length = 1 Then
                        FinalCk = "0" + FinalCk
                    End If
                    CkHexString = Hex(Asc(CommandList.versionString.cmd).ToString)
                    ' Example sum: start 0x41, command 0x56 and length 0x04 give 0x9B, which is
                    ' sent as "9B".
                    checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16))
                    If checksum.Length = 1 Then
                        checksum = "0" + checksum
                    ElseIf checksum.Length > 2 Then
                        checksum = checksum.Substring(checksum.Length - 2, 2)
                    End If
                    sString = HexCommand + CkHexString + FinalCk + checksum + FinalCommand
                    cmdList.Add(sString)
                    ' The version command's own delay becomes the write timeout here. Unlike step
                    ' 4, nothing overwrites it later in this step.
                    iWriteTimeOut = CommandList.versionString.Commanddelay
                    CommandType = "Version"
                    'Version
                Case "6"
                    ' Step 6 always sets the baud rate. It then adds either one fixed frame or a
                    ' fixed frame followed by a status frame.
                    deviceConfigurationObject.commPortObj.BaudRate = 38400
                    FinalCk = Hex(CommandList.SetStatusString.Length)
                    If FinalCk.Length = 1 Then
                        FinalCk = "0" + FinalCk
                    End If
                    ' On a VTMobile only the fixed string is added and no status frame is built.
                    ' The other two paths add a fixed frame first and then the status frame, so
                    ' the list holds two entries.
                    If DeviceConfiguration.bVTMobile Then
                        cmdList.Add("3A720A00254E0F50880D") 'Override Ping and Sn Request if VTMobile.
                    Else
                        If DeviceConfiguration.bVT305 Then
                            ' The VT305 path always uses this first fixed string and does not
                            ' consult PlugInConstants.scount.
                            cmdList.Add("3A45070054DA0D")
                            ' Here Asc feeds Hex directly. The result equals the ToString form
                            ' used in steps 3 and 5, because both end with the same character
                            ' code.
                            CkHexString = Hex(Asc(CommandList.SetStatusString.cmd))
                            checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16))
                            If checksum.Length = 1 Then
                                checksum = "0" + checksum
                            ElseIf checksum.Length > 2 Then
                                checksum = checksum.Substring(checksum.Length - 2, 2)
                            End If
                            sString = HexCommand + CkHexString + FinalCk + checksum + FinalCommand
                            cmdList.Add(sString)
                            LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            ' This delay does not survive the step, because the fixed 250 below
                            ' replaces it on every path.
                            iWriteTimeOut = CommandList.SetStatusString.Commanddelay
                        Else
                            ' As in step 4, scount picks between the two fixed strings on devices
                            ' that are neither VTMobile nor VT305.
                            If PlugInConstants.scount = 0 Then  ' '' for 3A
                                cmdList.Add("3A45070054DA0D")  'Override Ping and Sn Request if 3A is Connected 
                            Else
                                cmdList.Add("3A45070055DB0D")  'Override Ping and Sn Request if 3A is Connected 
                            End If
                            CkHexString = Hex(Asc(CommandList.SetStatusString.cmd))
                            checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16))
                            If checksum.Length = 1 Then
                                checksum = "0" + checksum
                            ElseIf checksum.Length > 2 Then
                                checksum = checksum.Substring(checksum.Length - 2, 2)
                            End If
                            sString = HexCommand + CkHexString + FinalCk + checksum + FinalCommand
                            cmdList.Add(sString)
                            LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            iWriteTimeOut = CommandList.SetStatusString.Commanddelay
                        End If
                    End If
                    ' This is assigned after all branches, so 250 becomes the write timeout on
                    ' every path of this step, whatever SetStatusString.Commanddelay holds.
                    iWriteTimeOut = 250
                    ' The label follows the VT305 parameter, while the frames above follow
                    ' DeviceConfiguration.bVT305. Both values matter when changing this step.
                    If VT305G2 = True Then
                        CommandType = "Status"
                    Else
                        CommandType = "SerialNumber"
                    End If


                    'Status
                Case "7"
                    ' Steps 7 to 16 check the current test. In the leak test, steps 7 to 11, 13
                    ' and 15 build nothing and leave CommandType empty.
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        deviceConfigurationObject.commPortObj.BaudRate = 38400

                        'Set Flow Range
                        If Not VTPlus And Not VT305G2 Then
                            ' The flow setting is text read from the preferences. Convert.ToInt32
                            ' below throws if it is not a whole number, and the handlers at the
                            ' end log and rethrow that exception.
                            Dim value As String = configDataObj.PreferenceObject.VentilatorTestSettings.VTPlus.FlowPort.SetValue
                            ' The setting is one greater than iFlowPort when both name the same
                            ' port. For example, setting "2" matches a cached iFlowPort of 1, so
                            ' no frame is sent.
                            If (Convert.ToInt32(value) - 1) <> deviceConfigurationObject.iFlowPort Then
                                FinalCk = Hex(CommandList.SetFlowRangeCmd.Length)
                                If FinalCk.Length = 1 Then
                                    FinalCk = "0" + FinalCk
                                End If
                                CkHexString = Hex(Asc(CommandList.SetFlowRangeCmd.Cmd))
                                ' The payload is the character code of the setting's first
                                ' character, so "2" gives 0x32. That byte is added into the
                                ' checksum together with the header bytes.
                                checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(Hex(Asc(value)), 16))
                                If checksum.Length = 1 Then
                                    checksum = "0" + checksum
                                ElseIf checksum.Length > 2 Then
                                    checksum = checksum.Substring(checksum.Length - 2, 2)
                                End If
                                ' The one-byte payload sits between the length and the checksum.
                                ' All single-value frames built in this method use this layout.
                                sString = HexCommand + CkHexString + FinalCk + Hex(Asc(value)) + checksum + FinalCommand
                                cmdList.Add(sString)
                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                                ' The write timeout changes only when a frame is built. Otherwise
                                ' iWriteTimeOut keeps the value left by an earlier call.
                                iWriteTimeOut = CommandList.SetFlowRangeCmd.Commanddelay
                            End If
                        End If
                        ' The label is set whenever the test is not the leak test, even when the
                        ' device type or a matching port meant no frame was built.
                        CommandType = "FLOW"
                    End If
                    'Set Flow Range

                    'Set Gas Temperature
                Case "8"
                    ' Step 8 builds up to three frames: inspiratory, expiratory and ambient
                    ' temperature. All three use the same command and differ only in the selector
                    ' byte.
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        deviceConfigurationObject.commPortObj.BaudRate = 38400
                        ' A VT305G2 gets no temperature frames, only the "Temperature" label.
                        If Not VT305G2 Then
                            ' 273 is added to each temperature setting, and the result is turned
                            ' back into text. A setting of 37 becomes "310", and that text is what
                            ' gets compared and converted below.
                            Dim InspTemp As String = Convert.ToString(Convert.ToDouble(configDataObj.PreferenceObject.AdvanceGasSettings.InspiratoryGasSettings.InspiratoryTemperature.SetValue) + 273)
                            Dim ExpTemp As String = Convert.ToString(Convert.ToDouble(configDataObj.PreferenceObject.AdvanceGasSettings.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue) + 273)
                            Dim AmbientTemp As String = Convert.ToString(Convert.ToDouble(configDataObj.PreferenceObject.Gassettings.VTPlusMobile.GasCorrection.ambientTemperature.setvalue) + 273)

                            ' The length is written in hex digits, as the checksum reads it.
                            FinalCk = Hex(CommandList.SetGasTemperatureCmd.Length)
                            If FinalCk.Length = 1 Then
                                FinalCk = "0" + FinalCk
                            End If

                            ' The command byte is shared by all three frames in this step; only
                            ' GasTempvalue changes between them.
                            CkHexString = Hex(Asc(CommandList.SetGasTemperatureCmd.Cmd))

                            ' The comparison is textual. A frame is sent only when the adjusted
                            ' text differs from the cached iInspGasTemp, so "310" against a cached
                            ' 310 sends nothing.
                            If Not InspTemp = deviceConfigurationObject.iInspGasTemp.ToString Then
                                ' With Option Strict Off, the decimal text is converted to a
                                ' number before Hex, so "310" becomes "136".
                                InspTemp = Hex(InspTemp)
                                ' The selector code for the inspiratory value goes right after the
                                ' length field. The expiratory and ambient frames put the codes of
                                ' TempExp and TempAmb in its place.
                                GasTempvalue = Hex(Asc(CommandList.SetGasTemperatureCmd.TempInsp))
                                ' The hex value is split into a high byte and a low byte. "136"
                                ' gives "01" and "36", a two-digit result such as "FA" gives "00"
                                ' and "FA", and one digit such as "A" gives "00" and "0A".
                                If InspTemp.Length = 3 Then
                                    Temp1 = InspTemp.Substring(0, 1)
                                    If Temp1.Length = 1 Then
                                        Temp1 = "0" + Temp1
                                    End If
                                    Temp2 = InspTemp.Substring(1, 2)
                                ElseIf InspTemp.Length = 2 Then
                                    Temp1 = "00"
                                    Temp2 = InspTemp
                                End If

                                If InspTemp.Length = 1 Then
                                    Temp1 = "00"
                                    Temp2 = "0" + InspTemp
                                End If

                                Dim temp As String

                                ' The sum covers start, command, length, selector and both value
                                ' bytes. Int16.Parse turns the hex sum back into a number stored
                                ' as decimal text, and Mod 256 keeps its low byte. For example,
                                ' 0x1C5 parses to 453, and 453 Mod 256 is 197, giving "C5".
                                temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                                temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                                temp = Hex(temp Mod 256)
                                ' After Mod 256 the value never needs more than two hex digits, so
                                ' in practice this check only pads single digits.
                                If temp.Length = 1 Then
                                    temp = "0" + temp
                                ElseIf temp.Length > 2 Then
                                    temp = temp.Substring(temp.Length - 2, 2)
                                End If
                                ' A two-byte value frame is laid out as start, command, length,
                                ' selector, high byte, low byte, checksum and end.
                                sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                                cmdList.Add(sString)
                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            End If

                            ' The expiratory temperature is handled like the inspiratory one. It
                            ' is compared with iExpGasTemp and uses the TempExp selector.
                            If Not ExpTemp = deviceConfigurationObject.iExpGasTemp.ToString Then
                                ' For example, an expiratory setting of 25 gives "298", which
                                ' converts to hex "12A" and is sent as bytes "01" and "2A".
                                ExpTemp = Hex(ExpTemp)
                                GasTempvalue = Hex(Asc(CommandList.SetGasTemperatureCmd.TempExp))
                                If ExpTemp.Length = 3 Then
                                    Temp1 = ExpTemp.Substring(0, 1)
                                    If Temp1.Length = 1 Then
                                        Temp1 = "0" + Temp1
                                    End If
                                    Temp2 = ExpTemp.Substring(1, 2)
                                ElseIf ExpTemp.Length = 2 Then
                                    Temp1 = "00"
                                    Temp2 = ExpTemp
                                End If

                                If ExpTemp.Length = 1 Then
                                    Temp1 = "00"
                                    Temp2 = "0" + ExpTemp
                                End If

                                Dim temp As String

                                temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                                temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                                temp = Hex(temp Mod 256)
                                If temp.Length = 1 Then
                                    temp = "0" + temp
                                ElseIf temp.Length > 2 Then
                                    temp = temp.Substring(temp.Length - 2, 2)
                                End If
                                sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                                cmdList.Add(sString)
                                ' A copy of the expiratory frame is kept in the local
                                ' GasTempvalueExp. The returned list already contains the frame.
                                GasTempvalueExp = sString
                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            End If


                            ' The ambient temperature comes from the gas correction settings
                            ' rather than the advanced gas settings. It is compared with
                            ' iAmbientTemp and uses the TempAmb selector.
                            If Not AmbientTemp = deviceConfigurationObject.iAmbientTemp.ToString Then
                                AmbientTemp = Hex(AmbientTemp)
                                GasTempvalue = Hex(Asc(CommandList.SetGasTemperatureCmd.TempAmb))
                                If AmbientTemp.Length = 3 Then
                                    Temp1 = AmbientTemp.Substring(0, 1)
                                    If Temp1.Length = 1 Then
                                        Temp1 = "0" + Temp1
                                    End If
                                    Temp2 = AmbientTemp.Substring(1, 2)
                                ElseIf AmbientTemp.Length = 2 Then
                                    Temp1 = "00"
                                    Temp2 = AmbientTemp
                                End If

                                Dim temp As String
                                ' The checksum rule is the same as for the other two temperature
                                ' frames: sum all bytes before it and keep the low byte.
                                temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                                temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                                temp = Hex(temp Mod 256)
                                If temp.Length = 1 Then
                                    temp = "0" + temp
                                ElseIf temp.Length > 2 Then
                                    temp = temp.Substring(temp.Length - 2, 2)
                                End If
                                sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                                cmdList.Add(sString)
                                GasTempvalueAmb = sString
                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            End If
                            ' All three frames share one command, so a single delay covers the
                            ' step. That delay is set even when no frame was needed.
                            iWriteTimeOut = CommandList.SetGasTemperatureCmd.Commanddelay
                        End If
                        CommandType = "Temperature"
                    End If

                    'Set Gas Viscosity
                Case "9"
                    ' Step 9 sends inspiratory and expiratory viscosity as two-byte values in
                    ' hundredths, built from the settings divided by 100 and formatted to two
                    ' decimals.
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        If Not VT305G2 Then
                            deviceConfigurationObject.commPortObj.BaudRate = 38400

                            ' The stored setting is parsed with the invariant culture and divided
                            ' by 100, so 1834 becomes 18.34.
                            Dim InspVisc As String = CStr(Convert.ToDouble(configDataObj.PreferenceObject.AdvanceGasSettings.InspiratoryGasSettings.InspiratoryViscosity.SetValue, Globalization.CultureInfo.InvariantCulture) / 100) 'calculating the divide value
                            Dim ExpVisc As String = CStr(Convert.ToDouble(configDataObj.PreferenceObject.AdvanceGasSettings.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue, Globalization.CultureInfo.InvariantCulture) / 100) 'calculating the divide value

                            Dim tempValue As Double
                            tempValue = Convert.ToDouble(FormatNumber(InspVisc, 2, TriState.True, TriState.UseDefault, TriState.UseDefault))
                            ' Double.ToString drops trailing zeros, so 18.30 becomes "18.3" and
                            ' 18.00 becomes "18". The padding steps below restore two decimals
                            ' before the digits are split.
                            InspVisc = tempValue.ToString(Globalization.CultureInfo.InvariantCulture)

                            tempValue = Convert.ToDouble(FormatNumber(ExpVisc, 2, TriState.True, TriState.UseDefault, TriState.UseDefault))
                            ExpVisc = tempValue.ToString(Globalization.CultureInfo.InvariantCulture)

                            ' A single digit before the point with one decimal, such as "1.5", is
                            ' padded here to "1.50". Two-digit forms such as "18.3" are padded
                            ' later, inside the frame branch.
                            If ((InspVisc.Contains(".")) And (InspVisc.Length = 3)) Then
                                If InspVisc.IndexOf(".") = 1 Then
                                    InspVisc = InspVisc + "0"
                                End If
                            End If

                            ' The same padding is applied to the expiratory text.
                            If ((ExpVisc.Contains(".")) And (ExpVisc.Length = 3)) Then
                                If ExpVisc.IndexOf(".") = 1 Then
                                    ExpVisc = ExpVisc + "0"
                                End If
                            End If

                            If InspVisc = "0.0" Then
                                InspVisc = "00"
                            End If

                            If ExpVisc = "0.0" Then
                                ExpVisc = "00"
                            End If
                            'Calculating the Chceck Sum
                            FinalCk = CStr(CommandList.SetViscosityCmd.Length)
                            ' The length field here is formed with CStr, not Hex, and padded to
                            ' two characters. The checksum reads those same two characters as hex.
                            If FinalCk.Length = 1 Then
                                FinalCk = "0" + FinalCk
                            End If

                            ' One command byte serves both viscosity frames; the selector byte
                            ' tells the two apart.
                            CkHexString = Hex(Asc(CommandList.SetViscosityCmd.Cmd))
                            'if condition to checks if inspiratory viscosity is changed from the current inspiratory viscosity.
                            If Not InspVisc = deviceConfigurationObject.dInspGasViscosity.ToString Then
                                ' The frame is built only when the formatted text differs from
                                ' dInspGasViscosity's text. A cached value therefore matches only
                                ' when its ToString gives the same form, such as "18.34".
                                GasTempvalue = Hex(Asc(CommandList.SetViscosityCmd.ViscInsp))
                                'Inspiratory viscosity variable for the division of viscosity value

                                If Not InspVisc.Contains(".") Then
                                    ' Whole numbers get ".00" appended, so from here on the text
                                    ' holds a point. "18" becomes "18.00" and "0" becomes "0.00".
                                    InspVisc = InspVisc + ".00"
                                End If
                                ' The one-, two- and three-character branches handle short texts.
                                ' A three-character value below 1 is sent as zero in both bytes.
                                If InspVisc.Length = 1 Then
                                    Temp1 = "00"
                                    Temp2 = "0" + InspVisc
                                ElseIf InspVisc.Length = 2 Then
                                    Temp1 = "00"
                                    Temp2 = InspVisc
                                ElseIf InspVisc.Length = 3 Then
                                    If InspVisc.IndexOf(".") >= 0 Then
                                        If CDbl(InspVisc) < 1 Then
                                            Temp1 = "00"
                                            Temp2 = "00"
                                        Else
                                            Temp1 = "0" + InspVisc.Substring(0, 1)
                                            Temp2 = InspVisc.Substring(1, 2)
                                        End If
                                    End If
                                ElseIf InspVisc.Length = 4 Or InspVisc.Length > 4 Then
                                    ' A two-digit whole part with one decimal, such as "18.3", is
                                    ' padded to "18.30" so that exactly two decimals can be taken
                                    ' below.
                                    If InspVisc.Length = 4 And InspVisc.IndexOf(".") = 2 Then
                                        InspVisc = InspVisc + "0"
                                    End If
                                    ' pad is the index of the point. The digits before it form the
                                    ' whole part, and the two after it form the hundredths.
                                    Dim pad As Integer = InspVisc.IndexOf(".")
                                    Temp2 = InspVisc.Substring(pad + 1, 2)
                                    Temp1 = InspVisc.Remove(pad)
                                    If Temp1.Length = 1 Then
                                        Temp1 = "0" + Temp1
                                    End If
                                    If Temp2.Length = 1 Then
                                        Temp2 = "0" + Temp2
                                    End If
                                    ' Joining the whole part and the hundredths gives the value in
                                    ' hundredths as decimal text. "18.34" gives "1834", and "1.50"
                                    ' gives "0150".
                                    InspVisc = Temp1 + Temp2
                                    ' The decimal text is converted to hex. "1834" gives "72A",
                                    ' sent as "07" and "2A"; "0150" gives "96", sent as "00" and
                                    ' "96". "1800", from a setting of 1800, gives "708", sent as
                                    ' "07" and "08".
                                    InspVisc = Hex(InspVisc)
                                    ' Three hex digits get a leading zero on the high byte, four
                                    ' are split evenly, and fewer than three leave the high byte
                                    ' at "00".
                                    If (InspVisc.Length = 3) Then
                                        Temp1 = "0" + InspVisc.Substring(0, 1)
                                        Temp2 = InspVisc.Substring(1, 2)
                                    ElseIf (InspVisc.Length = 4) Then
                                        Temp1 = InspVisc.Substring(0, 2)
                                        Temp2 = InspVisc.Substring(2, 2)
                                    ElseIf (InspVisc.Length < 3) Then
                                        Temp1 = "00"
                                        Temp2 = InspVisc
                                    End If
                                End If

                                ' This final padding makes sure both value bytes are two
                                ' characters before they are summed and concatenated.
                                If Temp1.Length = 1 Then
                                    Temp1 = "0" + Temp1
                                End If
                                If Temp2.Length = 1 Then
                                    Temp2 = "0" + Temp2
                                End If
                                Dim temp As String

                                ' The checksum covers start, command, length, selector and both
                                ' value bytes, then keeps the low byte, as in the temperature
                                ' frames.
                                temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                                temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                                temp = Hex(temp Mod 256)
                                If temp.Length = 1 Then
                                    temp = "0" + temp
                                ElseIf temp.Length > 2 Then
                                    temp = temp.Substring(temp.Length - 2, 2)
                                End If
                                ' The inspiratory frame is added first, so when both values change
                                ' the expiratory frame follows it in the list.
                                sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                                cmdList.Add(sString)
                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            End If

                            'if condition to checks if Expiratory viscosity is changed from the current Expiratory viscosity.
                            If Not ExpVisc = deviceConfigurationObject.iExpGasViscosity.ToString Then
                                ' The expiratory viscosity is compared with iExpGasViscosity, uses
                                ' the ViscExp selector, and is then split and summed exactly as
                                ' the inspiratory value.
                                GasTempvalue = Hex(Asc(CommandList.SetViscosityCmd.ViscExp))
                                'Expiratory viscosity variable for the division of viscosity value

                                Temp1 = Hex(ExpVisc.Substring(0, 1))

                                If Not ExpVisc.Contains(".") Then
                                    ExpVisc = ExpVisc + ".00"
                                End If
                                If ExpVisc.Length = 1 Then
                                    Temp1 = "00"
                                    Temp2 = "0" + ExpVisc
                                ElseIf ExpVisc.Length = 2 Then
                                    Temp1 = "00"
                                    Temp2 = ExpVisc
                                ElseIf ExpVisc.Length = 3 Then
                                    If ExpVisc.IndexOf(".") >= 0 Then
                                        If CDbl(ExpVisc) < 1 Then
                                            Temp1 = "00"
                                            Temp2 = "00"
                                        Else
                                            Temp1 = "0" + ExpVisc.Substring(0, 1)
                                            Temp2 = ExpVisc.Substring(1, 2)
                                        End If
                                    End If
                                ElseIf ExpVisc.Length = 4 Or ExpVisc.Length > 4 Then
                                    If ExpVisc.Length = 4 And ExpVisc.IndexOf(".") = 2 Then
                                        ExpVisc = ExpVisc + "0"
                                    End If
                                    Dim pad As Integer = ExpVisc.IndexOf(".")
                                    Temp2 = ExpVisc.Substring(pad + 1, 2)
                                    Temp1 = ExpVisc.Remove(pad)

                                    If Temp1.Length = 1 Then
                                        Temp1 = "0" + Temp1
                                    End If
                                    If Temp2.Length = 1 Then
                                        Temp2 = "0" + Temp2
                                    End If
                                    ' For example, "2.25" from a setting of 225 gives "0225", hex
                                    ' "E1", and is sent as "00" and "E1".
                                    ExpVisc = Temp1 + Temp2
                                    ExpVisc = Hex(ExpVisc)
                                    If (ExpVisc.Length = 3) Then
                                        Temp1 = "0" + ExpVisc.Substring(0, 1)
                                        Temp2 = ExpVisc.Substring(1, 2)
                                    ElseIf (ExpVisc.Length = 4) Then
                                        Temp1 = ExpVisc.Substring(0, 2)
                                        Temp2 = ExpVisc.Substring(2, 2)
                                    ElseIf (ExpVisc.Length < 3) Then
                                        Temp1 = "00"
                                        Temp2 = ExpVisc
                                    End If
                                End If

                                If Temp1.Length = 1 Then
                                    Temp1 = "0" + Temp1
                                End If
                                If Temp2.Length = 1 Then
                                    Temp2 = "0" + Temp2
                                End If
                                Dim temp As String

                                temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                                temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                                temp = Hex(temp Mod 256)
                                If temp.Length = 1 Then
                                    temp = "0" + temp
                                ElseIf temp.Length > 2 Then
                                    temp = temp.Substring(temp.Length - 2, 2)
                                End If
                                sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                                cmdList.Add(sString)
                                GasTempvalueExp = sString
                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            End If
                            ' One delay covers both viscosity frames and is set even when neither
                            ' was needed.
                            iWriteTimeOut = CommandList.SetViscosityCmd.Commanddelay
                        End If
                        ' The label is set for every device type outside the leak test, including
                        ' VT305G2, which receives no viscosity frame.
                        CommandType = "Viscosity"
                    End If
                    'Set Gas Molecular Weight
                Case "10"
                    ' Step 10 sends molecular weights using the same hundredths encoding as
                    ' viscosity. Here the length field is formed with Hex.
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        deviceConfigurationObject.commPortObj.BaudRate = 38400
                        If Not VT305G2 Then
                            'code to calculate MW value for inspiratory gas.
                            Dim InspMW As String = CStr(Convert.ToDouble(configDataObj.PreferenceObject.AdvanceGasSettings.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue, Globalization.CultureInfo.InvariantCulture) / 100) 'calculating the divide value
                            ' As with viscosity, the setting is divided by 100, so 2896 becomes
                            ' 28.96.
                            Dim ExpMW As String = CStr(Convert.ToDouble(configDataObj.PreferenceObject.AdvanceGasSettings.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue, Globalization.CultureInfo.InvariantCulture) / 100) 'calculating the divide value
                            'Format MW value to float value of two decimals eg: 32.54
                            Dim tempValue As Double
                            ' The same two-decimal rounding and invariant re-formatting as for
                            ' viscosity is applied, so "." is always the separator the split
                            ' searches for.
                            tempValue = Convert.ToDouble(FormatNumber(InspMW, 2, TriState.True, TriState.UseDefault, TriState.UseDefault))
                            InspMW = tempValue.ToString(Globalization.CultureInfo.InvariantCulture)
                            tempValue = Convert.ToDouble(FormatNumber(ExpMW, 2, TriState.True, TriState.UseDefault, TriState.UseDefault))
                            ExpMW = tempValue.ToString(Globalization.CultureInfo.InvariantCulture)

                            ' if condition to add 0 after the last decimal digit
                            If ((InspMW.Contains(".")) And (InspMW.Length = 3)) Then
                                If InspMW.IndexOf(".") = 1 Then
                                    InspMW = InspMW + "0"
                                End If
                            End If

                            If ((ExpMW.Contains(".")) And (ExpMW.Length = 3)) Then
                                If ExpMW.IndexOf(".") = 1 Then
                                    ExpMW = ExpMW + "0"
                                End If
                            End If
                            'Calculating the Chceck Sum

                            FinalCk = Hex(CommandList.SetMolecularWeightCmd.Length)
                            ' The length is padded to two hex characters before it is summed and
                            ' placed in the frame.
                            If FinalCk.Length = 1 Then
                                FinalCk = "0" + FinalCk
                            End If

                            CkHexString = Hex(Asc(CommandList.SetMolecularWeightCmd.Cmd))
                            'if condition to checks if inspiratory molecular weight is changed from the current inspiratory molecular weight.
                            If Not InspMW = deviceConfigurationObject.dInspGasMolecularWgt.ToString Then
                                ' The frame is built only when the text differs from
                                ' dInspGasMolecularWgt, and it uses the MWInsp selector.
                                GasTempvalue = Hex(Asc(CommandList.SetMolecularWeightCmd.MWInsp))
                                'Inspiratory molecular weight variable for the division of MW value
                                If Not InspMW.Contains(".") Then
                                    ' Whole numbers get two decimals, so "32" becomes "32.00" and
                                    ' is later sent as hundredths, 3200.
                                    InspMW = InspMW + ".00"
                                End If

                                If InspMW.Length = 1 Then
                                    Temp1 = "00"
                                    Temp2 = "0" + InspMW
                                ElseIf InspMW.Length = 2 Then
                                    Temp1 = "00"
                                    Temp2 = InspMW
                                ElseIf InspMW.Length = 3 Then
                                    If InspMW.IndexOf(".") >= 0 Then
                                        If CDbl(InspMW) < 1 Then
                                            Temp1 = "00"
                                            Temp2 = "00"
                                        Else
                                            Temp1 = "0" + InspMW.Substring(0, 1)
                                            Temp2 = InspMW.Substring(1, 2)
                                        End If
                                    End If
                                ElseIf InspMW.Length = 4 Or InspMW.Length > 4 Then
                                    If InspMW.Length = 4 And InspMW.IndexOf(".") = 2 Then
                                        InspMW = InspMW + "0"
                                    End If
                                    ' "28.96" splits into "28" and "96", which are joined to
                                    ' "2896". That converts to hex "B50" and is sent as "0B" and
                                    ' "50".
                                    Dim pad As Integer = InspMW.IndexOf(".")
                                    Temp2 = InspMW.Substring(pad + 1, 2)
                                    Temp1 = InspMW.Remove(pad)
                                    If Temp1.Length = 1 Then
                                        Temp1 = "0" + Temp1
                                    End If
                                    If Temp2.Length = 1 Then
                                        Temp2 = "0" + Temp2
                                    End If
                                    ' The joined text is the molecular weight in hundredths, still
                                    ' written in decimal digits.
                                    InspMW = Temp1 + Temp2
                                    ' Conversion to hex produces the two-byte payload. Values up
                                    ' to 65535 hundredths fit in four hex digits.
                                    InspMW = Hex(InspMW)
                                    If (InspMW.Length = 3) Then
                                        Temp1 = "0" + InspMW.Substring(0, 1)
                                        Temp2 = InspMW.Substring(1, 2)
                                    ElseIf (InspMW.Length = 4) Then
                                        Temp1 = InspMW.Substring(0, 2)
                                        Temp2 = InspMW.Substring(2, 2)
                                    ElseIf (InspMW.Length < 3) Then
                                        Temp1 = "00"
                                        Temp2 = InspMW
                                    End If
                                End If

                                If Temp1.Length = 1 Then
                                    Temp1 = "0" + Temp1
                                End If
                                If Temp2.Length = 1 Then
                                    Temp2 = "0" + Temp2
                                End If
                                Dim temp As String
                                ' The checksum sums every byte before it and keeps the low byte,
                                ' as in the other two-byte frames.
                                temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                                temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                                temp = Hex(temp Mod 256)
                                If temp.Length = 1 Then
                                    temp = "0" + temp
                                ElseIf temp.Length > 2 Then
                                    temp = temp.Substring(temp.Length - 2, 2)
                                End If
                                sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                                cmdList.Add(sString)
                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            End If
                            'if condition to checks if Expiratory molecular weight is changed from the current Expiratory molecular weight.
                            If Not ExpMW = deviceConfigurationObject.dExpGasMolecularWgt.ToString Then
                                ' The expiratory molecular weight uses the MWExp selector and is
                                ' compared with dExpGasMolecularWgt, but is otherwise built like
                                ' the inspiratory one.
                                GasTempvalue = Hex(Asc(CommandList.SetMolecularWeightCmd.MWExp))
                                'Expiratory molecular weight variable for the division of MW value

                                If Not ExpMW.Contains(".") Then
                                    ExpMW = ExpMW + ".00"
                                End If

                                If ExpMW.Length = 1 Then
                                    Temp1 = "00"
                                    Temp2 = "0" + ExpMW
                                ElseIf ExpMW.Length = 2 Then
                                    Temp1 = "00"
                                    Temp2 = ExpMW
                                ElseIf ExpMW.Length = 3 Then
                                    If ExpMW.IndexOf(".") >= 0 Then
                                        If CDbl(ExpMW) < 1 Then
                                            Temp1 = "00"
                                            Temp2 = "00"
                                        Else
                                            Temp1 = "0" + ExpMW.Substring(0, 1)
                                            Temp2 = ExpMW.Substring(1, 2)
                                        End If
                                    End If
                                ElseIf ExpMW.Length = 4 Or ExpMW.Length > 4 Then
                                    If ExpMW.Length = 4 And ExpMW.IndexOf(".") = 2 Then
                                        ExpMW = ExpMW + "0"
                                    End If
                                    Dim pad As Integer = ExpMW.IndexOf(".")
                                    Temp2 = ExpMW.Substring(pad + 1, 2)
                                    Temp1 = ExpMW.Remove(pad)
                                    If Temp1.Length = 1 Then
                                        Temp1 = "0" + Temp1
                                    End If
                                    If Temp2.Length = 1 Then
                                        Temp2 = "0" + Temp2
                                    End If
                                    ExpMW = Temp1 + Temp2
                                    ' For example, "4.00" from a setting of 400 gives "0400", hex
                                    ' "190", and is sent as "01" and "90".
                                    ExpMW = Hex(ExpMW)
                                    If (ExpMW.Length = 3) Then
                                        Temp1 = "0" + ExpMW.Substring(0, 1)
                                        Temp2 = ExpMW.Substring(1, 2)
                                    ElseIf (ExpMW.Length = 4) Then
                                        Temp1 = ExpMW.Substring(0, 2)
                                        Temp2 = ExpMW.Substring(2, 2)
                                    ElseIf (ExpMW.Length < 3) Then
                                        Temp1 = "00"
                                        Temp2 = ExpMW
                                    End If
                                End If

                                If Temp1.Length = 1 Then
                                    Temp1 = "0" + Temp1
                                End If
                                If Temp2.Length = 1 Then
                                    Temp2 = "0" + Temp2
                                End If
                                Dim temp As String

                                temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                                temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                                temp = Hex(temp Mod 256)
                                If temp.Length = 1 Then
                                    temp = "0" + temp
                                ElseIf temp.Length > 2 Then
                                    temp = temp.Substring(temp.Length - 2, 2)
                                End If
                                sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                                cmdList.Add(sString)
                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                            End If
                            ' A single delay covers both frames and is set even when neither was
                            ' sent.
                            iWriteTimeOut = CommandList.SetMolecularWeightCmd.Commanddelay
                        End If


                        CommandType = "MolecularWeight"

                    End If
                    'Set Correction Mode
                Case "11"
                    ' Step 11 sends the gas correction mode as a single payload byte, and only to
                    ' devices other than VT305G2.
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        deviceConfigurationObject.commPortObj.BaudRate = 38400

                        'condition to checks whether it is VT305G2.
                        Dim GasCorrectionModeValue As String

                        ' For a VT305G2 the value comes from DeviceConfiguration.iCorrectionMode
                        ' itself. The comparison below then always matches, and with the Not
                        ' VT305G2 term no frame is built; only the delay and label are set.
                        If VT305G2 Then
                            'for VT305G2 setting VT305G2 correction mode value found in device configuration.
                            GasCorrectionModeValue = DeviceConfiguration.iCorrectionMode
                        Else
                            'for VTplus setting VTplus correction mode value found in xml file.
                            GasCorrectionModeValue = configDataObj.PreferenceObject.GasSettings.VTPlusMobile.GasCorrection.CorrectionMode.SetValue
                        End If

                        ' A frame is built only when the preference differs from the device's
                        ' current mode and the device is not a VT305G2.
                        If Not (GasCorrectionModeValue = DeviceConfiguration.iCorrectionMode.ToString) And (Not VT305G2) Then
                            ' Modes 0, 1, 2 and 3 are replaced by 41, 53, 42 and 54. The numbers
                            ' are stored as text and used directly as the two hex characters of
                            ' the payload, so mode 2 puts "42" in the frame and adds 0x42 to the
                            ' checksum.
                            If CDbl(GasCorrectionModeValue) = 2 Then
                                GasCorrectionModeValue = 42
                            ElseIf CDbl(GasCorrectionModeValue) = 1 Then
                                GasCorrectionModeValue = 53
                            ElseIf CDbl(GasCorrectionModeValue) = 0 Then
                                GasCorrectionModeValue = 41
                            ElseIf CDbl(GasCorrectionModeValue) = 3 Then
                                GasCorrectionModeValue = 54
                            End If
                            'Calculating the Chceck Sum
                            FinalCk = Hex(CommandList.SetCorrectionModeCmd.Length)
                            If FinalCk.Length = 1 Then
                                FinalCk = "0" + FinalCk
                            End If
                            CkHexString = Hex(Asc(CommandList.SetCorrectionModeCmd.Cmd))
                            ' The sum covers the start, command, length and mode bytes, and the
                            ' usual trimming keeps the low byte.
                            checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasCorrectionModeValue, 16))
                            If checksum.Length = 1 Then
                                checksum = "0" + checksum
                            ElseIf checksum.Length > 2 Then
                                checksum = checksum.Substring(checksum.Length - 2, 2)
                            End If
                            sString = HexCommand + CkHexString + FinalCk + GasCorrectionModeValue + checksum + FinalCommand
                            cmdList.Add(sString)
                            LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                        Else
                            'normal flow  .
                        End If
                        ' The delay and label are set whether or not a frame was built.
                        iWriteTimeOut = CommandList.SetCorrectionModeCmd.Commanddelay
                        CommandType = "CorrectionMode"
                    End If
                ' Step 12 has two independent parts. Outside the leak test, non-VT305G2 devices
                ' get inspiratory and expiratory humidity. A VT305G2 gets one humidity value
                ' whatever the test type.
                Case "12"
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId And Not VT305G2 Then
                        deviceConfigurationObject.commPortObj.BaudRate = 38400
                        ' Humidity settings are used as whole-number text. Hex converts the text
                        ' to a number first, so "50" gives "32", sent as "00" and "32", and "300"
                        ' gives "12C", sent as "01" and "2C".
                        Dim InspRelHumidity As String = configDataObj.PreferenceObject.AdvanceGasSettings.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue
                        Dim ExpRelHumidity As String = configDataObj.PreferenceObject.AdvanceGasSettings.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue

                        FinalCk = Hex(CommandList.setRelativeHumidityCmd.Length)
                        If FinalCk.Length = 1 Then
                            FinalCk = "0" + FinalCk
                        End If
                        CkHexString = Hex(Asc(CommandList.setRelativeHumidityCmd.Cmd))
                        ' The frame is built only when the setting text differs from
                        ' dInspRelHumidity's text.
                        If Not InspRelHumidity = deviceConfigurationObject.dInspRelHumidity.ToString Then
                            InspRelHumidity = Hex(InspRelHumidity)
                            ' The RHInsp selector code follows the length so the device can tell
                            ' this value from the expiratory one.
                            GasTempvalue = Hex(Asc(CommandList.setRelativeHumidityCmd.RHInsp))
                            If InspRelHumidity.Length = 1 Then
                                Temp1 = "00"
                                Temp2 = "0" + InspRelHumidity
                            End If
                            If InspRelHumidity.Length = 3 Then
                                Temp1 = InspRelHumidity.Substring(0, 1)
                                If Temp1.Length = 1 Then
                                    Temp1 = "0" + Temp1
                                End If
                                Temp2 = InspRelHumidity.Substring(1, 2)
                            ElseIf InspRelHumidity.Length = 2 Then
                                Temp1 = "00"
                                Temp2 = InspRelHumidity
                            End If

                            Dim temp As String
                            ' The checksum sums all bytes before it and keeps the low byte, as in
                            ' the temperature frames.
                            temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                            temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                            temp = Hex(temp Mod 256)
                            If temp.Length = 1 Then
                                temp = "0" + temp
                            ElseIf temp.Length > 2 Then
                                temp = temp.Substring(temp.Length - 2, 2)
                            End If
                            sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                            cmdList.Add(sString)
                            LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                        End If

                        ' The expiratory humidity is compared with dExpRelHumidity and uses the
                        ' RHExp selector, but is otherwise built like the inspiratory one.
                        If Not ExpRelHumidity = deviceConfigurationObject.dExpRelHumidity.ToString Then
                            ExpRelHumidity = Hex(ExpRelHumidity)
                            GasTempvalue = Hex(Asc(CommandList.setRelativeHumidityCmd.RHExp))
                            If ExpRelHumidity.Length = 1 Then
                                Temp1 = "00"
                                Temp2 = "0" + ExpRelHumidity
                            End If
                            If ExpRelHumidity.Length = 3 Then
                                Temp1 = ExpRelHumidity.Substring(0, 1)
                                If Temp1.Length = 1 Then
                                    Temp1 = "0" + Temp1
                                End If
                                Temp2 = ExpRelHumidity.Substring(1, 2)
                            ElseIf ExpRelHumidity.Length = 2 Then
                                Temp1 = "00"
                                Temp2 = ExpRelHumidity
                            End If
                            Dim temp As String
                            temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                            temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                            temp = Hex(temp Mod 256)
                            If temp.Length = 1 Then
                                temp = "0" + temp
                            ElseIf temp.Length > 2 Then
                                temp = temp.Substring(temp.Length - 2, 2)
                            End If
                            sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                            cmdList.Add(sString)
                            LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                        End If
                        ' One delay covers both frames and is set even when neither was needed.
                        iWriteTimeOut = CommandList.setRelativeHumidityCmd.Commanddelay
                        ' The label is set only in this part. The VT305G2 part below leaves
                        ' CommandType as cleared at the start of the call.
                        CommandType = "RelativeHumidity"
                    End If
                    'Set Relative Humidity
                    Dim RelativeHumidity As String
                    ' For a VT305G2 this part runs in every test type, including the leak test,
                    ' because it has no test check.
                    If VT305G2 Then
                        deviceConfigurationObject.commPortObj.BaudRate = 38400
                        ' A VT305G2 has one humidity setting. It is compared with the inspiratory
                        ' cache and sent with the inspiratory selector.
                        RelativeHumidity = configDataObj.PreferenceObject.GasSettings.VT305.RelativeHumidity.SetValue
                        FinalCk = Hex(CommandList.setRelativeHumidityCmd.Length)
                        If FinalCk.Length = 1 Then
                            FinalCk = "0" + FinalCk
                        End If
                        CkHexString = Hex(Asc(CommandList.setRelativeHumidityCmd.Cmd))
                        If Not RelativeHumidity = deviceConfigurationObject.dInspRelHumidity.ToString Then
                            RelativeHumidity = Hex(RelativeHumidity)
                            GasTempvalue = Hex(Asc(CommandList.setRelativeHumidityCmd.RHInsp))
                            If RelativeHumidity.Length = 1 Then
                                Temp1 = "00"
                                Temp2 = "0" + RelativeHumidity
                            End If
                            If RelativeHumidity.Length = 3 Then
                                Temp1 = RelativeHumidity.Substring(0, 1)
                                If Temp1.Length = 1 Then
                                    Temp1 = "0" + Temp1
                                End If
                                Temp2 = RelativeHumidity.Substring(1, 2)
                            ElseIf RelativeHumidity.Length = 2 Then
                                Temp1 = "00"
                                Temp2 = RelativeHumidity
                            End If

                            Dim temp As String
                            ' The checksum rule is the same as for the other humidity frames.
                            temp = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(GasTempvalue, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                            temp = Int16.Parse(temp, System.Globalization.NumberStyles.HexNumber)
                            temp = Hex(temp Mod 256)
                            If temp.Length = 1 Then
                                temp = "0" + temp
                            ElseIf temp.Length > 2 Then
                                temp = temp.Substring(temp.Length - 2, 2)
                            End If
                            sString = HexCommand + CkHexString + FinalCk + GasTempvalue + Temp1 + Temp2 + temp + FinalCommand
                            cmdList.Add(sString)
                            LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                        End If
                    End If

                    'Set Breath detection mode
                Case "13"
                    ' Step 13 sends the breath detection mode as one character code. It is skipped
                    ' for VTMobile and when the device has not reported a mode.
                    Dim BreathDetectMode As String
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        If Not VTPlus Then
                            ' A Nothing sBreathDetectMode skips the whole frame build, including
                            ' the baud rate change and the delay.
                            If (Not deviceConfigurationObject.sBreathDetectMode Is Nothing) Then
                                deviceConfigurationObject.commPortObj.BaudRate = 38400
                                CkHexString = Hex(Asc(CommandList.SetBreathDetectModeCmd.Cmd))
                                FinalCk = Hex(CommandList.SetBreathDetectModeCmd.Length)
                                If FinalCk.Length = 1 Then
                                    FinalCk = "0" + FinalCk
                                End If
                                ' The preference is read from the VTPlus ventilator settings, but
                                ' a VT305G2 always uses mode "2" whatever the preference says.
                                BreathDetectMode = configDataObj.PreferenceObject.VentilatorTestSettings.VTPlus.BreathDetectMode.SetValue
                                If VT305G2 Then
                                    BreathDetectMode = "2"
                                End If

                                ' The frame is built only when the chosen mode text differs from
                                ' the device's reported mode.
                                If Not BreathDetectMode = deviceConfigurationObject.sBreathDetectMode.ToString Then
                                    ' The payload is the character code of the mode's first
                                    ' character, so "2" becomes "32".
                                    BreathDetectMode = Hex(Asc(BreathDetectMode))
                                    checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(BreathDetectMode, 16))
                                    If checksum.Length = 1 Then
                                        checksum = "0" + checksum
                                    ElseIf checksum.Length > 2 Then
                                        checksum = checksum.Substring(checksum.Length - 2, 2)
                                    End If
                                    sString = HexCommand + CkHexString + FinalCk + BreathDetectMode + checksum + FinalCommand
                                    cmdList.Add(sString)
                                End If
                                ' The delay is set whenever the device reported a mode, even if
                                ' the mode already matched.
                                iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                            End If
                        End If
                        LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                        ' Outside the leak test the label is set even when VTMobile or a missing
                        ' device mode meant no frame was built.
                        CommandType = "BreathDetectMode"
                    End If

                ' Step 14 sends the breath detection threshold as a two-byte value in hundredths,
                ' without a selector byte.
                Case "14"
                    Dim BreathDetectThreshold As String
                    If configDataObj.testelement.TestID <> PlugInConstants.LeakTestId Then
                        ' A VT305G2 gets no threshold frame, but still gets the label below.
                        If Not VT305G2 Then
                            deviceConfigurationObject.commPortObj.BaudRate = 38400
                            CkHexString = Hex(Asc(CommandList.SetBreathDetectTHCmd.Cmd))
                            FinalCk = Hex(CommandList.SetBreathDetectTHCmd.Length)
                            If FinalCk.Length = 1 Then
                                FinalCk = "0" + FinalCk
                            End If
                            BreathDetectThreshold = configDataObj.PreferenceObject.VentilatorTestSettings.VTPlus.BreathDetectThreshold.SetValue
                            ' The comparison is numeric, so "1.50" in the preferences matches a
                            ' cached 1.5 and nothing is sent.
                            If Not Convert.ToDouble(BreathDetectThreshold) = deviceConfigurationObject.dBreathDetectThreshold Then

                                ' The threshold is scaled by 100 and stored as text, so "1.5"
                                ' becomes "150". The branches below choose how to split its hex
                                ' form by the length of that text.
                                BreathDetectThreshold = CDbl(BreathDetectThreshold) * 100

                                If BreathDetectThreshold.Length = 1 Then
                                    ' One-digit products have "00" appended to their decimal text
                                    ' before the hex conversion.
                                    BreathDetectThreshold = Hex(BreathDetectThreshold + "00")
                                    If BreathDetectThreshold.Length = 2 Then
                                        Temp1 = "00"
                                        Temp2 = BreathDetectThreshold
                                    ElseIf BreathDetectThreshold.Length = 3 Then
                                        Temp1 = "0" + BreathDetectThreshold.Substring(0, 1)
                                        Temp2 = BreathDetectThreshold.Substring(1, 2)
                                    End If

                                ElseIf BreathDetectThreshold.Length = 2 Then
                                    ' Two-digit products also have "00" appended before
                                    ' conversion, so their hex form has three or four digits and
                                    ' is split accordingly.
                                    BreathDetectThreshold = Hex(BreathDetectThreshold + "00")
                                    If BreathDetectThreshold.Length = 3 Then
                                        Temp1 = "0" + BreathDetectThreshold.Substring(0, 1)
                                        Temp2 = BreathDetectThreshold.Substring(1, 2)
                                    ElseIf BreathDetectThreshold.Length = 4 Then
                                        Temp1 = BreathDetectThreshold.Substring(0, 2)
                                        Temp2 = BreathDetectThreshold.Substring(2, 2)
                                    End If

                                ElseIf BreathDetectThreshold.Length = 3 Then
                                    ' A three-digit product converts directly: "150" gives "96",
                                    ' sent as "00" and "96".
                                    BreathDetectThreshold = Hex(BreathDetectThreshold)
                                    If BreathDetectThreshold.Length = 2 Then
                                        Temp1 = "00"
                                        Temp2 = BreathDetectThreshold
                                    ElseIf BreathDetectThreshold.Length = 3 Then
                                        Temp1 = "0" + BreathDetectThreshold.Substring(0, 1)
                                        Temp2 = BreathDetectThreshold.Substring(1, 2)
                                    End If

                                ElseIf BreathDetectThreshold.Length = 4 Or BreathDetectThreshold.Length > 4 Then
                                    ' Longer texts may contain a point. With a point, the digits
                                    ' before it are joined with the first two after it and
                                    ' converted; without one, the whole text is converted.
                                    Dim point As Integer = BreathDetectThreshold.IndexOf(".")

                                    If Not point = -1 Then
                                        Temp2 = BreathDetectThreshold.Substring(point + 1, 2)
                                        Temp1 = BreathDetectThreshold.Remove(point)

                                        BreathDetectThreshold = Temp1 + Temp2

                                        BreathDetectThreshold = Hex(BreathDetectThreshold)
                                        If (BreathDetectThreshold.Length = 3) Then
                                            Temp1 = "0" + BreathDetectThreshold.Substring(0, 1)
                                            Temp2 = BreathDetectThreshold.Substring(1, 2)
                                        End If
                                    Else
                                        BreathDetectThreshold = Hex(BreathDetectThreshold)
                                        If BreathDetectThreshold.Length = 2 Then
                                            Temp1 = "00"
                                            Temp2 = BreathDetectThreshold
                                        ElseIf BreathDetectThreshold.Length = 3 Then
                                            Temp1 = "0" + BreathDetectThreshold.Substring(0, 1)
                                            Temp2 = BreathDetectThreshold.Substring(1, 2)
                                        End If
                                    End If
                                End If

                                'generating checksum
                                If Temp1.Length = 1 Then
                                    ' Both value bytes are padded to two characters before the
                                    ' checksum.
                                    Temp1 = "0" + Temp1
                                End If

                                If Temp2.Length = 1 Then
                                    Temp2 = "0" + Temp2
                                End If

                                ' This frame has no selector byte, so the sum covers only start,
                                ' command, length and the two value bytes.
                                checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                                ' As in the other two-byte frames, the hex sum is parsed back,
                                ' reduced Mod 256 and written as hex, which leaves at most two
                                ' digits.
                                checksum = Int16.Parse(checksum, System.Globalization.NumberStyles.HexNumber)
                                checksum = Hex(checksum Mod 256)

                                If checksum.Length = 1 Then
                                    checksum = "0" + checksum
                                ElseIf checksum.Length > 2 Then
                                    checksum = checksum.Substring(checksum.Length - 2, 2)
                                End If
                                ' The frame is laid out as start, command, length, high byte, low
                                ' byte, checksum and end.
                                sString = HexCommand + CkHexString + FinalCk + Temp1 + Temp2 + checksum + FinalCommand
                                cmdList.Add(sString)
                            End If
                            iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                        End If
                    End If

                    LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                    ' The label is set after the test check, so it is applied even in the leak
                    ' test, where nothing is built.
                    CommandType = "BreathDetectThreshold"

                ' Step 15 sends the gas type as a single letter code. It needs the device to have
                ' reported a gas type, and it is skipped in the leak test.
                Case "15" 'GasType
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        If Not deviceConfigurationObject.iGasType Is Nothing Then
                            deviceConfigurationObject.commPortObj.BaudRate = 38400
                            Dim configuredGasType As String = String.Empty
                            Dim gasType As String

                            ' The device reports a number from 0 to 9, and the preference holds a
                            ' letter. This chain maps the number to its letter so the two can be
                            ' compared. Any other number leaves configuredGasType empty, so any
                            ' non-empty preference then counts as a change and is sent.
                            If deviceConfigurationObject.iGasType.ToString() = "0" Then
                                configuredGasType = "A"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "1" Then
                                configuredGasType = "O"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "2" Then
                                configuredGasType = "h"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "3" Then
                                configuredGasType = "n"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "4" Then
                                configuredGasType = "H"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "5" Then
                                configuredGasType = "N"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "6" Then
                                configuredGasType = "U"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "7" Then
                                configuredGasType = "C"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "8" Then
                                configuredGasType = "M"
                            ElseIf deviceConfigurationObject.iGasType.ToString() = "9" Then
                                configuredGasType = "m"
                            End If

                            ' This step keeps its command and length in the locals cmd and
                            ' cmdLength instead of CkHexString and FinalCk.
                            Dim cmd As String = Hex(Asc(CommandList.SetGasTypeCmd.Cmd))
                            Dim cmdLength As String = Hex(CommandList.SetGasTypeCmd.Length)
                            If cmdLength.Length = 1 Then
                                cmdLength = "0" + cmdLength
                            End If
                            ' The preference source depends on the VT305 flag: the VT305 gas
                            ' settings or the VTPlusMobile gas settings.
                            If VT305G2 Then
                                gasType = configDataObj.PreferenceObject.GasSettings.VT305.GasType.SetValue
                            Else
                                gasType = configDataObj.PreferenceObject.GasSettings.VTPlusMobile.GasType.SetValue
                            End If

                            ' The comparison is case-sensitive, and the mapping uses both cases,
                            ' for example "h" and "H" for different numbers.
                            If Not gasType = configuredGasType Then
                                ' The payload is the character code of the gas letter's first
                                ' character.
                                gasType = Hex(Asc(gasType))
                                checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(cmd, 16) + Convert.ToInt16(cmdLength, 16) + Convert.ToInt16(gasType, 16))
                                If checksum.Length = 1 Then
                                    checksum = "0" + checksum
                                ElseIf checksum.Length > 2 Then
                                    checksum = checksum.Substring(checksum.Length - 2, 2)
                                End If
                                sString = HexCommand + cmd + cmdLength + gasType + checksum + FinalCommand
                                cmdList.Add(sString)
                            End If
                            ' The delay and label are set whenever the device reported a gas type,
                            ' even if no frame was built.
                            iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                            CommandType = "GasType"
                        End If
                    End If

                ' Step 16 sends the zeroing mode. There are two branches with the same frame
                ' layout: one for tests other than the leak test and one for the leak test.
                ' Exactly one of them runs for devices other than VTMobile.
                Case "16"
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        'set Zero Mode
                        If Not VTPlus Then
                            ' A VTMobile skips both branches but still gets the
                            ' "AutomaticZeroMode" label.
                            deviceConfigurationObject.commPortObj.BaudRate = 38400
                            CkHexString = Hex(Asc(CommandList.SetZeroModeCmd.Cmd))
                            FinalCk = Hex(CommandList.SetZeroModeCmd.Length)
                            If FinalCk.Length = 1 Then
                                FinalCk = "0" + FinalCk
                            End If

                            Dim ZeroTestMode As String

                            ' The zeroing setting comes from the VT305 or the VTPlus ventilator
                            ' settings, chosen by the VT305 flag.
                            If VT305G2 Then
                                ZeroTestMode = configDataObj.PreferenceObject.VentilatorTestSettings.VT305.ZeroingMode.SetValue
                            Else
                                ZeroTestMode = configDataObj.PreferenceObject.VentilatorTestSettings.VTPlus.ZeroingMode.SetValue
                            End If

                            ' Here the setting text is compared with iZeroMode before it is turned
                            ' into its character code.
                            If Not ZeroTestMode = deviceConfigurationObject.iZeroMode.ToString Then
                                ZeroTestMode = Hex(Asc(ZeroTestMode))
                                ' The sum covers start, command, length and the mode's character
                                ' code, and the usual trimming keeps the low byte.
                                checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(ZeroTestMode, 16))
                                If checksum.Length = 1 Then
                                    checksum = "0" + checksum
                                ElseIf checksum.Length > 2 Then
                                    checksum = checksum.Substring(checksum.Length - 2, 2)
                                End If
                                sString = HexCommand + CkHexString + FinalCk + ZeroTestMode + checksum + FinalCommand
                                cmdList.Add(sString)

                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)

                            End If
                            iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                        End If
                    End If

                    If (configDataObj.TestElement.TestID = PlugInConstants.LeakTestId) Then
                        ' This branch runs only in the leak test, and only for devices other than
                        ' VTMobile.
                        If Not VTPlus Then
                            deviceConfigurationObject.commPortObj.BaudRate = 38400
                            CkHexString = Hex(Asc(CommandList.SetZeroModeCmd.Cmd))
                            FinalCk = Hex(CommandList.SetZeroModeCmd.Length)
                            If FinalCk.Length = 1 Then
                                FinalCk = "0" + FinalCk
                            End If

                            Dim ZeroTestMode As String

                            If VT305G2 Then
                                ZeroTestMode = configDataObj.PreferenceObject.VentilatorTestSettings.VT305.ZeroingMode.SetValue
                            Else
                                ZeroTestMode = configDataObj.PreferenceObject.VentilatorTestSettings.VTPlus.ZeroingMode.SetValue
                            End If

                            ' In this branch the setting is turned into its character code before
                            ' the comparison with iZeroMode.
                            ZeroTestMode = Hex(Asc(ZeroTestMode))
                            If Not ZeroTestMode = deviceConfigurationObject.iZeroMode.ToString Then
                                checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(ZeroTestMode, 16))
                                If checksum.Length = 1 Then
                                    checksum = "0" + checksum
                                ElseIf checksum.Length > 2 Then
                                    checksum = checksum.Substring(checksum.Length - 2, 2)
                                End If
                                sString = HexCommand + CkHexString + FinalCk + ZeroTestMode + checksum + FinalCommand
                                cmdList.Add(sString)

                                LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)

                            End If
                            iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                        End If
                    End If
                    ' The label is set on every path of this step, whether or not a frame was
                    ' built.
                    CommandType = "AutomaticZeroMode"
                ' Step 17 builds at most one zeroing frame from ManualZeroSignal, class state not
                ' read from the preferences. It ignores device type and test type.
                Case "17"
                    deviceConfigurationObject.commPortObj.BaudRate = 38400
                    CkHexString = Hex(Asc(CommandList.SetZeroModeCmd.Cmd))
                    FinalCk = Hex(CommandList.SetZeroModeCmd.Length)
                    If FinalCk.Length = 1 Then
                        FinalCk = "0" + FinalCk
                    End If
                    ' An empty string is turned into Nothing, so empty and Nothing both mean that
                    ' no frame is built and the list stays empty.
                    If Not ManualZeroSignal Is Nothing Then
                        If String.IsNullOrEmpty(ManualZeroSignal) Then
                            ManualZeroSignal = Nothing
                        End If
                    End If
                    Dim ZeroMode As String = ManualZeroSignal

                    If Not ZeroMode Is Nothing Then
                        ' The payload is the character code of the signal's first character.
                        ZeroMode = Hex(Asc(ZeroMode))
                        checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(ZeroMode, 16))
                        If checksum.Length = 1 Then
                            checksum = "0" + checksum
                        ElseIf checksum.Length > 2 Then
                            checksum = checksum.Substring(checksum.Length - 2, 2)
                        End If
                        sString = HexCommand + CkHexString + FinalCk + ZeroMode + checksum + FinalCommand
                        cmdList.Add(sString)

                    End If
                    LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                    ' The delay is set whether or not a frame was built.
                    iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                    ' The label stays empty for this step.
                    CommandType = ""
                ' Step 18 always builds exactly one serial-mode frame. It makes no comparison with
                ' device state and has no device-type or test-type check.
                Case "18"
                    deviceConfigurationObject.commPortObj.BaudRate = 38400
                    CkHexString = Hex(Asc(CommandList.SetSerailModeCmd.Cmd))
                    FinalCk = Hex(CommandList.SetSerailModeCmd.Length)
                    If FinalCk.Length = 1 Then
                        FinalCk = "0" + FinalCk
                    End If

                    ' CStr lets SerialModeBoth be any type. Asc then takes the code of the first
                    ' character of its text.
                    Dim serialmodeValue As String = Hex(Asc(CStr(CommandList.SetSerailModeCmd.SerialModeBoth)))

                    ' The checksum is the sum of start, command, length and mode bytes, trimmed to
                    ' the low byte as in the other single-value frames.
                    checksum = Hex(Convert.ToInt16(HexCommand, 16) + Convert.ToInt16(CkHexString, 16) + Convert.ToInt16(FinalCk, 16) + Convert.ToInt16(serialmodeValue, 16))
                    If checksum.Length = 1 Then
                        checksum = "0" + checksum
                    ElseIf checksum.Length > 2 Then
                        checksum = checksum.Substring(checksum.Length - 2, 2)
                    End If
                    sString = HexCommand + CkHexString + FinalCk + serialmodeValue + checksum + FinalCommand
                    cmdList.Add(sString)

                    ' The write timeout for this step is taken from the breath detection mode
                    ' command's delay.
                    iWriteTimeOut = CommandList.SetBreathDetectModeCmd.Commanddelay
                    LogMessages(sString + DateTime.Now.ToString + "\n ", EnumMessageType.INFO)
                    CommandType = "SerialMode"
            End Select
            ' The list holds the frames in the order they were built.
            Return cmdList
        Catch ex As GasFlowAnalyzerException
            ' Each of the three handlers logs the same message text and rethrows with Throw, which
            ' keeps the original exception and its stack trace for the caller.
            LogMessages("20971::Exception while sending or receiving data." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) _
                                                                & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As COMException
            ' COM failures get the same log entry and are rethrown unchanged.
            LogMessages("20971::Exception while sending or receiving data." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) _
                                                                & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            ' Any other exception is logged and rethrown as well, so no failure is turned into a
            ' normal return here.
            LogMessages("20971::Exception while sending or receiving data." & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) _
                                                                & "\n " & ex.StackTrace & ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Function
End Class
