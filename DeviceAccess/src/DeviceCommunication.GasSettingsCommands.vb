' Builds the hex-text command frames for the gas analyser: ping, version, status, gas
' temperatures, gas correction mode and relative humidity, one group per call chosen by a step
' number. Each frame joins a start byte, a command byte, a length byte, optional payload bytes, a
' one-byte checksum and an end byte, all taken from the IDeviceSettings passed in. Setting values
' come from configDataObj preferences and are compared with the values held in
' deviceConfigurationObject, so an unchanged field adds no frame. Besides the returned list, each
' branch that runs sets shared instance state: the port baud rate, iWriteTimeOut, CommandType and,
' for ping, bDeviceCheck.
#Region " Imports "
Imports Common
Imports PlugInDTO
#End Region

Partial Public Class DeviceCommunication

#Region " Private Methods "

#Region " Commands "
    ''' <summary>
    ''' This function used to build ping, version, status, gas temprature, relative humidity and gas correction mode setting related commands and operated based on the parameters passed.
    ''' </summary>
    Private Function GetGasSettingsCommand(ByVal CommandList As IDeviceSettings, ByVal count As Integer, ByVal VTMobile As Boolean, ByVal VT305 As Boolean, ByVal isRunning As Boolean) As List(Of String)

        ' The step number count picks one command group. VTMobile, VT305 and isRunning switch
        ' groups off for some device types or while a run is in progress. The returned list holds
        ' zero or more frames, and it is empty when the chosen group is skipped or count is
        ' outside 0 to 5.
        Dim sTemp As String = String.Empty
        Dim sTempAmb As String = String.Empty
        Dim sTempExp As String = String.Empty
        Dim setGasCmdList As New List(Of String)
        Dim finalTemp As String
        Dim Temp1 As String = String.Empty
        Dim Temp2 As String = String.Empty
        Dim insTemp As String
        Dim expTemp As String
        Dim amTemp As String
        Dim st As String
        Dim et As String

        ' Asc gives the start character's code and ToString turns it into decimal text. Hex reads
        ' that text back as a number and prints it as unpadded hex, so a code of 126 would give
        ' "7E" and a code below 16 would give a single digit.
        st = Hex(Asc(CommandList.StartCommand.cmd).ToString)
        ' The end value is printed in hex with a leading "0", which yields a two-digit byte only
        ' when the value is below 16.
        et = "0" & Hex(CommandList.EndCommand.cmd)

        ' The state is set to performing-test before any group is checked, so it changes even when
        ' the call builds no frame.
        mvtiState = DeviceCommunication.VTIState.evtiPerformingTest
        Dim bVTMobile As Boolean = VTMobile
        Dim bVT305 As Boolean = VT305
        ' CommandType is cleared first so that it stays empty when no branch builds a frame.
        CommandType = ""

        ' count is an Integer compared with string cases, and VB converts between the two. Any
        ' value outside 0 to 5 matches no case and returns an empty list.
        Select Case count
            Case "0" 'Ping Connection Command
                ' While a run is in progress no ping is built, so the list stays empty and
                ' bDeviceCheck is left as it was.
                If Not isRunning Then
                    Dim lng As String = Hex(CommandList.PingCommand.Length)
                    ' Pads the length to two hex digits, for example a length of 3 gives "03". A
                    ' length of 16 or more is already two digits.
                    If lng.Length = 1 Then
                        lng = "0" & lng
                    End If
                    Dim cmdTyp As String = Hex(Asc(CommandList.PingCommand.cmd).ToString)
                    ' The checksum is the plain sum of start, command and length bytes. For
                    ' example, 0x7E + 0x50 + 0x03 = 0xD1 gives "D1". This sum is not trimmed, so a
                    ' total above 0xFF would give three digits.
                    Dim chksum As String = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(cmdTyp, 16) + Convert.ToInt16(lng, 16))
                    sTemp = st & cmdTyp & lng & chksum & et
                    setGasCmdList.Add(sTemp)
                    LogClass.LogMessages(Me, sTemp & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                    iWriteTimeOut = CommandList.PingCommand.Commanddelay
                    ' Only the ping branch sets bDeviceCheck, which flags that this frame is a
                    ' connection check.
                    bDeviceCheck = True
                    CommandType = "PING"
                End If
            Case "1"       'battery , and version info state command 
                If Not isRunning Then
                    ' The baud rate is set to 38400 before building the version frame. The ping
                    ' branch leaves the baud rate unchanged.
                    deviceConfigurationObject.commPortObj.BaudRate = "38400"
                    Dim lng As String = Hex(CommandList.versionString.length)
                    If lng.Length = 1 Then
                        lng = "0" & lng
                    End If
                    Dim cmdTyp As String = Hex(Asc(CommandList.versionString.cmd).ToString)
                    ' Same three-byte sum as the ping frame, again without trimming or padding.
                    Dim chksum As String = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(cmdTyp, 16) + Convert.ToInt16(lng, 16))
                    sTemp = st & cmdTyp & lng & chksum & et
                    setGasCmdList.Add(sTemp)
                    iWriteTimeOut = CommandList.versionString.Commanddelay
                    CommandType = "Version"
                End If

            Case "2" 'Available state 

                ' The status frame is skipped for VTMobile. Unlike ping and version, it does not
                ' look at isRunning.
                If Not bVTMobile Then
                    deviceConfigurationObject.commPortObj.BaudRate = "38400"
                    Dim lng As String = Hex(CommandList.SetStatusString.Length)
                    If lng.Length = 1 Then
                        lng = "0" & lng
                    End If
                    Dim cmdTyp As String = Hex(Asc(CommandList.SetStatusString.cmd))
                    Dim chksum As String = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(cmdTyp, 16) + Convert.ToInt16(lng, 16))
                    ' Keeps the checksum at exactly one byte. A sum of 0x118 becomes "18", and a
                    ' sum of 0xA becomes "0A".
                    If chksum.Length = 1 Then
                        chksum = "0" & chksum
                    ElseIf chksum.Length > 2 Then
                        chksum = chksum.Substring(chksum.Length - 2, 2)
                    End If
                    sTemp = st & cmdTyp & lng & chksum & et
                    setGasCmdList.Add(sTemp)
                    LogClass.LogMessages(Me, sTemp & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                    iWriteTimeOut = CommandList.SetStatusString.Commanddelay
                    CommandType = "Status"

                End If

            Case "3" 'set gas temperature commands(Insp,Exp,Amb)

                ' Temperatures are set only outside leak tests and only for devices that are
                ' neither VTMobile nor VT305. VB's And evaluates all three conditions.
                If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId And bVTMobile = False And bVT305 = False Then

                    deviceConfigurationObject.commPortObj.BaudRate = "38400"
                    Dim AdvanceGasSettings As String
                    Dim GasSettings As String
                    ' Adds 273 to the Celsius preference to get Kelvin, then turns it back into
                    ' text. For example, 37 becomes "310", while a fractional setting such as 37.5
                    ' stays "310.5".
                    AdvanceGasSettings = Convert.ToString(Convert.ToDouble(configDataObj.PreferenceObject.AdvanceGasSettings.InspiratoryGasSettings.InspiratoryTemperature.SetValue) + 273)
                    GasSettings = Convert.ToString(Convert.ToDouble(configDataObj.PreferenceObject.AdvanceGasSettings.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue) + 273)
                    amTemp = Convert.ToString(Convert.ToDouble(configDataObj.PreferenceObject.Gassettings.VTPlusMobile.GasCorrection.AmbientTemperature.setvalue) + 273)
                    Dim lng As String = Hex(CommandList.SetGasTemperatureCmd.Length)
                    If lng.Length = 1 Then
                        lng = "0" & lng
                    End If
                    Dim gasCmd As String = Hex(Asc(CommandList.SetGasTemperatureCmd.Cmd))

                    ' Compares as text with the last inspiratory value held for the device. Only a
                    ' differing value adds a frame, so this group adds between zero and three
                    ' frames.
                    If AdvanceGasSettings <> deviceConfigurationObject.iInspGasTemp.ToString Then
                        ' Hex of the numeric text gives the Kelvin value in hex, so "310" becomes
                        ' "136".
                        AdvanceGasSettings = Hex(AdvanceGasSettings)
                        insTemp = Hex(Asc(CommandList.SetGasTemperatureCmd.TempInsp))
                        ' Splits the value into a high and a low payload byte. For example, "136"
                        ' gives Temp1 "01" and Temp2 "36", and a two-digit value such as "FF"
                        ' gives "00" and "FF". A value of four or more hex digits matches no
                        ' branch.
                        If AdvanceGasSettings.Length = 3 Then
                            Temp1 = AdvanceGasSettings.Substring(0, 1)         'getting the first element in the hexa value(high populated)
                            If Temp1.Length = 1 Then
                                Temp1 = "0" & Temp1 ' if only one value then, add 0 to the first i.e 09
                            End If
                            Temp2 = AdvanceGasSettings.Substring(1, 2)              'getting the second element in the hexa value(low populated)
                        ElseIf AdvanceGasSettings.Length = 2 Then ' if two value then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = AdvanceGasSettings
                        End If
                        If AdvanceGasSettings.Length = 1 Then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = "0" & AdvanceGasSettings ' value value then, add 0 to the first i.e 09
                        End If
                        ' The checksum covers every byte of the frame except the end byte: start,
                        ' command, length, selector and both value bytes.
                        finalTemp = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(gasCmd, 16) + Convert.ToInt16(lng, 16) + Convert.ToInt16(insTemp, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                        ' Int16.Parse turns the hex sum back into a number stored as decimal text.
                        ' Mod 256 then keeps the low byte, so 0x1A3 becomes 419, then 163, then
                        ' "A3".
                        finalTemp = Int16.Parse(finalTemp, Globalization.NumberStyles.HexNumber)
                        finalTemp = Hex(finalTemp Mod 256)
                        If finalTemp.Length = 1 Then
                            finalTemp = "0" & finalTemp
                        ElseIf finalTemp.Length > 2 Then
                            finalTemp = finalTemp.Substring(finalTemp.Length - 2, 2)
                        End If
                        ' Frame layout: start, command, length, inspiratory selector, high byte,
                        ' low byte, checksum, end.
                        sTemp = st & gasCmd & lng & insTemp & Temp1 & Temp2 & finalTemp & et
                        setGasCmdList.Add(sTemp)
                        LogClass.LogMessages(Me, sTemp & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                    End If

                    ' The expiratory frame is built the same way, but uses the expiratory selector
                    ' and its own stored value.
                    If GasSettings <> deviceConfigurationObject.iExpGasTemp.ToString Then
                        GasSettings = Hex(GasSettings)
                        expTemp = Hex(Asc(CommandList.SetGasTemperatureCmd.TempExp))
                        If GasSettings.Length = 3 Then
                            ' Temp1 and Temp2 are shared with the inspiratory step. Every length
                            ' handled here overwrites both, but other lengths would keep the
                            ' previous values.
                            Temp1 = GasSettings.Substring(0, 1)         'getting the first element in the hexa value(high populated)
                            If Temp1.Length = 1 Then
                                Temp1 = "0" & Temp1 ' if only one value then, add 0 to the first i.e 09
                            End If
                            Temp2 = GasSettings.Substring(1, 2)             'getting the second element in the hexa value(low populated)
                        ElseIf GasSettings.Length = 2 Then ' if two value then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = GasSettings
                        End If
                        If GasSettings.Length = 1 Then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = "0" & GasSettings ' value value then, add 0 to the first i.e 09
                        End If
                        finalTemp = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(gasCmd, 16) + Convert.ToInt16(lng, 16) + Convert.ToInt16(expTemp, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                        finalTemp = Int16.Parse(finalTemp, Globalization.NumberStyles.HexNumber)
                        finalTemp = Hex(finalTemp Mod 256)
                        If finalTemp.Length = 1 Then
                            finalTemp = "0" & finalTemp
                        ElseIf finalTemp.Length > 2 Then
                            finalTemp = finalTemp.Substring(finalTemp.Length - 2, 2)
                        End If
                        sTempExp = st & gasCmd & lng & expTemp & Temp1 & Temp2 & finalTemp & et
                        setGasCmdList.Add(sTempExp)
                        LogClass.LogMessages(Me, sTempExp & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                    End If

                    ' expTemp is reused to hold the ambient selector. This step has no one-digit
                    ' branch, so only two- or three-digit hex values overwrite Temp1 and Temp2.
                    If amTemp <> deviceConfigurationObject.iAmbientTemp.ToString Then
                        amTemp = Hex(amTemp)
                        expTemp = Hex(Asc(CommandList.SetGasTemperatureCmd.TempAmb))
                        If amTemp.Length = 3 Then
                            Temp1 = amTemp.Substring(0, 1)         'getting the first element in the hexa value(high populated)
                            If Temp1.Length = 1 Then
                                Temp1 = "0" & Temp1 ' if only one value then, add 0 to the first i.e 09
                            End If
                            Temp2 = amTemp.Substring(1, 2)        'getting the second element in the hexa value(low populated)
                        ElseIf amTemp.Length = 2 Then ' if two value then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = amTemp
                        End If
                        ' Same checksum as the other temperature frames, computed over the ambient
                        ' selector and the ambient value bytes.
                        finalTemp = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(gasCmd, 16) + Convert.ToInt16(lng, 16) + Convert.ToInt16(expTemp, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                        finalTemp = Int16.Parse(finalTemp, Globalization.NumberStyles.HexNumber)
                        finalTemp = Hex(finalTemp Mod 256)
                        If finalTemp.Length = 1 Then
                            finalTemp = "0" & finalTemp
                        ElseIf finalTemp.Length > 2 Then
                            finalTemp = finalTemp.Substring(finalTemp.Length - 2, 2)
                        End If
                        sTempAmb = st & gasCmd & lng & expTemp & Temp1 & Temp2 & finalTemp & et
                        setGasCmdList.Add(sTempAmb)
                        LogClass.LogMessages(Me, sTempAmb & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                    End If
                    ' The timeout and CommandType are set whenever this group runs, even if all
                    ' three values matched and no frame was added.
                    iWriteTimeOut = CommandList.SetGasTemperatureCmd.Commanddelay
                    CommandType = "Temperature"
                End If

            Case "4" ' Correction Mode 

                If bVT305 = False Then

                    ' Correction mode is skipped for VT305 and for leak tests. VTMobile devices
                    ' still get it.
                    If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId Then
                        deviceConfigurationObject.commPortObj.BaudRate = "38400"
                        ' The correction mode is read as text from the gas preferences, and CDbl
                        ' converts it for the comparisons below.
                        Dim GasCorrectionMode As String = configDataObj.PreferenceObject.GasSettings.VTPlusMobile.GasCorrection.CorrectionMode.SetValue

                        ' Maps mode 0, 1, 2 and 3 to 41, 53, 42 and 54. The text is later parsed
                        ' as hex, so mode 2 goes out as byte 0x42. Any other setting passes
                        ' through unchanged and is also read as hex.
                        If CDbl(GasCorrectionMode) = 2 Then
                            GasCorrectionMode = 42
                        ElseIf CDbl(GasCorrectionMode) = 1 Then
                            GasCorrectionMode = 53
                        ElseIf CDbl(GasCorrectionMode) = 0 Then
                            GasCorrectionMode = 41
                        ElseIf CDbl(GasCorrectionMode) = 3 Then
                            GasCorrectionMode = 54
                        End If
                        ' The length is padded to two hex digits in the same way as the other
                        ' commands.
                        Dim lng As String = Hex(CommandList.SetCorrectionModeCmd.Length)
                        If lng.Length = 1 Then
                            lng = "0" & lng
                        End If
                        Dim cmdTyp As String = Hex(Asc(CommandList.SetCorrectionModeCmd.Cmd))
                        ' The checksum adds the mode byte to the start, command and length bytes.
                        ' For example, 0x7E + 0x63 + 0x03 + 0x42 = 0x126, which is trimmed to
                        ' "26".
                        Dim chksum As String = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(cmdTyp, 16) + Convert.ToInt16(lng, 16) + Convert.ToInt16(GasCorrectionMode, 16))
                        If chksum.Length = 1 Then
                            chksum = "0" & chksum
                        ElseIf chksum.Length > 2 Then
                            chksum = chksum.Substring(chksum.Length - 2, 2)
                        End If
                        ' In this frame the mode byte comes before the checksum: start, command,
                        ' length, mode, checksum, end.
                        sTemp = st & cmdTyp & lng & GasCorrectionMode & chksum & et
                        setGasCmdList.Add(sTemp)
                        LogClass.LogMessages(Me, sTemp & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                        iWriteTimeOut = CommandList.SetCorrectionModeCmd.Commanddelay
                        CommandType = "CorrectionMode"
                    End If
                End If
            Case "5" ' Relative humidity(Insp,Exp)

                ' Humidity is sent here for devices that are neither VTMobile nor VT305, outside
                ' leak tests. Every other case falls to the Else branch.
                If configDataObj.TestElement.TestID <> PlugInConstants.LeakTestId And bVTMobile = False And bVT305 = False Then
                    deviceConfigurationObject.commPortObj.BaudRate = "38400"
                    ' Relative humidity values are used as percentages with no offset, unlike the
                    ' Kelvin conversion used for temperatures.
                    Dim AdvanceGasSettingsInspRH As String = configDataObj.PreferenceObject.AdvanceGasSettings.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue
                    Dim AdvanceGasSettingsExpRH As String = configDataObj.PreferenceObject.AdvanceGasSettings.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue

                    Dim lng As String = Hex(CommandList.setRelativeHumidityCmd.Length)

                    If lng.Length = 1 Then
                        lng = "0" & lng
                    End If

                    Dim gasCmdRH As String = Hex(Asc(CommandList.setRelativeHumidityCmd.Cmd))

                    ' As with temperatures, a frame is added only when the preference text differs
                    ' from the stored humidity. This group can therefore add zero, one or two
                    ' frames.
                    If AdvanceGasSettingsInspRH <> deviceConfigurationObject.dInspRelHumidity.ToString Then
                        ' 50 percent gives "32", which becomes Temp1 "00" and Temp2 "32". 5
                        ' percent gives "5", which becomes "00" and "05".
                        AdvanceGasSettingsInspRH = Hex(AdvanceGasSettingsInspRH)
                        insTemp = Hex(Asc(CommandList.setRelativeHumidityCmd.RHInsp))

                        If AdvanceGasSettingsInspRH.Length = 1 Then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = "0" & AdvanceGasSettingsInspRH ' value value then, add 0 to the first i.e 09
                        End If


                        ' A three-hex-digit value (256 or more) is split into a high and a low
                        ' byte the same way as the temperatures.
                        If AdvanceGasSettingsInspRH.Length = 3 Then
                            Temp1 = AdvanceGasSettingsInspRH.Substring(0, 1)         'getting the first element in the hexa value(high populated)
                            If Temp1.Length = 1 Then
                                Temp1 = "0" & Temp1 ' if only one value then, add 0 to the first i.e 09
                            End If
                            Temp2 = AdvanceGasSettingsInspRH.Substring(1, 2)        'getting the second element in the hexa value(low populated)
                        ElseIf AdvanceGasSettingsInspRH.Length = 2 Then ' if two value then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = AdvanceGasSettingsInspRH
                        End If
                        ' The checksum sums start, command, length, selector and both humidity
                        ' bytes, then keeps the low byte as in the temperature frames.
                        finalTemp = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(gasCmdRH, 16) + Convert.ToInt16(lng, 16) + Convert.ToInt16(insTemp, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                        finalTemp = Int16.Parse(finalTemp, Globalization.NumberStyles.HexNumber)
                        finalTemp = Hex(finalTemp Mod 256)

                        If finalTemp.Length = 1 Then
                            finalTemp = "0" & finalTemp
                        ElseIf finalTemp.Length > 2 Then
                            finalTemp = finalTemp.Substring(finalTemp.Length - 2, 2)
                        End If

                        sTemp = st & gasCmdRH & lng & insTemp & Temp1 & Temp2 & finalTemp & et
                        setGasCmdList.Add(sTemp)
                        LogClass.LogMessages(Me, sTemp & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                    End If

                    ' The expiratory humidity is compared with its own stored value.
                    If AdvanceGasSettingsExpRH <> deviceConfigurationObject.dExpRelHumidity.ToString Then
                        AdvanceGasSettingsExpRH = Hex(AdvanceGasSettingsExpRH)
                        ' insTemp is reused to hold the expiratory humidity selector.
                        insTemp = Hex(Asc(CommandList.setRelativeHumidityCmd.RHExp))

                        If AdvanceGasSettingsExpRH.Length = 1 Then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = "0" & AdvanceGasSettingsExpRH ' value value then, add 0 to the first i.e 09
                        End If


                        If AdvanceGasSettingsExpRH.Length = 3 Then
                            Temp1 = AdvanceGasSettingsExpRH.Substring(0, 1)         'getting the first element in the hexa value(high populated)
                            If Temp1.Length = 1 Then
                                Temp1 = "0" & Temp1 ' if only one value then, add 0 to the first i.e 09
                            End If
                            Temp2 = AdvanceGasSettingsExpRH.Substring(1, 2)               'getting the second element in the hexa value(low populated)
                        ElseIf AdvanceGasSettingsExpRH.Length = 2 Then ' if two value then
                            Temp1 = "00" ' add 00 to the first 001d
                            Temp2 = AdvanceGasSettingsExpRH
                        End If
                        ' Checksum over the expiratory selector and value bytes, computed the same
                        ' way as the inspiratory one.
                        finalTemp = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(gasCmdRH, 16) + Convert.ToInt16(lng, 16) + Convert.ToInt16(insTemp, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                        finalTemp = Int16.Parse(finalTemp, Globalization.NumberStyles.HexNumber)
                        finalTemp = Hex(finalTemp Mod 256)

                        If finalTemp.Length = 1 Then
                            finalTemp = "0" & finalTemp
                        ElseIf finalTemp.Length > 2 Then
                            finalTemp = finalTemp.Substring(finalTemp.Length - 2, 2)
                        End If

                        ' The expiratory humidity frame is stored in sTempAmb, and only the order
                        ' of Add calls decides its place in the list.
                        sTempAmb = st & gasCmdRH & lng & insTemp & Temp1 & Temp2 & finalTemp & et
                        setGasCmdList.Add(sTempAmb)
                        LogClass.LogMessages(Me, sTempAmb & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                    End If
                    ' The timeout and CommandType are set whenever this group runs, even when
                    ' neither humidity value changed.
                    iWriteTimeOut = CommandList.setRelativeHumidityCmd.Commanddelay
                    CommandType = "RelativeHumidity"

                Else

                    ' This branch is reached whenever the main condition fails. A VT305 therefore
                    ' gets a humidity frame even during a leak test, while VTMobile or leak-test
                    ' runs on other devices get nothing.
                    If bVT305 Then
                        deviceConfigurationObject.commPortObj.BaudRate = "38400"
                        ' The VT305 has a single humidity preference. It is sent with the
                        ' inspiratory selector and compared only with dInspRelHumidity.
                        Dim GasCorrectionRH As String = configDataObj.PreferenceObject.GasSettings.VT305.RelativeHumidity.SetValue
                        Dim lng As String = Hex(CommandList.setRelativeHumidityCmd.Length)

                        If lng.Length = 1 Then
                            lng = "0" & lng
                        End If

                        Dim gasCmd As String = Hex(Asc(CommandList.setRelativeHumidityCmd.Cmd))

                        If GasCorrectionRH <> deviceConfigurationObject.dInspRelHumidity.ToString Then
                            GasCorrectionRH = Hex(GasCorrectionRH)
                            insTemp = Hex(Asc(CommandList.setRelativeHumidityCmd.RHInsp))

                            ' The one-digit check runs before the two- and three-digit checks.
                            ' Each applicable length fully sets Temp1 and Temp2.
                            If GasCorrectionRH.Length = 1 Then
                                Temp1 = "00" ' add 00 to the first 001d
                                Temp2 = "0" & GasCorrectionRH ' value value then, add 0 to the first i.e 09
                            End If


                            If GasCorrectionRH.Length = 3 Then
                                Temp1 = GasCorrectionRH.Substring(0, 1)         'getting the first element in the hexa value(high populated)
                                If Temp1.Length = 1 Then
                                    Temp1 = "0" & Temp1 ' if only one value then, add 0 to the first i.e 09
                                End If
                                Temp2 = GasCorrectionRH.Substring(1, 2)              'getting the second element in the hexa value(low populated)
                            ElseIf GasCorrectionRH.Length = 2 Then ' if two value then
                                Temp1 = "00" ' add 00 to the first 001d
                                Temp2 = GasCorrectionRH
                            End If

                            ' Same low-byte checksum as the other humidity frames, calculated over
                            ' the VT305 value.
                            finalTemp = Hex(Convert.ToInt16(st, 16) + Convert.ToInt16(gasCmd, 16) + Convert.ToInt16(lng, 16) + Convert.ToInt16(insTemp, 16) + Convert.ToInt16(Temp1, 16) + Convert.ToInt16(Temp2, 16))
                            finalTemp = Int16.Parse(finalTemp, Globalization.NumberStyles.HexNumber)
                            finalTemp = Hex(finalTemp Mod 256)

                            If finalTemp.Length = 1 Then
                                finalTemp = "0" & finalTemp
                            ElseIf finalTemp.Length > 2 Then
                                finalTemp = finalTemp.Substring(finalTemp.Length - 2, 2)
                            End If

                            sTemp = st & gasCmd & lng & insTemp & Temp1 & Temp2 & finalTemp & et
                            setGasCmdList.Add(sTemp)
                            LogClass.LogMessages(Me, sTemp & DateTime.Now.ToString & "\n ", EnumMessageType.Information)
                        End If

                        ' For a VT305 the timeout and humidity CommandType are set even when the
                        ' value matched and no frame was built.
                        iWriteTimeOut = CommandList.setRelativeHumidityCmd.Commanddelay
                        CommandType = "RelativeHumidity"
                    End If
                End If

        End Select
        ' Frames appear in the order they were built: inspiratory, then expiratory, then ambient
        ' where present. The caller gets an empty list when nothing needed sending.
        Return setGasCmdList

    End Function


#End Region

#End Region



End Class
