' Parses device replies held in byte lists. CheckVersion and CheckVTMobileStatus each look for a
' command-start byte and use the byte after it to decide whether the frame is the reply they
' handle. When it is, they copy its contents into the class's version or status members and remove
' used or unrelated frames from the front of the list. Both set iByteRange before each
' FindIndex(AddressOf FindByte) call, first to iCommandStart and then to iCarriageReturn, so one
' predicate finds either the start or the end of a frame. A reply that is too short to read stays
' in the list until a later call with more bytes. ParseData turns chosen byte positions into a hex
' string.
Partial Public Class DeviceConfiguration

    Sub CheckVersion(ByVal ByteArray As List(Of Byte))
        Dim commandStart As Integer
        Dim carriage As Integer
        If ByteArray.Count > 0 Then
            ' The byte after the command start must equal this value for the frame to be read as a
            ' version reply.
            iParameterStart = &H6A

            ' The upper bound is taken once, when the loop starts, so there are at most Count + 1
            ' passes, and each pass handles the first frame left in the list.
            For i As Integer = 0 To ByteArray.Count
                iByteRange = iCommandStart
                commandStart = ByteArray.FindIndex(AddressOf FindByte)
                If commandStart = -1 Then
                    ByteArray.Clear()
                Else
                    ' A start byte at the end of the list has no type byte after it yet, so the
                    ' bytes are kept for the next call.
                    If commandStart + 1 >= ByteArray.Count Then Exit Sub
                    If ByteArray(commandStart + 1) = iParameterStart Then
                        ' A list shorter than 14 bytes is left untouched so the reply can wait for
                        ' more data, and the mobile layout also needs the byte at commandStart +
                        ' 10 to exist.
                        If ByteArray.Count >= 14 AndAlso (Not bVTMobile OrElse commandStart + 10 < ByteArray.Count) Then
                            If bVTMobile = True Then
                                ' Mobile replies hold seven characters at offsets 4 to 10 from the
                                ' start byte.
                                Me.strVersion = (Chr(ByteArray(commandStart + 4)) + Chr(ByteArray(commandStart + 5)) + Chr(ByteArray(commandStart + 6)) + Chr(ByteArray(commandStart + 7)) + Chr(ByteArray(commandStart + 8)) + Chr(ByteArray(commandStart + 9)) + Chr(ByteArray(commandStart + 10)))
                            ElseIf bVT305 = True Then
                                ' These nine characters are read at fixed list positions 3 to 11,
                                ' not relative to commandStart.
                                Me.strVersion = (Chr(ByteArray(3)) + Chr(ByteArray(4)) + Chr(ByteArray(5)) + Chr(ByteArray(6)) + Chr(ByteArray(7)) + Chr(ByteArray(8)) + Chr(ByteArray(9)) + Chr(ByteArray(10)) + Chr(ByteArray(11)))
                            ElseIf (bVTMobile = False) And (bVT305 = False) Then
                                ' Ten characters are read at fixed positions 3 to 12.
                                Me.strVersion = (Chr(ByteArray(3)) + Chr(ByteArray(4)) + Chr(ByteArray(5)) + Chr(ByteArray(6)) + Chr(ByteArray(7)) + Chr(ByteArray(8)) + Chr(ByteArray(9)) + Chr(ByteArray(10)) + Chr(ByteArray(11)) + Chr(ByteArray(12)))
                            End If

                            If bVT305 = True Then
                                ' Dots are stripped before the integer conversion, so text such as
                                ' 1.2.3 becomes 123.
                                Me.versionNumber = CType(strVersion.ToString.Replace(".", ""), Integer)
                            Else
                                ' Only the text before the first space is used, so "2.15 beta"
                                ' gives 215, stored as a 16-bit value.
                                Me.versionNumber = (Convert.ToInt16(strVersion.Split(" "c)(0).Replace(".", "")))
                            End If
                            ' The whole list is discarded once the version is read, including any
                            ' bytes after the reply.
                            ByteArray.Clear()

                            Exit Sub
                        End If
                    Else
                        ' This frame is not a version reply, so its carriage return is found in
                        ' order to drop it.
                        iByteRange = iCarriageReturn
                        carriage = ByteArray.FindIndex(AddressOf FindByte)

                        If carriage = -1 Then
                            ByteArray.Clear()
                        ElseIf carriage = 0 Then
                            ' A carriage return at index 0 means only the bytes before the start
                            ' byte are removed.
                            ByteArray.RemoveRange(0, commandStart)
                        Else
                            ' Everything through the carriage return is removed, including the
                            ' unrelated frame.
                            ByteArray.RemoveRange(0, carriage + 1)
                        End If

                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads a mobile status reply into the configuration fields, and because this method has no
    ''' empty-list guard, an empty list is simply cleared on the first pass.
    ''' </summary>
    Sub CheckVTMobileStatus(ByVal ByteArray As List(Of Byte))
        Dim commandStart As Integer
        Dim carriage As Integer
        For i As Integer = 0 To ByteArray.Count
            iByteRange = iCommandStart
            commandStart = ByteArray.FindIndex(AddressOf FindByte)
            If commandStart = -1 Then
                ByteArray.Clear()
                ' With no start byte left, there is nothing more to scan.
                Exit Sub
            Else
                If commandStart + 1 >= ByteArray.Count Then Exit Sub
                If ByteArray(commandStart + 1) = iStatusStartM Then
                    ' This checks the size after commandStart. A
                    ' shorter status reply stays in the buffer.
                    If (ByteArray.Count - commandStart > 30) Then
                        ' Fields sit at fixed offsets 3 to 29 after the start byte, and offset 5
                        ' is not read.
                        Me.iFlowPort = Convert.ToInt16(ByteArray(commandStart + 3))
                        Me.iZeroMode = Convert.ToInt16(ByteArray(commandStart + 4))
                        iCorrectionMode = Convert.ToInt16(ByteArray(commandStart + 6))
                        Me.sBreathDetectMode = Convert.ToString(ByteArray(commandStart + 7))
                        ' Each paired field is the sum of its two bytes, for example 0x01 and 0x2C
                        ' give 1 + 44 = 45.
                        Me.dBreathDetectThreshold = Convert.ToDouble(ByteArray(commandStart + 8)) + Convert.ToDouble(ByteArray(commandStart + 9))
                        Me.iAmbientTemp = Convert.ToInt16(ByteArray(commandStart + 10)) + Convert.ToInt16(ByteArray(commandStart + 11))
                        Me.iInspGasTemp = Convert.ToInt16(ByteArray(commandStart + 12)) + Convert.ToInt16(ByteArray(commandStart + 13))
                        Me.dInspGasViscosity = Convert.ToDouble(ByteArray(commandStart + 14)) + Convert.ToDouble(ByteArray(commandStart + 15))
                        Me.dInspGasMolecularWgt = Convert.ToDouble(ByteArray(commandStart + 16)) + Convert.ToDouble(ByteArray(commandStart + 17))
                        Me.dInspRelHumidity = Convert.ToDouble(ByteArray(commandStart + 18)) + Convert.ToDouble(ByteArray(commandStart + 19))
                        Me.iExpGasTemp = Convert.ToInt16(ByteArray(commandStart + 20)) + Convert.ToInt16(ByteArray(commandStart + 21))
                        Me.iExpGasViscosity = Convert.ToInt16(ByteArray(commandStart + 22)) + Convert.ToInt16(ByteArray(commandStart + 23))
                        Me.dExpGasMolecularWgt = Convert.ToInt16(ByteArray(commandStart + 24)) + Convert.ToInt16(ByteArray(commandStart + 25))
                        Me.dExpRelHumidity = Convert.ToInt16(ByteArray(commandStart + 26)) + Convert.ToInt16(ByteArray(commandStart + 27))
                        Me.iGasType = (Convert.ToInt16(ByteArray(commandStart + 28)))
                        Me.iFilteringMode = Convert.ToInt16(ByteArray(commandStart + 29))
                        iByteRange = iCarriageReturn
                        ' After the fields are read, the reply is removed through its carriage
                        ' return, the same way other frames are removed.
                        carriage = ByteArray.FindIndex(AddressOf FindByte)
                        If carriage = -1 Then
                            ByteArray.Clear()
                        ElseIf carriage = 0 Then
                            ByteArray.RemoveRange(0, commandStart)
                        Else
                            ByteArray.RemoveRange(0, carriage + 1)
                        End If
                    End If
                Else
                    iByteRange = iCarriageReturn
                    carriage = ByteArray.FindIndex(AddressOf FindByte)
                    If carriage = -1 Then
                        ByteArray.Clear()
                    ElseIf carriage = 0 Then
                        ByteArray.RemoveRange(0, commandStart)
                    Else
                        ByteArray.RemoveRange(0, carriage + 1)
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds an uppercase hex string from the bytes at the positions listed in sGetBytes, two
    ''' digits per byte, in the order the positions are given.
    ''' </summary>
    Function ParseData(ByVal ValidateArray As List(Of Byte), ByVal sGetBytes() As String) As String
        Dim StringValue As String = String.Empty
        Dim tempString As String = String.Empty
        For i As Integer = 0 To sGetBytes.Length - 1
            ' Empty entries are skipped, and the other entries are converted to numbers implicitly
            ' when used as indexes.
            If Not sGetBytes(i) = "" Then
                ' Positions past the end are skipped silently, so positions 2, 9 and 5 on an
                ' eight-byte list holding 0x0A and 0xFF at 2 and 5 give "0AFF".
                If ValidateArray.Count - 1 >= sGetBytes(i) Then
                    tempString = Hex(ValidateArray(sGetBytes(i)))
                    ' Hex drops leading zeros, so a single digit is padded to keep each byte two
                    ' characters wide.
                    If tempString.Length = 1 Then tempString = "0" + tempString
                    StringValue = StringValue + tempString
                End If
            End If
        Next
        Return StringValue
    End Function
End Class
