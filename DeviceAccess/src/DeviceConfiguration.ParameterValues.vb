' Turns bytes received from the device into displayed test results and graph points for the
' DeviceConfiguration class. ParameterValues cuts one checksummed frame at a time off the front of
' the receive buffer and acts on its type byte: parameter frames fill the breath results, status
' frames fill device settings, serial frames build the serial number, and signal frames fill leak,
' continuous-flow and graph values. Running totals live in the shared MaxMinAvg and GMaxMinAvg
' arrays and in fields such as ITime, ETime and the stack buffer, so they carry across calls until
' resetflag is set.
Imports Common
Imports PlugInDTO
Imports System.Globalization

Partial Public Class DeviceConfiguration

#Region "Parameter Value"

    'This function is used to parse the Byte Array for finding the parameter values and assign the values to displaying key name
    Public Sub ParameterValues(ByVal ByteArray As List(Of Byte))
        ' ByteArray is consumed in place: each handled frame, and any bytes judged useless, are
        ' removed from its front, while a frame that has not fully arrived is left for a later
        ' call. Results go into fields rather than a return value: testGuideResultsListObj, the
        ' default and selected result lists, graphsValuesListObj and the graph update call. Every
        ' exception type is logged the same way and then rethrown, so the caller still sees the
        ' failure.
        Try
            ' PlugInConstants.flag is 1 while this method works and is set back to 0 at the end of
            ' the Try block. The serial-text loop in the status branch also sets it to 0 early.
            ' The catch blocks rethrow without touching it, so after an exception it stays at 1.
            PlugInConstants.flag = 1
            ' Setting resetflag to 1 starts a new measurement. The next call zeroes every running
            ' sum, count, maximum, minimum and average before any frame is read, and then lowers
            ' the flag so that later calls keep accumulating.
            If PlugInConstants.resetflag = 1 Then
                ' MaxMinAvg is indexed by a parameter's position k in whichever list is active:
                ' the full breath ParameterList, the leak test ParameterDetails or the continuous
                ' flow ParameterList. The same slot therefore holds different parameters in
                ' different tests, and clearing every slot here keeps one test's figures out of
                ' the next.
                For zeroingMaxMinAvg As Integer = 0 To MaxMinAvg.Length - 1 Step 1
                    MaxMinAvg(zeroingMaxMinAvg).Current = 0
                    MaxMinAvg(zeroingMaxMinAvg).Max = 0
                    MaxMinAvg(zeroingMaxMinAvg).Avg = 0
                    MaxMinAvg(zeroingMaxMinAvg).Min = 0
                    MaxMinAvg(zeroingMaxMinAvg).IncrementIndex = 0
                Next
                ' Only GMaxMinAvg slots 1 to 6 are used by this method (1 flow, 2 airway pressure,
                ' 3 high pressure, 4 low pressure, 5 oxygen, 6 volume), so the reset starts at 1
                ' and leaves slot 0 untouched.
                For zeroingGMaxMinAvg As Integer = 1 To GMaxMinAvg.Length - 1
                    GMaxMinAvg(zeroingGMaxMinAvg).GCurrent = 0
                    GMaxMinAvg(zeroingGMaxMinAvg).GMax = 0
                    GMaxMinAvg(zeroingGMaxMinAvg).GAvg = 0
                    GMaxMinAvg(zeroingGMaxMinAvg).GMin = 0
                    GMaxMinAvg(zeroingGMaxMinAvg).GIncrementIndex = 0
                Next
                ' Bytes already buffered belong to the measurement before the reset, so they are
                ' thrown away. The frame loop below then sees an empty buffer and does nothing
                ' more on this call.
                ByteArray.Clear()
                PlugInConstants.resetflag = 0
            End If
            ' Both objects are created anew on every call. commonClassObject supplies LanguageSet,
            ' whose Translate results are compared below with the unit and setting text chosen for
            ' each parameter.
            commandObjectObj = New GraphValues
            commonClassObject = New PlugInConstants
            ' IGraphValues is taken from GraphValuesData only while it is still Nothing. Its
            ' ByteIndex entries choose where flow, pressures, oxygen, volume and the counter are
            ' read in signal frames.
            If IGraphValues Is Nothing Then
                IGraphValues = GraphValuesData
            End If
            ' While StopCheck is True no frame is read and ByteArray is left as it is, so the
            ' bytes stay buffered until a later call with StopCheck False.
            If StopCheck = False Then
                ' These locals are shared by every branch below and are cleared again before each
                ' value is parsed, so that a value from one parameter cannot leak into the next
                ' one.
                Dim tempSplit() As String = Nothing
                Dim tempSplit1() As String = Nothing
                Dim tempValue As String = String.Empty
                Dim ValueFlag As String = String.Empty
                Dim tempDisplayValue As String = String.Empty
                Dim ActualOxygenDivisor As Boolean = False
                Dim actualOxygenValue() As String = Nothing
                Dim tempDivisorValue As String
                Dim ActualOxygenDivisorValue As Double
                Dim tempKValue As Double
                Dim tempDvalue As Double
                Dim tempDoubleValue As Double
                ' One GraphParameters object is created per call, not per frame. Every signal
                ' frame handled in this call writes into this same instance, and each Add to
                ' graphsValuesListObj adds a reference to it.
                graphParametersObj = New GraphParameters
                ' PreferenceEntity holds the pressure port settings that the leak test branch
                ' reads to choose which bytes to parse.
                PreferenceEntity = Me.deviceCommuncationObj.PreferenceObject
                ' The upper bound is read once, when the loop starts, so the loop runs
                ' ByteArray.Count + 1 times even though frames are removed inside it. Each pass
                ' handles at most one frame, and passes after the buffer is empty only find
                ' nothing and clear it.
                For sampleCounter As Integer = 0 To ByteArray.Count
                    ' iByteRange is set before each FindIndex call. FindByte is the predicate for
                    ' both searches, and the two searches differ only in this value, so it must be
                    ' set before searching.
                    iByteRange = iCommandStart
                    Dim commandBytes As New List(Of Byte)
                    ' commandStart is the position of the first byte accepted by FindByte while
                    ' iByteRange equals iCommandStart. Everything after depends on this position.
                    Dim commandStart As Integer = ByteArray.FindIndex(AddressOf FindByte)
                    ' When no frame start is present at all, nothing in the buffer can begin a
                    ' frame, so the whole buffer is dropped rather than kept.
                    If commandStart = -1 Then
                        ByteArray.Clear()
                    Else
                        ' A single byte can hold no frame header, so it is left alone and the pass
                        ' ends without reading anything.
                        If ByteArray.Count > 1 Then
                            ' The second search uses iCarriageReturn. Its position tells the
                            ' cleanup branches below how far to drop bytes when a frame cannot be
                            ' used.
                            iByteRange = iCarriageReturn
                            Dim nextCarraigeReturn As Integer = ByteArray.FindIndex(AddressOf FindByte)
                            ' IndexOf returns the first position holding the same byte value as
                            ' the start byte. This index is the one used to copy the frame and to
                            ' check its length.
                            Dim commandStartIndex As Integer = ByteArray.IndexOf(ByteArray(commandStart))
                            Dim validData As Boolean
                            ' A header needs the start byte, the type byte at start + 1 and the
                            ' length byte at start + 2. For example, with the start at 4 the
                            ' buffer needs at least 7 bytes.
                            If ByteArray.Count > commandStartIndex + 2 Then
                                ' Only the four known frame types are taken. Any other byte after
                                ' the start byte sends the frame to the cleanup branch below.
                                If ByteArray(commandStart + 1) = iStatusStart Or ByteArray(commandStart + 1) = iParameterStart Or ByteArray(commandStart + 1) = iSignalString Or ByteArray(commandStart + 1) = iSerialNumberStart Then
                                    ' The length byte counts the whole frame, start byte included.
                                    ' For example, a frame starting at 0 with length 20 needs at
                                    ' least 20 buffered bytes and is copied from index 0 to index
                                    ' 19.
                                    If ByteArray.Count >= commandStartIndex + ByteArray(commandStart + 2) Then
                                        ' The whole frame, start byte and header included, is
                                        ' copied into commandBytes. Later code reads fixed
                                        ' positions in it, such as the type at 1, the sign flags
                                        ' at 3 and the status byte at 4.
                                        For index As Integer = commandStartIndex To commandStartIndex + ByteArray(commandStart + 2) - 1 Step 1

                                            commandBytes.Add(ByteArray(index))
                                        Next
                                        ' commandBytes can only be empty here when the length byte
                                        ' is 0. The frame is then skipped by dropping bytes up to
                                        ' the carriage-return search result.
                                        If commandBytes.Count = 0 Then
                                            ' When no carriage return was found nothing is
                                            ' removed, and the bytes wait for more data.
                                            If nextCarraigeReturn = -1 Then
                                            ElseIf nextCarraigeReturn = 0 Then
                                                ' With the carriage return at index 0, only the
                                                ' bytes before the start byte are removed, and the
                                                ' start byte stays at the front for the next pass.
                                                ByteArray.RemoveRange(0, commandStart)
                                            Else
                                                ' Bytes up to and including the carriage return are
                                                ' dropped, so that the next search begins after it.
                                                ByteArray.RemoveRange(0, nextCarraigeReturn + 1)
                                            End If
                                        Else
                                            ' GetCheckSum decides whether the copied frame is
                                            ' used. Only a frame that passes sets validData and
                                            ' reaches the decoding code below.
                                            validData = GetCheckSum(commandBytes)
                                            If validData = True Then
                                                ' As many bytes as the frame holds are removed from
                                                ' the front of the buffer. When the frame starts at
                                                ' index 0, this removes exactly that frame.
                                                ByteArray.RemoveRange(0, commandBytes.Count)
                                            Else
                                                ' When the checksum fails, the bytes up to and
                                                ' including the start byte are dropped, so the next
                                                ' search cannot find the same start byte again and
                                                ' moves on to a later one.
                                                ByteArray.RemoveRange(0, commandStartIndex + 1)
                                            End If
                                        End If
                                    Else
                                        ' The frame has not fully arrived. ByteArray is kept so
                                        ' the rest can be appended before the next call, and this
                                        ' frame is not decoded now.
                                        byteList.Clear()
                                        validData = False
                                    End If
                                Else
                                    ' For an unknown type byte, bytes up to and including the
                                    ' carriage return are dropped. When that search returned -1,
                                    ' the count is 0 and nothing is removed.
                                    ByteArray.RemoveRange(0, nextCarraigeReturn + 1)
                                End If
                            Else
                                ' The buffer holds fewer than three bytes from the start byte.
                                ' validData differs between bVTMobile and other devices, but
                                ' commandBytes is still empty, so the check below stops both from
                                ' decoding anything.
                                If bVTMobile = True Then
                                    byteList.Clear()
                                    validData = True
                                Else
                                    byteList.Clear()
                                    validData = False
                                End If
                            End If
                            ' Decoding happens only for a frame that passed the checksum and was
                            ' copied. Every type check below reads commandBytes(1), which exists
                            ' because the frame is not empty.
                            If validData = True Then
                                If commandBytes.Count <> 0 Then
                                    ' A parameter frame carries one breath's values. Each
                                    ' configured parameter is read from it by its ByteValue
                                    ' positions, scaled, converted to the chosen unit and folded
                                    ' into the running statistics.
                                    If commandBytes(1) = iParameterStart Then

                                        ' StartUpdating being True is one of the conditions that
                                        ' later starts tmrData, so the first parameter frame lets
                                        ' the display timer begin.
                                        startplotting = True
                                        PlugInConstants.StartUpdating = True
                                        ' A new list is made for each parameter frame, so only
                                        ' this frame's results are copied into the default and
                                        ' selected lists at the end.
                                        testGuideResultsListObj = New List(Of TestGuideResults)
                                        ' volumeStacked is local to this frame. At most one
                                        ' parameter of the frame can add its volume to the stack
                                        ' buffer, as explained at the stacking block.
                                        Dim volumeStacked As Boolean = False
                                        ' Parameter frames are decoded only in full breath mode.
                                        ' In other modes nothing is added and the results list
                                        ' stays empty.
                                        If Me.deviceCommuncationObj.FullBreathObject IsNot Nothing Then
                                            ' The position k picks both the parameter setting and
                                            ' its MaxMinAvg slot, so the order of ParameterList
                                            ' matters wherever one parameter uses values set by
                                            ' another.
                                            For k As Integer = 0 To Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList.Count - 1 Step 1

                                                ' This first pass reads ET, IT, TVI and TVE for
                                                ' every parameter, checked or not, so that ITime,
                                                ' ETime, dTVI and dTVE are ready for the IE ratio
                                                ' and the stacked volume.
                                                If deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName = "ET" Then
                                                    tempSplit = deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).ByteValue.Split(";")
                                                    tempValue = String.Empty
                                                    ValueFlag = String.Empty
                                                    ' ParseData returns the value as hexadecimal text,
                                                    ' with an empty result meaning nothing was found.
                                                    ' The empty case is turned into "0" so that the
                                                    ' conversion below cannot fail.
                                                    tempValue = ParseData(commandBytes, tempSplit)
                                                    If tempValue = String.Empty Then
                                                        tempValue = "0"
                                                    End If
                                                    ' Int on an "&H" string reads the text as
                                                    ' hexadecimal. For example, "01F4" gives 500.
                                                    tempKValue = Int("&H" & tempValue)
                                                    ' The two scalings are independent. On bVTMobile the
                                                    ' value is divided by 100, and when versionNumber
                                                    ' also passes the check below it is divided by 100 a
                                                    ' second time.
                                                    If bVTMobile = True Then
                                                        tempKValue = tempKValue / 100
                                                        ETime = tempKValue
                                                    End If
                                                    ' The version literal loses its dots and becomes the
                                                    ' number 10514. Any versionNumber from 10514 upward
                                                    ' gets the divide-by-100 scaling; for example, a raw
                                                    ' 150 becomes 1.50.
                                                    If versionNumber >= System.Convert.ToInt16("1.05.14".Replace(".", "")) Then
                                                        tempKValue = tempKValue / 100
                                                        ETime = tempKValue
                                                    End If
                                                ElseIf deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName = "IT" Then
                                                    tempSplit = deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).ByteValue.Split(";")
                                                    tempValue = String.Empty
                                                    ValueFlag = String.Empty
                                                    tempValue = ParseData(commandBytes, tempSplit)
                                                    If tempValue = String.Empty Then
                                                        tempValue = "0"
                                                    End If
                                                    tempKValue = Int("&H" & tempValue)
                                                    If bVTMobile = True Then
                                                        tempKValue = tempKValue / 100
                                                        ITime = tempKValue
                                                    End If
                                                    If versionNumber >= System.Convert.ToInt16("1.05.14".Replace(".", "")) Then
                                                        tempKValue = tempKValue / 100
                                                        ITime = tempKValue
                                                    End If
                                                ElseIf UCase(deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName) = "TVI" Then
                                                    tempSplit = deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).ByteValue.Split(";")
                                                    tempValue = String.Empty
                                                    ValueFlag = String.Empty
                                                    tempValue = ParseData(commandBytes, tempSplit)
                                                    If tempValue = String.Empty Then
                                                        tempValue = "0"
                                                    End If
                                                    tempKValue = Int("&H" & tempValue)
                                                    paramName = "TVI"
                                                    ' dTVI keeps the volume after dividing by 10. For
                                                    ' example, a raw 0x01F4 (500) becomes 50.0. This is
                                                    ' the value that goes into the stack buffer.
                                                    dTVI = tempKValue / 10

                                                ElseIf UCase(deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName) = "TVE" Then
                                                    tempSplit = deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).ByteValue.Split(";")
                                                    tempValue = String.Empty
                                                    ValueFlag = String.Empty
                                                    tempValue = ParseData(commandBytes, tempSplit)
                                                    If tempValue = String.Empty Then
                                                        tempValue = "0"
                                                    End If
                                                    tempKValue = Int("&H" & tempValue)
                                                    paramName = "TVE"
                                                    dTVE = tempKValue / 10
                                                End If

                                                ' Each parameter is shown only if a selected entry
                                                ' has the same KeyName, ignoring case. BP, TEMP and
                                                ' RELHUM are left out here because signal frames
                                                ' supply those values.
                                                For t As Integer = 0 To totalParametersselected.Count - 1 Step 1
                                                    If UCase(totalParametersselected(t).KeyName) = UCase(Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName) And UCase(Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName) <> "BP" And UCase(Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName) <> "TEMP" And UCase(Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName) <> "RELHUM" Then
                                                        ' An unchecked parameter is not parsed here. It
                                                        ' keeps whatever text tempValue already holds,
                                                        ' either from the first pass or the empty text left
                                                        ' after the previous result; empty text is treated
                                                        ' as invalid below.
                                                        If Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).Checked = True Then
                                                            tempValue = String.Empty
                                                            ValueFlag = String.Empty
                                                            tempSplit = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).ByteValue.Split(";")
                                                            tempValue = String.Empty
                                                            ValueFlag = String.Empty
                                                            tempValue = ParseData(commandBytes, tempSplit)
                                                        End If
                                                        Dim tempVmDilution As String = String.Empty
                                                        Dim tempVpDilution As String = String.Empty
                                                        Dim dTempVmDilution As Double = 0
                                                        Dim dTempVpDilution As Double = 0
                                                        ' On bVT305, MV is not read from its own bytes. It
                                                        ' is computed from two other entries, read further
                                                        ' down.
                                                        If (UCase(Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName) = "MV") And bVT305 = True Then
                                                            tempValue = String.Empty
                                                            ValueFlag = String.Empty
                                                            Dim tempVmDilutionSplit() As String = Nothing
                                                            Dim tempVpDilutionSpliit() As String = Nothing

                                                            ' The two factors are read from fixed positions in
                                                            ' ParameterList, 3 and 0, so the configured list
                                                            ' must keep those entries at those positions.
                                                            tempVmDilutionSplit = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(3).ByteValue.Split(";")
                                                            tempVpDilutionSpliit = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(0).ByteValue.Split(";")
                                                            tempVmDilution = ParseData(commandBytes, tempVmDilutionSplit)
                                                            tempVpDilution = ParseData(commandBytes, tempVpDilutionSpliit)
                                                            tempValue = String.Empty
                                                            ValueFlag = String.Empty
                                                            tempValue = ParseData(commandBytes, tempSplit)
                                                        End If
                                                        ' Empty text or the raw value "7FFF" is replaced by
                                                        ' "0" and marked invalid. The invalid flag later
                                                        ' replaces the shown figures with asterisks and
                                                        ' keeps the value out of Max and the non-first Min.
                                                        If tempValue = String.Empty Or (tempValue = "7FFF" And tempSplit.Length <> 0) Then
                                                            tempValue = "0"
                                                            invalidvalueFlag = True
                                                        End If
                                                        ' tempKValue now holds the raw number, which the
                                                        ' key-specific branches below scale and convert.
                                                        tempKValue = Int("&H" & tempValue)

                                                        ' The bVT305 MV is the product of the two factors,
                                                        ' each divided by 10. For example, raws 200 and 150
                                                        ' give 20 × 15 = 300, and the MV branch below
                                                        ' divides this by 1000 to give 0.3.
                                                        If (UCase(Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName) = "MV") And bVT305 = True Then
                                                            tempKValue = 0
                                                            dTempVmDilution = Int("&H" & tempVmDilution)
                                                            dTempVpDilution = Int("&H" & tempVpDilution)
                                                            tempKValue = (dTempVmDilution / 10) * (dTempVpDilution / 10)
                                                        End If
                                                        ' The bVT305 MV gets a fixed display name. Every
                                                        ' other parameter uses the DisplayName from its
                                                        ' setting.
                                                        If bVT305 = True And Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName = "MV" Then

                                                            testGuideObj.ParameterName = "Minute Volume (Exp.)"
                                                        Else
                                                            testGuideObj.ParameterName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).DisplayName
                                                        End If
                                                        testGuideObj.KeyName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName
                                                        ' IE is computed from ITime and ETime rather than
                                                        ' from its own bytes, so an invalid raw value for IE
                                                        ' does not mark the result invalid.
                                                        If testGuideObj.KeyName = "IE" Then
                                                            invalidvalueFlag = False
                                                        End If
                                                        ' IHT and EHT are divided by 100 only from version
                                                        ' 10514 on. Older versions keep the raw number.
                                                        If testGuideObj.KeyName = "IHT" Then
                                                            If versionNumber >= System.Convert.ToInt16("1.05.14".Replace(".", "")) Then
                                                                tempKValue = tempKValue / 100
                                                            End If
                                                        ElseIf testGuideObj.KeyName = "EHT" Then
                                                            If versionNumber >= System.Convert.ToInt16("1.05.14".Replace(".", "")) Then
                                                                tempKValue = tempKValue / 100
                                                            End If
                                                        ElseIf testGuideObj.KeyName = "IT" Then
                                                            If bVTMobile = True Then
                                                                tempKValue = tempKValue / 100
                                                            Else
                                                                If versionNumber >= System.Convert.ToInt16("1.05.14".Replace(".", "")) Then
                                                                    tempKValue = tempKValue / 100
                                                                    ITime = tempKValue
                                                                End If
                                                            End If
                                                        ElseIf testGuideObj.KeyName = "ET" Then
                                                            If bVTMobile = True Then
                                                                tempKValue = tempKValue / 100
                                                            Else
                                                                If versionNumber >= System.Convert.ToInt16("1.05.14".Replace(".", "")) Then
                                                                    tempKValue = tempKValue / 100
                                                                    ETime = tempKValue
                                                                End If
                                                            End If
                                                        ElseIf testGuideObj.KeyName = "MV" Then
                                                            tempKValue = tempKValue / 1000
                                                        ElseIf testGuideObj.KeyName = "TVe" Or testGuideObj.KeyName = "PIP" Or testGuideObj.KeyName = "PEEP" Or testGuideObj.KeyName = "MAP" Or testGuideObj.KeyName = "MP" Or testGuideObj.KeyName = "AP" Or testGuideObj.KeyName = "IPP" Then
                                                            tempKValue = tempKValue / 10
                                                        ElseIf testGuideObj.KeyName = "PIF" Or testGuideObj.KeyName = "PEF" Then
                                                            tempKValue = tempKValue / 100
                                                        ElseIf testGuideObj.KeyName = "IE" Then
                                                            ' When ETime is 0 no ratio is formed, so nothing is
                                                            ' divided by zero, and IE's Current is left unset
                                                            ' for this frame.
                                                            If ETime <> 0 Then
                                                                tempKValue = ITime / ETime
                                                                ' The ratio is rounded to two decimals. For example,
                                                                ' ITime 1.0 and ETime 3.0 give 0.333…, stored as
                                                                ' 0.33.
                                                                IERatioValue = CDbl(String.Format("{0:0.00}", tempKValue))
                                                                testGuideObj.Current = IERatioValue
                                                                ' For the ratio units, the larger time becomes n.
                                                                ' With ITime 1.0 and ETime 2.0 the ratio 0.5 is
                                                                ' shown as "1:2.00", while ITime 3.0 and ETime 2.0
                                                                ' give "1.50:1".
                                                                If Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected = "1:n" OrElse Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected = "n:1" Then
                                                                    If IERatioValue.ToString <> "0.0" Then
                                                                        If ITime > ETime Then
                                                                            testGuideObj.Current = FormatNumber(IERatioValue, 2, TriState.True) + ":1"

                                                                        Else
                                                                            testGuideObj.Current = "1:" + FormatNumber(1 / IERatioValue, 2, TriState.True)
                                                                        End If

                                                                    Else
                                                                        testGuideObj.Current = "0.0"
                                                                    End If
                                                                ElseIf Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected.ToUpper = commonClassObject.LanguageSet.Translate("VTPlus", "20130::X % of E").ToUpper Then

                                                                    testGuideObj.Current = FormatNumber(IERatioValue * 100, 2, TriState.True)

                                                                ElseIf Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected.ToUpper = commonClassObject.LanguageSet.Translate("VTPlus", "20131::Y % of ttl cycle").ToUpper Then

                                                                    testGuideObj.Current = FormatNumber(100 / (1 + (1 / IERatioValue)), 2, TriState.True)
                                                                End If
                                                            End If
                                                        End If
                                                        ' OL is divided by 10, except on bVTMobile, where it
                                                        ' is forced to 0.
                                                        If testGuideObj.KeyName = "OL" Then
                                                            If bVTMobile <> True Then
                                                                tempKValue = tempKValue / 10
                                                            Else
                                                                tempKValue = 0
                                                            End If
                                                        End If
                                                        ' BR is divided by 10 on bVTMobile and, on other
                                                        ' devices, from version 10514 on. Current is set
                                                        ' here, and the general assignment after the unit
                                                        ' conversion then overwrites it.
                                                        If testGuideObj.KeyName = "BR" Then
                                                            If bVTMobile = True Then
                                                                tempKValue = tempKValue / 10
                                                            Else
                                                                If versionNumber >= System.Convert.ToInt16("1.05.14".Replace(".", "")) Then
                                                                    tempKValue = tempKValue / 10
                                                                End If
                                                            End If
                                                            testGuideObj.Current = tempKValue
                                                        End If
                                                        ' A setting that equals the translated "None" text
                                                        ' is stored as 0; any other setting text is copied
                                                        ' as given.
                                                        If Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).Settings = commonClassObject.LanguageSet.Translate("VTPlus", "20211::None") Then
                                                            testGuideObj.Setting = 0
                                                        Else

                                                            testGuideObj.Setting = (Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).Settings)
                                                        End If
                                                        ' TVI gets its own division by 10 here. This is
                                                        ' separate from dTVI, which the first pass set for
                                                        ' stacking.
                                                        If UCase(testGuideObj.KeyName) = "TVI" Then
                                                            tempKValue = tempKValue / 10
                                                            ValueFlag = Me.deviceCommuncationObj.FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Value.ToString
                                                        End If
                                                        ' The scaled value goes through the unit converter
                                                        ' with the parameter's key and selected unit, so
                                                        ' every figure below is in the unit the user chose.
                                                        tempKValue = unitConverterObj.ValueOfTheParameterConversion(testGuideObj.KeyName, tempKValue, Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected)
                                                        ' IE is excluded because its Current was already
                                                        ' formatted as text in the chosen ratio or percent
                                                        ' form.
                                                        If UCase(testGuideObj.KeyName) <> "IE" Then
                                                            testGuideObj.Current = tempKValue
                                                        End If
                                                        ' TVE, IPP and PEEP are kept in fields together with
                                                        ' a flag for each, so that LC can be computed from
                                                        ' them. The flags stay True across frames once set.
                                                        Select Case UCase(testGuideObj.KeyName)
                                                            Case "TVE"
                                                                TVE = testGuideObj.Current
                                                                flagTVE = True
                                                            Case "IPP"
                                                                IPP = testGuideObj.Current
                                                                flagIPP = True
                                                            Case "PEEP"
                                                                PEEP = testGuideObj.Current
                                                                flagPEEP = True
                                                        End Select

                                                        ' LC is computed only when the three inputs have
                                                        ' been seen. Because parameters are read in list
                                                        ' order, LC uses this frame's TVE, IPP and PEEP only
                                                        ' when they come before LC in ParameterList. For
                                                        ' example, 500 / (25 − 5) = 25.
                                                        If flagPEEP = True And flagIPP = True And flagTVE = True AndAlso UCase(testGuideObj.KeyName) = "LC" Then
                                                            If IPP - PEEP <> 0 Then
                                                                LC = TVE / (IPP - PEEP)
                                                            Else
                                                                LC = "----"
                                                            End If
                                                        Else
                                                            LC = "----"

                                                        End If
                                                        ' A numeric LC is shown with two decimals, and
                                                        ' tempKValue takes the same rounded value for the
                                                        ' statistics below.
                                                        If (UCase(testGuideObj.KeyName)) = "LC" And LC <> "----" Then
                                                            testGuideObj.Current = String.Format("{0:0.00}", Convert.ToDouble(LC))
                                                            tempKValue = String.Format("{0:0.00}", Convert.ToDouble(LC))
                                                        ElseIf (testGuideObj.KeyName = "LC") Then
                                                            testGuideObj.Current = LC
                                                        End If
                                                        ' TEMP, RELHUM, BP and SV are left out of these
                                                        ' statistics: the first three never reach this
                                                        ' point, and SV has its own statistics below.
                                                        If UCase(testGuideObj.KeyName) <> "TEMP" And UCase(testGuideObj.KeyName) <> "RELHUM" And UCase(testGuideObj.KeyName) <> "BP" And UCase(testGuideObj.KeyName) <> "SV" Then
                                                            ' The sum and count take every reading, including an
                                                            ' invalid reading stored as 0, so such a reading
                                                            ' lowers the average.
                                                            MaxMinAvg(k).Current = MaxMinAvg(k).Current + tempKValue
                                                            MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                            ' An invalid reading never raises Max.
                                                            If MaxMinAvg(k).Max < tempKValue And invalidvalueFlag = False Then
                                                                MaxMinAvg(k).Max = tempKValue
                                                            End If
                                                            ' A Min of 0 counts as not yet set, so the next
                                                            ' reading replaces it even when it is invalid. For
                                                            ' readings 4 then 6, Min stays at 4.
                                                            If MaxMinAvg(k).Min = 0 Then
                                                                MaxMinAvg(k).Min = tempKValue
                                                            ElseIf MaxMinAvg(k).Min > tempKValue And invalidvalueFlag = False Then
                                                                MaxMinAvg(k).Min = tempKValue
                                                            End If
                                                            ' Avg is the sum divided by the count, rounded to
                                                            ' two decimals. For example, a sum of 10 over 3
                                                            ' readings gives 3.33.
                                                            MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))
                                                            ' For IE the slots hold ratios, and they are shown
                                                            ' in the same form as Current.
                                                            If UCase(testGuideObj.KeyName) = "IE" Then
                                                                If Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected = "1:n" OrElse Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected = "n:1" Then
                                                                    If ITime > ETime Then
                                                                        testGuideObj.Max = FormatNumber(MaxMinAvg(k).Max, 2, TriState.True) + ":1"
                                                                        testGuideObj.Min = FormatNumber(MaxMinAvg(k).Min, 2, TriState.True) + ":1"
                                                                        testGuideObj.Average = FormatNumber(MaxMinAvg(k).Avg, 2, TriState.True) + ":1"
                                                                    Else
                                                                        ' When ITime is not above ETime, each stored ratio
                                                                        ' is shown as its reciprocal. A Max of 0.8 becomes
                                                                        ' "1:1.25" and an Avg of 0.5 becomes "1:2.00".
                                                                        If MaxMinAvg(k).Max.ToString <> "0.0" Then
                                                                            testGuideObj.Max = "1:" + FormatNumber((1 / (MaxMinAvg(k).Max)), 2, TriState.True)
                                                                        End If
                                                                        If MaxMinAvg(k).Min.ToString <> "0.0" Then
                                                                            testGuideObj.Min = "1:" + FormatNumber((1 / (MaxMinAvg(k).Min)), 2, TriState.True)
                                                                        End If
                                                                        If MaxMinAvg(k).Avg.ToString <> "0.0" Then
                                                                            testGuideObj.Average = "1:" + FormatNumber((1 / (MaxMinAvg(k).Avg)), 2, TriState.True)
                                                                        End If
                                                                    End If
                                                                ElseIf Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected.ToUpper = commonClassObject.LanguageSet.Translate("VTPlus", "20130::X % of E").ToUpper Then
                                                                    testGuideObj.Max = FormatNumber(MaxMinAvg(k).Max * 100, 2, TriState.True)
                                                                    testGuideObj.Min = FormatNumber(MaxMinAvg(k).Min * 100, 2, TriState.True)
                                                                    testGuideObj.Average = FormatNumber(MaxMinAvg(k).Avg * 100, 2, TriState.True)
                                                                ElseIf Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected.ToUpper = commonClassObject.LanguageSet.Translate("VTPlus", "20131::Y % of ttl cycle").ToUpper Then
                                                                    testGuideObj.Current = FormatNumber((100 / (1 + (1 / IERatioValue))), 2, TriState.True)
                                                                    testGuideObj.Max = FormatNumber(100 / (1 + (1 / (MaxMinAvg(k).Max))), 2, TriState.True)
                                                                    testGuideObj.Min = FormatNumber(100 / (1 + (1 / (MaxMinAvg(k).Min))), 2, TriState.True)
                                                                    testGuideObj.Average = FormatNumber(100 / (1 + (1 / (MaxMinAvg(k).Avg))), 2, TriState.True)
                                                                End If

                                                            Else
                                                                ' For all other parameters the numeric statistics
                                                                ' are copied to the result as they are.
                                                                testGuideObj.Max = MaxMinAvg(k).Max
                                                                testGuideObj.Min = MaxMinAvg(k).Min
                                                                testGuideObj.Average = MaxMinAvg(k).Avg
                                                            End If
                                                        End If

                                                        ' Runs only when stacking is enabled in the graph
                                                        ' settings. This block sits inside the per-parameter
                                                        ' loop, so it runs for every selected parameter of
                                                        ' the packet; volumeStacked lets only the first of
                                                        ' them add the packet's volume to the stack.
                                                        If CBool(Me.deviceCommuncationObj.FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Enabled) = True Then
                                                            ' The apply entry whose ID equals the chosen Value
                                                            ' decides, through its KeyName, whether TVI or TVE
                                                            ' volumes are stacked. Only the first such entry is
                                                            ' used, because of the Exit For below.
                                                            For x As Integer = 0 To Me.deviceCommuncationObj.FullBreathObject.GraphSettings.StackedSetting.StackVolumeApply.StackVolumeApply.Length - 1
                                                                If Me.deviceCommuncationObj.FullBreathObject.GraphSettings.StackedSetting.StackVolumeApply.StackVolumeApply(x).ID = Me.deviceCommuncationObj.FullBreathObject.GraphSettings.StackedSetting.StackVolumeApply.Value Then
                                                                    Dim stackVolumeApplied As String = Me.deviceCommuncationObj.FullBreathObject.GraphSettings.StackedSetting.StackVolumeApply.StackVolumeApply(x).KeyName
                                                                    ' i is the number of breaths to stack. StackedValue
                                                                    ' is resized to i slots on each pass, keeping its
                                                                    ' contents, so a change of BreathToStack keeps the
                                                                    ' slots that still fit.
                                                                    Dim i As Integer = Me.deviceCommuncationObj.FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Value
                                                                    ReDim Preserve StackedValue(i - 1)
                                                                    ' With more than one breath to stack, the buffer
                                                                    ' behaves as a ring of i slots. With i of 1 or less,
                                                                    ' the branch below simply takes the newest volume.
                                                                    If i > 1 Then
                                                                        ' No volume is stored until at least i breaths have
                                                                        ' been flagged in signal frames, counted by
                                                                        ' countBreathDetected.
                                                                        If countBreathDetected >= i Then
                                                                            ' paramName is empty until a TVI or TVE entry has
                                                                            ' been read, so no volume is stacked before then.
                                                                            If Not String.IsNullOrEmpty(paramName) And Not volumeStacked Then
                                                                                ' The oldest volume held, which the new one overwrites.
                                                                                Dim oldestStackedValue As Single = StackedValue(incrementStackedIndex)
                                                                                ' A stacked key other than TVI or TVE leaves the
                                                                                ' slot unchanged.
                                                                                If UCase(stackVolumeApplied) = "TVI" Then
                                                                                    StackedValue(incrementStackedIndex) = dTVI
                                                                                ElseIf UCase(stackVolumeApplied) = "TVE" Then
                                                                                    StackedValue(incrementStackedIndex) = dTVE
                                                                                End If
                                                                                ' noofBreaths counts the volumes written to the
                                                                                ' stack.
                                                                                noofBreaths = noofBreaths + 1
                                                                                ' The first time i volumes are held, the sum is
                                                                                ' built from all the slots. After that it is updated
                                                                                ' by adding the new volume and taking away the oldest
                                                                                ' one it overwrote instead of summing again.
                                                                                If noofBreaths = i Then
                                                                                    ' For example, with i = 3 and volumes 100, 110 and
                                                                                    ' 120, the third write sums the slots to 330. A
                                                                                    ' fourth volume of 130 overwrites the slot holding
                                                                                    ' 100, giving 330 + 130 − 100 = 360.
                                                                                    For m As Integer = 0 To i - 1
                                                                                        stackedValueCalculated = stackedValueCalculated + StackedValue(m)
                                                                                    Next
                                                                                ElseIf noofBreaths > i Then
                                                                                    If UCase(stackVolumeApplied) = "TVI" Then
                                                                                        stackedValueCalculated = stackedValueCalculated + dTVI
                                                                                    Else
                                                                                        stackedValueCalculated = stackedValueCalculated + dTVE
                                                                                    End If
                                                                                    stackedValueCalculated = stackedValueCalculated - oldestStackedValue
                                                                                End If
                                                                                ' The write index moves to the next slot and returns
                                                                                ' to 0 after the last one, so the oldest volume is
                                                                                ' always overwritten next.
                                                                                incrementStackedIndex = incrementStackedIndex + 1
                                                                                ' The count restarts at 0 before it could overflow
                                                                                ' Integer.
                                                                                If noofBreaths = Integer.MaxValue Then
                                                                                    noofBreaths = 0
                                                                                End If
                                                                                If incrementStackedIndex = i Then
                                                                                    incrementStackedIndex = 0
                                                                                End If
                                                                                volumeStacked = True
                                                                            End If
                                                                        End If
                                                                    Else
                                                                        ' With one breath or less to stack, the stacked
                                                                        ' value is just the newest TVI or TVE volume, with
                                                                        ' no buffer sum.
                                                                        If UCase(stackVolumeApplied) = "TVI" Then
                                                                            stackedValueCalculated = dTVI
                                                                        Else
                                                                            stackedValueCalculated = dTVE
                                                                        End If

                                                                    End If
                                                                    Exit For
                                                                End If
                                                            Next
                                                            ' firstOccurence goes up each time this block runs,
                                                            ' which is once for each matching selected parameter
                                                            ' while stacking is enabled.
                                                            firstOccurence = firstOccurence + 1

                                                        End If
                                                        ' SV shows the stacked volume rather than a parsed
                                                        ' reading. Its minimum is kept in stackMinimum,
                                                        ' where 0 again means not yet set.
                                                        If UCase(testGuideObj.KeyName) = "SV" Then
                                                            If MaxMinAvg(k).Max < stackedValueCalculated Then
                                                                MaxMinAvg(k).Max = stackedValueCalculated
                                                            End If
                                                            If stackMinimum = 0 Then
                                                                stackMinimum = stackedValueCalculated
                                                            ElseIf stackMinimum > stackedValueCalculated Then
                                                                stackMinimum = stackedValueCalculated
                                                            End If
                                                            ' A stacked value of 0 clears SV's sum, count and
                                                            ' average, so averaging starts again with the next
                                                            ' non-zero stack.
                                                            If stackedValueCalculated <> 0 Then
                                                                MaxMinAvg(k).Current = MaxMinAvg(k).Current + stackedValueCalculated
                                                                MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                                MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))
                                                            Else
                                                                MaxMinAvg(k).Current = 0
                                                                MaxMinAvg(k).IncrementIndex = 0
                                                                MaxMinAvg(k).Avg = 0
                                                            End If
                                                            testGuideObj.Current = String.Format("{0:0.00}", stackedValueCalculated)
                                                            testGuideObj.Min = String.Format("{0:0.00}", stackMinimum)
                                                            testGuideObj.Max = String.Format("{0:0.00}", MaxMinAvg(k).Max)
                                                            testGuideObj.Average = String.Format("{0:0.00}", MaxMinAvg(k).Avg)
                                                            ' From 10000000 upward, all four figures show
                                                            ' 10000000.00, the same value used elsewhere in this
                                                            ' method to mark unusable graph values.
                                                            If stackedValueCalculated >= 10000000 Then
                                                                testGuideObj.Current = String.Format("{0:0.00}", 10000000.0)
                                                                testGuideObj.Min = String.Format("{0:0.00}", 10000000.0)
                                                                testGuideObj.Max = String.Format("{0:0.00}", 10000000.0)
                                                                testGuideObj.Average = String.Format("{0:0.00}", 10000000.0)
                                                            End If
                                                        End If
                                                        ' These raw texts mark a reading the device reports
                                                        ' as unusable, so all four figures show asterisks
                                                        ' whatever was computed above.
                                                        If tempValue = "7FFF" Or tempValue = "7FFFFFFF" Or tempValue = "FF7F" Then
                                                            testGuideObj.Current = "*****"
                                                            testGuideObj.Min = "*****"
                                                            testGuideObj.Max = "*****"
                                                            testGuideObj.Average = "*****"
                                                        End If
                                                        ' AP is not shown on bVTMobile, and dashes replace
                                                        ' its figures.
                                                        If UCase(testGuideObj.KeyName) = "AP" And bVTMobile = True Then
                                                            testGuideObj.Current = "----"
                                                            testGuideObj.Min = "----"
                                                            testGuideObj.Max = "----"
                                                            testGuideObj.Average = "----"
                                                        End If
                                                        ' When LC could not be computed, dashes replace any
                                                        ' figures set above.
                                                        If LC = "----" And UCase(testGuideObj.KeyName) = "LC" Then
                                                            testGuideObj.Current = "----"
                                                            testGuideObj.Min = "----"
                                                            testGuideObj.Max = "----"
                                                            testGuideObj.Average = "----"
                                                        End If
                                                        ' TEMP and RELHUM show dashes except on bVTMobile.
                                                        If (UCase(testGuideObj.KeyName) = "TEMP" Or UCase(testGuideObj.KeyName) = "RELHUM") And bVTMobile <> True Then
                                                            testGuideObj.Current = "----"
                                                            testGuideObj.Min = "----"
                                                            testGuideObj.Max = "----"
                                                            testGuideObj.Average = "----"
                                                        End If
                                                        ' SV does not depend on its own raw bytes, so an
                                                        ' invalid flag left on it is cleared instead of
                                                        ' starring its figures.
                                                        If invalidvalueFlag = True And UCase(testGuideObj.KeyName) = "SV" Then
                                                            invalidvalueFlag = False
                                                        End If
                                                        ' The invalid flag is cleared here, after it has
                                                        ' been acted on, so it cannot mark the next
                                                        ' parameter.
                                                        If invalidvalueFlag = True Then
                                                            invalidvalueFlag = False
                                                            testGuideObj.Current = "*****"
                                                            testGuideObj.Min = "*****"
                                                            testGuideObj.Max = "*****"
                                                            testGuideObj.Average = "*****"
                                                        End If
                                                        ' The finished result is added and a new
                                                        ' TestGuideResults is started below, so each
                                                        ' parameter gets its own object.
                                                        testGuideResultsListObj.Add(testGuideObj)
                                                        ' For OL on bVT305, tempKValue keeps its value; for
                                                        ' every other parameter it is cleared before the
                                                        ' next one.
                                                        If bVT305 = True And testGuideObj.KeyName = "OL" Then
                                                            tempKValue = tempKValue
                                                        Else
                                                            tempKValue = 0
                                                        End If
                                                        testGuideObj = New TestGuideResults
                                                        tempValue = String.Empty
                                                    End If
                                                Next
                                            Next

                                        End If
                                    End If
                                    ' A status frame longer than 30 bytes carries device settings
                                    ' at fixed positions. A shorter one carries serial-number
                                    ' text.
                                    If commandBytes(1) = iStatusStart Then
                                        If commandBytes.Count > 30 Then

                                            ' Each setting is read from a fixed byte position.
                                            ' Two-byte values are combined with the high byte
                                            ' first.
                                            iFlowPort = Convert.ToInt16(commandBytes(3))
                                            iZeroMode = Convert.ToInt16(commandBytes(4))
                                            iCorrectionMode = Convert.ToInt16(commandBytes(6))
                                            sBreathDetectMode = Convert.ToString(commandBytes(7))
                                            ' The threshold is a two-byte value divided by 100.
                                            ' Bytes 0x01 and 0x2C give 300, so the threshold is
                                            ' 3.00.
                                            dBreathDetectThreshold = Convert.ToDouble(((Convert.ToDouble(commandBytes(8)) << 8) + Convert.ToDouble(commandBytes(9))) / 100)

                                            iAmbientTemp = (Convert.ToInt16(commandBytes(10)) << 8) + Convert.ToInt16(commandBytes(11))

                                            iInspGasTemp = (Convert.ToInt16(commandBytes(12)) << 8) + Convert.ToInt16(commandBytes(13))

                                            dInspGasViscosity = (Convert.ToDouble(commandBytes(14)) << 8) + Convert.ToDouble(commandBytes(15))

                                            dInspGasMolecularWgt = (Convert.ToDouble(commandBytes(16)) << 8) + Convert.ToDouble(commandBytes(17))

                                            dInspRelHumidity = (Convert.ToDouble(commandBytes(18)) << 8) + Convert.ToDouble(commandBytes(19))

                                            iExpGasTemp = (Convert.ToInt16(commandBytes(20)) << 8) + Convert.ToInt16(commandBytes(21))

                                            iExpGasViscosity = (Convert.ToInt16(commandBytes(22)) << 8) + Convert.ToInt16(commandBytes(23))

                                            dExpGasMolecularWgt = (Convert.ToInt16(commandBytes(24)) << 8) + Convert.ToInt16(commandBytes(25))

                                            dExpRelHumidity = (Convert.ToInt16(commandBytes(26)) << 8) + Convert.ToInt16(commandBytes(27))

                                            iGasType = Convert.ToInt16(commandBytes(28))

                                            iFilteringMode = Convert.ToInt16(commandBytes(29))

                                            ' Only bVT305 passes the filtering mode back to the
                                            ' communication object.
                                            If bVT305 = True Then
                                                deviceCommuncationObj.FilterMode = iFilteringMode
                                            End If

                                        Else
                                            ' While scount is 1, bytes from index 7 onward are
                                            ' appended as characters to SerialNumber. Meeting a
                                            ' byte equal to 50 appends one more byte, raises
                                            ' scount and ends the loop. Without such a byte, every
                                            ' remaining byte is appended and scount stays at 1.
                                            If PlugInConstants.scount = 1 Then
                                                For count As Integer = 7 To commandBytes.Count - 1 Step 1
                                                    PlugInConstants.SerialNumber = PlugInConstants.SerialNumber + Convert.ToChar(commandBytes(count))
                                                    If commandBytes(count) = 50 Then
                                                        PlugInConstants.scount = PlugInConstants.scount + 1
                                                        PlugInConstants.SerialNumber = PlugInConstants.SerialNumber + Convert.ToChar(commandBytes(count + 1))
                                                        PlugInConstants.flag = 0
                                                        Exit For
                                                    End If
                                                Next
                                            End If
                                        End If
                                    End If
                                    ' A serial frame carries a two-byte number in bytes 5 and 6,
                                    ' high byte first. The first one, read while scount is 0, is
                                    ' stored; a later one is joined to it.
                                    If commandBytes(1) = iSerialNumberStart Then

                                        If PlugInConstants.scount = 0 Then
                                            SerialNumber1 = (Convert.ToDouble(commandBytes(5)) << 8) + Convert.ToDouble(commandBytes(6))
                                        Else

                                            SerialNumber2 = (Convert.ToDouble(commandBytes(5)) << 8) + Convert.ToDouble(commandBytes(6))

                                            ' The first number fills the upper 16 bits. For
                                            ' example, SerialNumber1 of 1 and SerialNumber2 of 2
                                            ' give 65536 + 2 = 65538 as the serial text.
                                            PlugInConstants.SerialNumber = Convert.ToString((SerialNumber1 << 16) + SerialNumber2)
                                        End If
                                    End If
                                    ' Signal frames carry the live readings used for the leak,
                                    ' continuous flow and graph values, plus a status byte.
                                    If commandBytes(1) = iSignalString Then

                                        If commandBytes.Count > 0 Then
                                            ' Each signal frame starts a new results list, so only
                                            ' this frame's values are copied at the end.
                                            testGuideResultsListObj = New List(Of TestGuideResults)

                                            ' The three status flags are set only when byte 4
                                            ' exists; otherwise they keep the values from the last
                                            ' frame and are passed on unchanged to
                                            ' UpdateGraphParameters.
                                            If commandBytes.Count > 4 Then
                                                ' The bits are tested in a fixed order, 64 then 32
                                                ' then 16, and the first one set wins. For example,
                                                ' a byte of 96 has bits 64 and 32 set and counts
                                                ' only as a breath. Each breath bit raises
                                                ' countBreathDetected, which the stacking block
                                                ' compares with BreathToStack.
                                                If (commandBytes(4) And 64) = 64 Then
                                                    breathDetect = True
                                                    countBreathDetected = countBreathDetected + 1
                                                    flowzero = False
                                                    calibration = False
                                                ElseIf (commandBytes(4) And 32) = 32 Then
                                                    flowzero = True
                                                    breathDetect = False
                                                    calibration = False
                                                ElseIf (commandBytes(4) And 16) = 16 Then
                                                    calibration = True
                                                    breathDetect = False
                                                    flowzero = False
                                                Else
                                                    breathDetect = False
                                                    flowzero = False
                                                    calibration = False
                                                End If
                                            End If

                                            ' In full breath mode, only parameters whose ParamID
                                            ' text equals one of these codes are read from signal
                                            ' frames.
                                            Dim LeakStatusCodes As String = "12;13;21;22"
                                            tempSplit1 = LeakStatusCodes.Split(";")
                                            If Me.deviceCommuncationObj.FullBreathObject IsNot Nothing Then
                                                For k As Integer = 0 To Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList.Count - 1 Step 1
                                                    If Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).Checked = True Then
                                                        For paramIDIndex As Integer = 0 To tempSplit1.Length - 1 Step 1
                                                            ' The ParamID is compared with the code text, so the
                                                            ' two must match exactly as strings.
                                                            If Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).ParamID = tempSplit1(paramIDIndex) Then
                                                                testGuideObj.KeyName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName
                                                                ' TEMP and RELHUM are read from signal frames only
                                                                ' on bVTMobile or bVT305. On other devices nothing
                                                                ' is added for them.
                                                                If testGuideObj.KeyName.ToString.ToUpper = "TEMP" Or testGuideObj.KeyName.ToString.ToUpper = "RELHUM" Then

                                                                    If bVTMobile = True Or bVT305 Then
                                                                        tempSplit = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).ByteValue.Split(";")
                                                                        tempValue = String.Empty
                                                                        ValueFlag = String.Empty
                                                                        tempValue = ParseData(commandBytes, tempSplit)
                                                                        ' Empty text or "7FFF" is read as 0 and marked
                                                                        ' invalid. For these two keys the invalid flag shows
                                                                        ' dashes instead of asterisks.
                                                                        If tempValue = String.Empty Or (tempValue = "7FFF") Then
                                                                            tempValue = "0"
                                                                            invalidvalueFlag = True
                                                                        End If
                                                                        tempKValue = Int("&H" & tempValue)
                                                                        ' The raw value is divided by 10; for example,
                                                                        ' 0x00FA (250) becomes 25.0.
                                                                        tempKValue = tempKValue / 10
                                                                        Debug.Print(testGuideObj.KeyName + "::" + CStr(tempKValue))
                                                                        tempKValue = unitConverterObj.ValueOfTheParameterConversion(testGuideObj.KeyName, tempKValue, Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected)

                                                                        'Max, Min, Avg value will be calculated for all the values and updated in the object
                                                                        If MaxMinAvg(k).Max < tempKValue Then
                                                                            MaxMinAvg(k).Max = tempKValue
                                                                        End If
                                                                        If MaxMinAvg(k).Min = 0 Then
                                                                            MaxMinAvg(k).Min = tempKValue
                                                                        ElseIf MaxMinAvg(k).Min > tempKValue Then
                                                                            MaxMinAvg(k).Min = tempKValue
                                                                        End If

                                                                        MaxMinAvg(k).Current = MaxMinAvg(k).Current + tempKValue
                                                                        MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                                        MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))

                                                                        testGuideObj.ParameterName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).DisplayName
                                                                        testGuideObj.KeyName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName
                                                                        testGuideObj.Current = tempKValue
                                                                        testGuideObj.Max = MaxMinAvg(k).Max
                                                                        testGuideObj.Min = MaxMinAvg(k).Min
                                                                        testGuideObj.Average = MaxMinAvg(k).Avg
                                                                        If invalidvalueFlag = True Then
                                                                            testGuideObj.Current = "----"
                                                                            testGuideObj.Max = "----"
                                                                            testGuideObj.Min = "----"
                                                                            testGuideObj.Average = "----"
                                                                            invalidvalueFlag = False
                                                                        End If
                                                                        testGuideResultsListObj.Add(testGuideObj)

                                                                        testGuideObj = New TestGuideResults
                                                                        tempKValue = 0
                                                                    End If
                                                                Else

                                                                    ' OL reads its value at the Oxygen graph positions
                                                                    ' rather than at its own ByteValue.
                                                                    If testGuideObj.KeyName.ToString.ToUpper = "OL" Then
                                                                        tempSplit = IGraphValues.Oxygen.ByteIndex.Split(";")
                                                                    Else
                                                                        tempSplit = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).ByteValue.Split(";")
                                                                    End If
                                                                    tempValue = String.Empty
                                                                    ValueFlag = String.Empty
                                                                    tempValue = ParseData(commandBytes, tempSplit)
                                                                    If tempValue = String.Empty Or tempValue = "7FFF" Then
                                                                        tempValue = "0"
                                                                        invalidvalueFlag = True
                                                                    End If
                                                                    ' Every other coded parameter, BP included, is read
                                                                    ' as hexadecimal and divided by 10.
                                                                    tempKValue = Int("&H" & tempValue) / 10
                                                                    If testGuideObj.KeyName.ToString.ToUpper = "BP" Then
                                                                        tempKValue = tempKValue
                                                                    End If
                                                                    ' In frames of at least 30 bytes, a non-zero byte 23
                                                                    ' divides OL by a further 10, so a raw 2100 becomes
                                                                    ' 21.0.
                                                                    If testGuideObj.KeyName.ToString.ToUpper = "OL" Then
                                                                        If commandBytes.Count >= 30 Then ' VT400 2.00
                                                                            If CType((commandBytes(23)), Boolean) Then

                                                                                tempKValue = tempKValue / 10
                                                                            End If
                                                                        End If
                                                                    End If


                                                                    tempKValue = unitConverterObj.ValueOfTheParameterConversion(testGuideObj.KeyName, tempKValue, Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).UnitSelected)
                                                                    ' On bVT305, OL is converted but not added to the
                                                                    ' results. On bVTPlus and bVTMobile every coded
                                                                    ' parameter, OL included, goes through the same
                                                                    ' statistics and is added.
                                                                    If bVT305 = True And testGuideObj.KeyName <> "OL" Then


                                                                        'Max, Min, Avg value will be calculated for all the values and updated in the object
                                                                        If MaxMinAvg(k).Max < tempKValue Then
                                                                            MaxMinAvg(k).Max = tempKValue
                                                                        End If
                                                                        If MaxMinAvg(k).Min = 0 Then
                                                                            MaxMinAvg(k).Min = tempKValue
                                                                        ElseIf MaxMinAvg(k).Min > tempKValue Then
                                                                            MaxMinAvg(k).Min = tempKValue
                                                                        End If

                                                                        MaxMinAvg(k).Current = MaxMinAvg(k).Current + tempKValue
                                                                        MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                                        MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))

                                                                        testGuideObj.ParameterName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).DisplayName
                                                                        testGuideObj.KeyName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName
                                                                        testGuideObj.Current = tempKValue
                                                                        testGuideObj.Max = MaxMinAvg(k).Max
                                                                        testGuideObj.Min = MaxMinAvg(k).Min
                                                                        testGuideObj.Average = MaxMinAvg(k).Avg
                                                                        If invalidvalueFlag = True Then
                                                                            testGuideObj.Current = "*****"
                                                                            testGuideObj.Max = "*****"
                                                                            testGuideObj.Min = "*****"
                                                                            testGuideObj.Average = "*****"
                                                                            invalidvalueFlag = False
                                                                        End If
                                                                        testGuideResultsListObj.Add(testGuideObj)
                                                                    ElseIf bVTPlus = True Or bVTMobile = True Then
                                                                        'Max, Min, Avg value will be calculated for all the values and updated in the object
                                                                        If MaxMinAvg(k).Max < tempKValue Then
                                                                            MaxMinAvg(k).Max = tempKValue
                                                                        End If
                                                                        If MaxMinAvg(k).Min = 0 Then
                                                                            MaxMinAvg(k).Min = tempKValue
                                                                        ElseIf MaxMinAvg(k).Min > tempKValue Then
                                                                            MaxMinAvg(k).Min = tempKValue
                                                                        End If

                                                                        MaxMinAvg(k).Current = MaxMinAvg(k).Current + tempKValue
                                                                        MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                                        MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))

                                                                        testGuideObj.ParameterName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).DisplayName
                                                                        testGuideObj.KeyName = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(k).KeyName
                                                                        testGuideObj.Current = tempKValue
                                                                        testGuideObj.Max = MaxMinAvg(k).Max
                                                                        testGuideObj.Min = MaxMinAvg(k).Min
                                                                        testGuideObj.Average = MaxMinAvg(k).Avg
                                                                        If invalidvalueFlag = True Then
                                                                            testGuideObj.Current = "*****"
                                                                            testGuideObj.Max = "*****"
                                                                            testGuideObj.Min = "*****"
                                                                            testGuideObj.Average = "*****"
                                                                            invalidvalueFlag = False
                                                                        End If
                                                                        testGuideResultsListObj.Add(testGuideObj)
                                                                    End If
                                                                    ' A new object is started even when nothing was
                                                                    ' added, so a reading that was skipped does not
                                                                    ' carry its KeyName into the next entry.
                                                                    testGuideObj = New TestGuideResults
                                                                    tempKValue = 0
                                                                End If
                                                            End If
                                                        Next
                                                    End If

                                                Next
                                            Else
                                                ' In leak test mode, the chosen pressure port
                                                ' decides which pair of positions ParseData reads,
                                                ' and every leak entry uses that same pressure
                                                ' reading.
                                                If Me.deviceCommuncationObj.LeakTestObject IsNot Nothing Then
                                                    If bVT305 = True Then

                                                        ' Port 0 reads "15;16", port 1 reads "13;14" and
                                                        ' port 2 reads "11;12". Any other port value leaves
                                                        ' tempSplit as it was.
                                                        If PreferenceEntity.VentilatorTestSettingsField.VT305.PressurePort.SetValue = 0 Then
                                                            tempSplit = "15;16".Split(";")

                                                        ElseIf PreferenceEntity.VentilatorTestSettingsField.VT305.PressurePort.SetValue = 1 Then
                                                            tempSplit = "13;14".Split(";")
                                                        ElseIf PreferenceEntity.VentilatorTestSettingsField.VT305.PressurePort.SetValue = 2 Then
                                                            tempSplit = "11;12".Split(";")
                                                        End If

                                                    Else
                                                        If PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = 0 Then
                                                            tempSplit = "15;16".Split(";")

                                                        ElseIf PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = 1 Then
                                                            tempSplit = "13;14".Split(";")
                                                        ElseIf PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = 2 Then
                                                            tempSplit = "11;12".Split(";")
                                                        End If
                                                    End If

                                                    ' Each leak entry gets a new result object, and its
                                                    ' position k picks its MaxMinAvg slot.
                                                    For k As Integer = 0 To Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails.Count - 1 Step 1
                                                        testGuideObj = New TestGuideResults
                                                        If Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).Checked = True Then
                                                            testGuideObj.KeyName = Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).KeyName
                                                            ' In leak mode, TEMP and RELHUM are filled only on
                                                            ' bVTMobile, and from the port pressure rather than
                                                            ' from their own bytes.
                                                            If testGuideObj.KeyName.ToString.ToUpper = "TEMP" Or testGuideObj.KeyName.ToString.ToUpper = "RELHUM" Then

                                                                If bVTMobile = True Then '.14
                                                                    If Not tempSplit Is Nothing Then
                                                                        tempValue = String.Empty
                                                                        ValueFlag = String.Empty
                                                                        tempValue = ParseData(commandBytes, tempSplit)
                                                                        If tempValue = String.Empty Or tempValue = "7FFF" Then
                                                                            tempValue = "0"
                                                                            invalidvalueFlag = True
                                                                        End If
                                                                        tempKValue = Int("&H" & tempValue)
                                                                    End If

                                                                    ' The scaling follows the VTPlus pressure port
                                                                    ' preference: port 0 divides by 100 on this path,
                                                                    ' port 1 by 10, and port 2 only converts the unit.
                                                                    Select Case PreferenceEntity.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue
                                                                        Case 0
                                                                            If bVTMobile = True Then
                                                                                tempKValue = tempKValue / 100
                                                                            Else
                                                                                tempKValue = tempKValue / 10

                                                                            End If
                                                                            tempKValue = unitConverterObj.ValueOfTheParameterConversion("HIGHPRESS", tempKValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).UnitSelected)

                                                                        Case 1
                                                                            tempKValue = tempKValue / 10
                                                                            tempKValue = unitConverterObj.ValueOfTheParameterConversion("LOWPRESS", tempKValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).UnitSelected)

                                                                        Case 2
                                                                            tempKValue = unitConverterObj.ValueOfTheParameterConversion(testGuideObj.KeyName, tempKValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).UnitSelected)

                                                                    End Select
                                                                    testGuideObj.ParameterName = Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).DisplayName
                                                                    testGuideObj.Current = tempKValue

                                                                    If MaxMinAvg(k).Max < tempKValue Then
                                                                        MaxMinAvg(k).Max = tempKValue
                                                                    End If
                                                                    If MaxMinAvg(k).Min = 0 Then
                                                                        MaxMinAvg(k).Min = tempKValue
                                                                    ElseIf MaxMinAvg(k).Min > tempKValue Then
                                                                        MaxMinAvg(k).Min = tempKValue
                                                                    End If

                                                                    MaxMinAvg(k).Current = MaxMinAvg(k).Current + tempKValue
                                                                    MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                                    MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))


                                                                    testGuideObj.Max = MaxMinAvg(k).Max
                                                                    testGuideObj.Min = MaxMinAvg(k).Min
                                                                    testGuideObj.Average = MaxMinAvg(k).Avg
                                                                    ' An invalid reading on this path shows 10000000 in
                                                                    ' all four figures, not asterisks.
                                                                    If invalidvalueFlag = True Then
                                                                        testGuideObj.Current = 10000000
                                                                        testGuideObj.Max = 10000000
                                                                        testGuideObj.Min = 10000000
                                                                        testGuideObj.Average = 10000000
                                                                        invalidvalueFlag = False
                                                                    End If
                                                                    testGuideResultsListObj.Add(testGuideObj)

                                                                    testGuideObj = New TestGuideResults
                                                                    tempKValue = 0
                                                                End If
                                                            Else
                                                                ' Every other checked leak entry reads the port
                                                                ' pressure parsed from the positions chosen above.
                                                                If Not tempSplit Is Nothing Then
                                                                    tempValue = String.Empty
                                                                    ValueFlag = String.Empty
                                                                    tempValue = ParseData(commandBytes, tempSplit)
                                                                    If tempValue = String.Empty Or tempValue = "7FFF" Then
                                                                        tempValue = "0"
                                                                        invalidvalueFlag = True
                                                                    End If
                                                                    tempKValue = Int("&H" & tempValue)
                                                                End If
                                                                ' BP gets an extra division by 10 before the
                                                                ' port-specific unit conversion.
                                                                If testGuideObj.KeyName.ToString.ToUpper = "BP" Then
                                                                    tempKValue = tempKValue / 10
                                                                End If
                                                                Dim portSelection As String = Me.ReturnPressurePort()
                                                                Select Case portSelection
                                                                    Case 0
                                                                        ' Only bVTMobile divides the high pressure port by
                                                                        ' 10 here. Its psi go into the pressure unit of LC
                                                                        ' (as the high pressure graph) for every entry, so
                                                                        ' LR and VL take their drop in that unit too.
                                                                        If bVTMobile = True Then
                                                                            tempKValue = tempKValue / 10
                                                                        End If
                                                                        tempKValue = unitConverterObj.ValueOfTheParameterConversion("HIGHPRESS", tempKValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(0).UnitSelected)
                                                                    ' Port 1 converts as low pressure, using the entry's
                                                                    ' own unit.
                                                                    Case 1
                                                                        tempKValue = unitConverterObj.ValueOfTheParameterConversion("LOWPRESS", tempKValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).UnitSelected)
                                                                    ' Port 2 converts by the entry's own key and unit.
                                                                    Case 2
                                                                        tempKValue = unitConverterObj.ValueOfTheParameterConversion(testGuideObj.KeyName, tempKValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).UnitSelected)
                                                                End Select
                                                                testGuideObj.ParameterName = Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(k).DisplayName
                                                                testGuideObj.Current = tempKValue

                                                                ' These keys are divided by a further 10. For
                                                                ' example, a converted 500 becomes 50, and
                                                                ' endPressure keeps this last value.
                                                                If testGuideObj.KeyName = "AC" OrElse testGuideObj.KeyName = "AP" OrElse testGuideObj.KeyName = "VL" OrElse testGuideObj.KeyName = "LR" OrElse testGuideObj.KeyName = "LC" OrElse testGuideObj.KeyName = "MP" Then

                                                                    testGuideObj.Current = CStr(tempKValue / 10)
                                                                    tempKValue = tempKValue / 10
                                                                    endPressure = testGuideObj.Current

                                                                End If
                                                                ' The first pressure of the test is kept as the
                                                                ' starting point for the leak rate and the volume
                                                                ' lost. It is taken only while
                                                                ' actualPressureValuecounter is 0; the leak rate then
                                                                ' starts at 0, not at an earlier test's or none.
                                                                If actualPressureValuecounter = 0 Then

                                                                    ' While actualPressureValuecounter stays above 0,
                                                                    ' later frames compare against this first value.
                                                                    actualPressureFirstValue = testGuideObj.Current
                                                                    leakRate = 0

                                                                    actualPressureValuecounter += 1

                                                                End If
                                                                ' The leak rate is the fall from the first pressure
                                                                ' divided by ElapsedTime. For example, 50 to 48 over
                                                                ' an ElapsedTime of 10 gives 0.2. pressureDrop takes
                                                                ' the current reading. A zero time leaves both as
                                                                ' they were.
                                                                If CDbl(ElapsedTime) <> 0 Then
                                                                    pressureDrop = testGuideObj.Current
                                                                    leakRate = (actualPressureFirstValue - (testGuideObj.Current)) / CDbl(ElapsedTime)
                                                                End If
                                                                ' The volume lost is the fall in pressure multiplied
                                                                ' by the device compliance. For example, (50 − 48) ×
                                                                ' 1.5 = 3.0. An invalid reading shows dashes
                                                                ' instead.
                                                                If invalidvalueFlag = False Then
                                                                    volumeLost = (actualPressureFirstValue - (testGuideObj.Current)) * Me.deviceCommuncationObj.LeakTestObject.TestSettings.DeviceSetting.Compliance.Value
                                                                Else
                                                                    volumeLost = "----"
                                                                End If
                                                                ' AC shows pressureDrop with two decimals, and
                                                                ' tempKValue takes that value for the statistics
                                                                ' unless pressureDrop holds asterisks or dashes.
                                                                If testGuideObj.KeyName = "AC" Then

                                                                    testGuideObj.Current = FormatNumber(pressureDrop, 2, TriState.True)
                                                                    If Not pressureDrop Is Nothing Then
                                                                        If pressureDrop <> "*****" AndAlso pressureDrop <> "----" Then
                                                                            If Not pressureDrop Is Nothing Then
                                                                                tempKValue = CDbl(FormatNumber(pressureDrop, 2, TriState.True))
                                                                            End If
                                                                        End If
                                                                    End If
                                                                ElseIf testGuideObj.ParameterName = "Leak Rate" Then


                                                                    ' This branch and the next match on ParameterName,
                                                                    ' the display name, not on KeyName. An entry shown
                                                                    ' under another name falls through to the plain
                                                                    ' value below.
                                                                    If leakRate <> "*****" AndAlso leakRate <> "----" Then
                                                                        If Not leakRate Is Nothing Then
                                                                            testGuideObj.Current = FormatNumber(leakRate, 2, TriState.True)
                                                                            tempKValue = CDbl(FormatNumber(leakRate, 2, TriState.True))
                                                                        End If
                                                                    End If
                                                                ElseIf testGuideObj.ParameterName = "Volume Lost" Then

                                                                    If volumeLost <> "*****" AndAlso volumeLost <> "----" Then
                                                                        If Not volumeLost Is Nothing Then
                                                                            testGuideObj.Current = FormatNumber(volumeLost, 2, TriState.True)
                                                                            tempKValue = CDbl(FormatNumber(volumeLost, 2, TriState.True))
                                                                        End If

                                                                    End If
                                                                Else
                                                                    ' Entries without a special case show the converted
                                                                    ' pressure as text.
                                                                    testGuideObj.Current = CStr(tempKValue)

                                                                End If

                                                                ' The statistics take tempKValue, which for the
                                                                ' three special entries holds the figure just shown.
                                                                If MaxMinAvg(k).Max < tempKValue Then
                                                                    MaxMinAvg(k).Max = tempKValue
                                                                End If
                                                                If MaxMinAvg(k).Min = 0 Then
                                                                    MaxMinAvg(k).Min = tempKValue
                                                                ElseIf MaxMinAvg(k).Min > tempKValue Then
                                                                    MaxMinAvg(k).Min = tempKValue
                                                                End If

                                                                MaxMinAvg(k).Current = MaxMinAvg(k).Current + tempKValue
                                                                MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                                MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))
                                                                testGuideObj.Max = MaxMinAvg(k).Max
                                                                testGuideObj.Min = MaxMinAvg(k).Min
                                                                testGuideObj.Average = MaxMinAvg(k).Avg
                                                                ' Here an invalid reading shows asterisks, unlike
                                                                ' the 10000000 used for TEMP and RELHUM above.
                                                                If invalidvalueFlag = True Then
                                                                    testGuideObj.Current = "*****"
                                                                    testGuideObj.Max = "*****"
                                                                    testGuideObj.Min = "*****"
                                                                    testGuideObj.Average = "*****"
                                                                    invalidvalueFlag = False
                                                                End If
                                                                testGuideResultsListObj.Add(testGuideObj)
                                                                ' testGuideObj is not renewed here; the next leak
                                                                ' entry creates its own object at the top of the
                                                                ' loop.
                                                                tempKValue = 0
                                                            End If
                                                        End If
                                                    Next

                                                Else
                                                    ' The continuous flow test reads only FLOW and OXY
                                                    ' from signal frames, at the positions given by
                                                    ' IGraphValues.
                                                    If Me.deviceCommuncationObj.ContinuousFlowTestObject IsNot Nothing Then '.14

                                                        ' Setting StartUpdating here lets the display timer
                                                        ' start without any parameter frame.
                                                        PlugInConstants.StartUpdating = True
                                                        For k As Integer = 0 To Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList.Count - 1 Step 1
                                                            If Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(k).Checked = True Then
                                                                testGuideObj.KeyName = Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(k).KeyName
                                                                If testGuideObj.KeyName.ToString.ToUpper = "FLOW" Then
                                                                    If Not IGraphValues.FLow Is Nothing Then
                                                                        tempDisplayValue = String.Empty
                                                                        ValueFlag = String.Empty
                                                                        tempSplit = IGraphValues.FLow.ByteIndex.Split(";")
                                                                        tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                                        If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                                            tempDisplayValue = "0"
                                                                            invalidvalueFlag = True
                                                                        End If
                                                                        tempDvalue = Int("&H" & tempDisplayValue)
                                                                        ' Bit 128 of byte 3 selects the scale and bit 64 the
                                                                        ' sign. For example, a raw 1234 becomes 1.234 with
                                                                        ' bit 128 set and 12.34 without it, and becomes
                                                                        ' negative when bit 64 is set.
                                                                        If commandBytes.Count >= 3 Then
                                                                            If (commandBytes(3) And 128) Then
                                                                                tempDoubleValue = tempDvalue / 1000
                                                                                If (commandBytes(3) And 64) Then
                                                                                    tempDoubleValue = -tempDoubleValue
                                                                                End If
                                                                            Else
                                                                                tempDoubleValue = tempDvalue / 100
                                                                                If (commandBytes(3) And 64) Then
                                                                                    tempDoubleValue = -tempDoubleValue
                                                                                End If
                                                                            End If
                                                                        End If

                                                                        ' The flow unit is always taken from the first
                                                                        ' continuous flow entry, whatever position FLOW has.
                                                                        If Not Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(0).UnitSelected Is Nothing Then
                                                                            tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("FLOW", tempDoubleValue, Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(0).UnitSelected)
                                                                        End If
                                                                        If MaxMinAvg(k).Max < tempDoubleValue Then
                                                                            MaxMinAvg(k).Max = tempDoubleValue
                                                                        End If
                                                                        If MaxMinAvg(k).Min = 0 Then
                                                                            MaxMinAvg(k).Min = tempDoubleValue
                                                                        ElseIf MaxMinAvg(k).Min > tempDoubleValue Then
                                                                            MaxMinAvg(k).Min = tempDoubleValue
                                                                        End If

                                                                        MaxMinAvg(k).Current = MaxMinAvg(k).Current + tempDoubleValue
                                                                        MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                                        MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))

                                                                        testGuideObj.ParameterName = Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(k).DisplayName
                                                                        testGuideObj.Current = tempDoubleValue
                                                                        testGuideObj.Max = MaxMinAvg(k).Max
                                                                        testGuideObj.Min = MaxMinAvg(k).Min
                                                                        testGuideObj.Average = MaxMinAvg(k).Avg
                                                                        If invalidvalueFlag = True Then
                                                                            testGuideObj.Current = "*****"
                                                                            testGuideObj.Max = "*****"
                                                                            testGuideObj.Min = "*****"
                                                                            testGuideObj.Average = "*****"
                                                                            invalidvalueFlag = False
                                                                        End If
                                                                        testGuideResultsListObj.Add(testGuideObj)

                                                                        testGuideObj = New TestGuideResults
                                                                        tempKValue = 0
                                                                    End If
                                                                ElseIf testGuideObj.KeyName.ToString.ToUpper = "OXY" Then
                                                                    'VT_BPT_Graph Parameter : O2 value shows mis-match
                                                                    tempDisplayValue = String.Empty
                                                                    ' On bVT305 the oxygen value is normalised by a
                                                                    ' divisor read through ParseData with the entries
                                                                    ' "17" and "18".
                                                                    Dim NumeratorByte() As String = New String() {"17", "18"}
                                                                    ValueFlag = String.Empty
                                                                    tempDivisorValue = String.Empty
                                                                    ActualOxygenDivisor = False
                                                                    ActualOxygenDivisorValue = 0
                                                                    If Not IGraphValues.Oxygen Is Nothing Then


                                                                        tempSplit = IGraphValues.Oxygen.ByteIndex.Split(";")
                                                                        If bVT305 = True Then
                                                                            ActualOxygenDivisor = True
                                                                            tempDivisorValue = ParseData(commandBytes, NumeratorByte)

                                                                            ' The divisor text is read as hexadecimal and
                                                                            ' divided by 10; for example, 0x01F4 (500) gives
                                                                            ' 50.0.
                                                                            ActualOxygenDivisorValue = Int("&H" & tempDivisorValue) / 10
                                                                        End If
                                                                        tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                                        If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                                            tempDisplayValue = "0"
                                                                            invalidvalueFlag = True
                                                                        End If
                                                                        tempDvalue = Int("&H" & tempDisplayValue)
                                                                        ' In frames of at least 30 bytes the oxygen raw is
                                                                        ' divided by 100 only when byte 23 is non-zero;
                                                                        ' otherwise it stays unscaled. Shorter frames always
                                                                        ' divide by 10.
                                                                        If commandBytes.Count >= 30 Then
                                                                            If (commandBytes(23)) Then
                                                                                tempDvalue = tempDvalue / 100
                                                                            End If
                                                                        Else
                                                                            tempDvalue = tempDvalue / 10
                                                                        End If
                                                                        tempDoubleValue = tempDvalue
                                                                        If commandBytes.Count >= 3 Then
                                                                            ' Bit 1 of byte 3 marks a negative oxygen value.
                                                                            If (commandBytes(3) And 1) Then
                                                                                tempDoubleValue = -tempDoubleValue
                                                                            End If
                                                                        End If
                                                                        ' With a divisor, the value becomes value × 100 /
                                                                        ' divisor, scaled by 0.1 and rounded to two
                                                                        ' decimals. For example, 21.0 with a divisor of 50.0
                                                                        ' gives 42, and the result is 4.20.
                                                                        If ActualOxygenDivisor = True Then
                                                                            tempDoubleValue = tempDoubleValue * 100 / ActualOxygenDivisorValue
                                                                            tempDoubleValue = CDbl(String.Format("{0:0.00}", (tempDoubleValue * 0.1)))
                                                                        End If

                                                                        If MaxMinAvg(k).Max < tempDoubleValue Then
                                                                            MaxMinAvg(k).Max = tempDoubleValue
                                                                        End If
                                                                        If MaxMinAvg(k).Min = 0 Then
                                                                            MaxMinAvg(k).Min = tempDoubleValue
                                                                        ElseIf MaxMinAvg(k).Min > tempDoubleValue Then
                                                                            MaxMinAvg(k).Min = tempDoubleValue
                                                                        End If
                                                                        MaxMinAvg(k).Current = MaxMinAvg(k).Current + tempDoubleValue
                                                                        MaxMinAvg(k).IncrementIndex = MaxMinAvg(k).IncrementIndex + 1
                                                                        MaxMinAvg(k).Avg = CDbl(String.Format("{0:0.00}", (MaxMinAvg(k).Current) / (MaxMinAvg(k).IncrementIndex)))

                                                                        testGuideObj.ParameterName = Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(k).DisplayName
                                                                        testGuideObj.Current = tempDoubleValue
                                                                        testGuideObj.Max = MaxMinAvg(k).Max
                                                                        testGuideObj.Min = MaxMinAvg(k).Min
                                                                        testGuideObj.Average = MaxMinAvg(k).Avg
                                                                        If invalidvalueFlag = True Then
                                                                            testGuideObj.Current = "*****"
                                                                            testGuideObj.Max = "*****"
                                                                            testGuideObj.Min = "*****"
                                                                            testGuideObj.Average = "*****"
                                                                            invalidvalueFlag = False
                                                                        End If
                                                                        testGuideResultsListObj.Add(testGuideObj)

                                                                        testGuideObj = New TestGuideResults
                                                                        tempKValue = 0
                                                                    End If
                                                                End If
                                                            End If
                                                        Next

                                                    End If
                                                End If

                                            End If

                                            'Added for Updating Graph 
                                            If commandBytes.Count > 0 Then
                                                ' In full breath mode every signal frame adds one
                                                ' point for each graph channel. A channel whose
                                                ' IGraphValues entry is Nothing is left as it is in
                                                ' graphParametersObj.
                                                If Me.deviceCommuncationObj.FullBreathObject IsNot Nothing Then
                                                    Dim properties() As Reflection.PropertyInfo = IGraphValues.GetType().GetProperties()
                                                    If Not IGraphValues.FLow Is Nothing Then
                                                        tempDisplayValue = String.Empty
                                                        ValueFlag = String.Empty
                                                        tempSplit = IGraphValues.FLow.ByteIndex.Split(";")
                                                        tempDisplayValue = ParseData(commandBytes, tempSplit)


                                                        If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                            tempDisplayValue = "0"
                                                            invalidvalueFlag = True
                                                        End If
                                                        tempDvalue = Int("&H" & tempDisplayValue)
                                                        If commandBytes.Count >= 3 Then
                                                            If (commandBytes(3) And 128) Then
                                                                tempDoubleValue = tempDvalue / 1000
                                                                If (commandBytes(3) And 64) Then
                                                                    tempDoubleValue = -tempDoubleValue
                                                                End If
                                                            Else
                                                                tempDoubleValue = tempDvalue / 100
                                                                If (commandBytes(3) And 64) Then
                                                                    tempDoubleValue = -tempDoubleValue
                                                                End If
                                                            End If
                                                        End If

                                                        ' Each channel's unit comes from a fixed
                                                        ' StandardList position: 0 for flow, 1 for volume, 2
                                                        ' for airway, 3 for low and 4 for high pressure.
                                                        If Not Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(0).UnitSelected Is Nothing Then
                                                            tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("FLOW", tempDoubleValue, Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(0).UnitSelected)
                                                        End If


                                                        ' The graph statistics use GMaxMinAvg with the same
                                                        ' rules as MaxMinAvg: a GMin of 0 is replaced, and
                                                        ' the average is rounded to two decimals.
                                                        If GMaxMinAvg(1).GMax < tempDoubleValue Then
                                                            GMaxMinAvg(1).GMax = tempDoubleValue
                                                        End If
                                                        If GMaxMinAvg(1).GMin = 0 Then
                                                            GMaxMinAvg(1).GMin = tempDoubleValue
                                                        ElseIf GMaxMinAvg(1).GMin > tempDoubleValue Then
                                                            GMaxMinAvg(1).GMin = tempDoubleValue
                                                        End If

                                                        GMaxMinAvg(1).GCurrent = GMaxMinAvg(1).GCurrent + tempDoubleValue
                                                        GMaxMinAvg(1).GIncrementIndex = GMaxMinAvg(1).GIncrementIndex + 1
                                                        GMaxMinAvg(1).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(1).GCurrent) / (GMaxMinAvg(1).GIncrementIndex)))


                                                        ' Each channel array holds the current value, max,
                                                        ' min and average at positions 0 to 3. The volume
                                                        ' channel also uses position 4, and the leak test
                                                        ' channels use 7 and 8.
                                                        graphParametersObj.Flow(0) = tempDoubleValue
                                                        graphParametersObj.Flow(1) = GMaxMinAvg(1).GMax
                                                        graphParametersObj.Flow(2) = GMaxMinAvg(1).GMin
                                                        graphParametersObj.Flow(3) = GMaxMinAvg(1).GAvg
                                                        ' An unusable reading sets every slot of the channel
                                                        ' to 10000000, and the flag is cleared so the next
                                                        ' channel is judged on its own.
                                                        If invalidvalueFlag = True Then
                                                            graphParametersObj.Flow(0) = 10000000
                                                            graphParametersObj.Flow(1) = 10000000
                                                            graphParametersObj.Flow(2) = 10000000
                                                            graphParametersObj.Flow(3) = 10000000
                                                            invalidvalueFlag = False

                                                        End If
                                                    End If
                                                    ' The temporary values are cleared between channels,
                                                    ' so a channel whose entry is Nothing cannot reuse
                                                    ' the previous channel's reading.
                                                    tempDvalue = 0
                                                    tempSplit = Nothing
                                                    tempDoubleValue = 0
                                                    GMax = 0
                                                    GMin = 0
                                                    tempDisplayValue = String.Empty
                                                    If Not IGraphValues.AirwayPressure Is Nothing Then
                                                        tempDisplayValue = String.Empty
                                                        ValueFlag = String.Empty

                                                        tempSplit = IGraphValues.AirwayPressure.ByteIndex.Split(";")
                                                        tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                        If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                            tempDisplayValue = "0"
                                                            invalidvalueFlag = True
                                                        End If
                                                        ' Airway pressure is the raw value divided by 10,
                                                        ' made negative when bit 16 of byte 3 is set.
                                                        tempDvalue = Int("&H" & tempDisplayValue)
                                                        tempDvalue = tempDvalue / 10
                                                        tempDoubleValue = tempDvalue
                                                        If commandBytes.Count >= 3 Then
                                                            If (commandBytes(3) And 16) Then
                                                                tempDoubleValue = -tempDoubleValue
                                                            End If
                                                        End If
                                                        If Not Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(2).UnitSelected Is Nothing Then
                                                            tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("AIRPRESS", tempDoubleValue, Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(2).UnitSelected)
                                                        End If
                                                        If GMaxMinAvg(2).GMax < tempDoubleValue Then
                                                            GMaxMinAvg(2).GMax = tempDoubleValue
                                                        End If
                                                        If GMaxMinAvg(2).GMin = 0 Then
                                                            GMaxMinAvg(2).GMin = tempDoubleValue
                                                        ElseIf GMaxMinAvg(2).GMin > tempDoubleValue Then
                                                            GMaxMinAvg(2).GMin = tempDoubleValue
                                                        End If

                                                        GMaxMinAvg(2).GCurrent = GMaxMinAvg(2).GCurrent + tempDoubleValue
                                                        GMaxMinAvg(2).GIncrementIndex = GMaxMinAvg(2).GIncrementIndex + 1
                                                        GMaxMinAvg(2).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(2).GCurrent) / (GMaxMinAvg(2).GIncrementIndex)))

                                                        graphParametersObj.AirwayPressure(0) = tempDoubleValue
                                                        graphParametersObj.AirwayPressure(1) = GMaxMinAvg(2).GMax
                                                        graphParametersObj.AirwayPressure(2) = GMaxMinAvg(2).GMin
                                                        graphParametersObj.AirwayPressure(3) = GMaxMinAvg(2).GAvg
                                                        If invalidvalueFlag = True Then
                                                            graphParametersObj.AirwayPressure(0) = 10000000
                                                            graphParametersObj.AirwayPressure(1) = 10000000
                                                            graphParametersObj.AirwayPressure(2) = 10000000
                                                            graphParametersObj.AirwayPressure(3) = 10000000
                                                            invalidvalueFlag = False

                                                        End If

                                                    End If
                                                    tempDisplayValue = String.Empty
                                                    tempDvalue = 0
                                                    tempSplit = Nothing
                                                    tempDoubleValue = 0
                                                    GMax = 0
                                                    GMin = 0
                                                    ValueFlag = String.Empty
                                                    If Not IGraphValues.HighPressure Is Nothing Then
                                                        tempSplit = IGraphValues.HighPressure.ByteIndex.Split(";")
                                                        tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                        If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                            tempDisplayValue = "0"
                                                            invalidvalueFlag = True
                                                        End If
                                                        ' High pressure is divided by 10 and made negative
                                                        ' when bit 4 of byte 3 is set.
                                                        tempDvalue = Int("&H" & tempDisplayValue)
                                                        tempDvalue = tempDvalue / 10
                                                        tempDoubleValue = tempDvalue
                                                        If commandBytes.Count >= 3 Then
                                                            If (commandBytes(3) And 4) Then
                                                                tempDoubleValue = -tempDoubleValue
                                                            End If
                                                        End If
                                                        If Not Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(4).UnitSelected Is Nothing Then
                                                            tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("HIGHPRESS", tempDoubleValue, Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(4).UnitSelected)
                                                        End If
                                                        If GMaxMinAvg(3).GMax < tempDoubleValue Then
                                                            GMaxMinAvg(3).GMax = tempDoubleValue
                                                        End If
                                                        If GMaxMinAvg(3).GMin = 0 Then
                                                            GMaxMinAvg(3).GMin = tempDoubleValue
                                                        ElseIf GMaxMinAvg(3).GMin > tempDoubleValue Then
                                                            GMaxMinAvg(3).GMin = tempDoubleValue
                                                        End If

                                                        GMaxMinAvg(3).GCurrent = GMaxMinAvg(3).GCurrent + tempDoubleValue
                                                        GMaxMinAvg(3).GIncrementIndex = GMaxMinAvg(3).GIncrementIndex + 1
                                                        GMaxMinAvg(3).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(3).GCurrent) / (GMaxMinAvg(3).GIncrementIndex)))

                                                        graphParametersObj.HighPressure(0) = tempDoubleValue
                                                        graphParametersObj.HighPressure(1) = GMaxMinAvg(3).GMax
                                                        graphParametersObj.HighPressure(2) = GMaxMinAvg(3).GMin
                                                        graphParametersObj.HighPressure(3) = GMaxMinAvg(3).GAvg
                                                        If invalidvalueFlag = True Then
                                                            graphParametersObj.HighPressure(0) = 10000000
                                                            graphParametersObj.HighPressure(1) = 10000000
                                                            graphParametersObj.HighPressure(2) = 10000000
                                                            graphParametersObj.HighPressure(3) = 10000000
                                                            invalidvalueFlag = False
                                                        End If
                                                    End If
                                                    tempDisplayValue = String.Empty
                                                    tempDvalue = 0
                                                    tempSplit = Nothing
                                                    tempDoubleValue = 0
                                                    GMax = 0
                                                    GMin = 0

                                                    tempDisplayValue = String.Empty
                                                    ValueFlag = String.Empty

                                                    If Not IGraphValues.LowPressure Is Nothing Then
                                                        tempSplit = IGraphValues.LowPressure.ByteIndex.Split(";")
                                                        tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                        If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                            tempDisplayValue = "0"
                                                            invalidvalueFlag = True
                                                        End If
                                                        ' Low pressure is divided by 10 and made negative
                                                        ' when bit 8 of byte 3 is set.
                                                        tempDvalue = Int("&H" & tempDisplayValue)
                                                        tempDvalue = tempDvalue / 10

                                                        tempDoubleValue = tempDvalue
                                                        If commandBytes.Count >= 3 Then
                                                            If (commandBytes(3) And 8) Then
                                                                tempDoubleValue = -tempDoubleValue
                                                            End If
                                                        End If
                                                        If Not Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(3).UnitSelected Is Nothing Then
                                                            tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("LOWPRESS", tempDoubleValue, Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(3).UnitSelected)
                                                        End If


                                                        If GMaxMinAvg(4).GMax < tempDoubleValue Then
                                                            GMaxMinAvg(4).GMax = tempDoubleValue
                                                        End If
                                                        If GMaxMinAvg(4).GMin = 0 Then
                                                            GMaxMinAvg(4).GMin = tempDoubleValue
                                                        ElseIf GMaxMinAvg(4).GMin > tempDoubleValue Then
                                                            GMaxMinAvg(4).GMin = tempDoubleValue
                                                        End If

                                                        GMaxMinAvg(4).GCurrent = GMaxMinAvg(4).GCurrent + tempDoubleValue
                                                        GMaxMinAvg(4).GIncrementIndex = GMaxMinAvg(4).GIncrementIndex + 1
                                                        GMaxMinAvg(4).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(4).GCurrent) / (GMaxMinAvg(4).GIncrementIndex)))


                                                        graphParametersObj.LowPressure(0) = tempDoubleValue
                                                        graphParametersObj.LowPressure(1) = GMaxMinAvg(4).GMax
                                                        graphParametersObj.LowPressure(2) = GMaxMinAvg(4).GMin
                                                        graphParametersObj.LowPressure(3) = GMaxMinAvg(4).GAvg
                                                        If invalidvalueFlag = True Then
                                                            graphParametersObj.LowPressure(0) = 10000000
                                                            graphParametersObj.LowPressure(1) = 10000000
                                                            graphParametersObj.LowPressure(2) = 10000000
                                                            graphParametersObj.LowPressure(3) = 10000000
                                                            invalidvalueFlag = False
                                                        End If
                                                    End If
                                                    tempDisplayValue = String.Empty
                                                    tempDvalue = 0
                                                    tempSplit = Nothing
                                                    tempDoubleValue = 0
                                                    GMax = 0
                                                    GMin = 0
                                                    ValueFlag = String.Empty
                                                    ActualOxygenDivisor = False
                                                    actualOxygenValue = Nothing
                                                    tempDivisorValue = String.Empty
                                                    ActualOxygenDivisorValue = 0
                                                    If Not IGraphValues.Oxygen Is Nothing Then
                                                        tempSplit = IGraphValues.Oxygen.ByteIndex.Split(";")
                                                        tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                        If bVT305 = True Then
                                                            ActualOxygenDivisor = True
                                                            ' In full breath mode the bVT305 oxygen divisor
                                                            ' comes from the ByteValue of ParameterList position
                                                            ' 22, so that entry must stay at that position.
                                                            actualOxygenValue = Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList(22).ByteValue.Split(";")
                                                            tempDivisorValue = ParseData(commandBytes, actualOxygenValue)

                                                            ActualOxygenDivisorValue = Int("&H" & tempDivisorValue) / 10
                                                        End If

                                                        If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                            tempDisplayValue = "0"
                                                            invalidvalueFlag = True
                                                        End If
                                                        tempDvalue = Int("&H" & tempDisplayValue)
                                                        ' The scaling and sign rules match the continuous
                                                        ' flow oxygen reading above: byte 23 chooses between
                                                        ' 100 and no scaling in frames of at least 30 bytes,
                                                        ' and bit 1 gives the sign.
                                                        If commandBytes.Count >= 30 Then 'VT400 2.00
                                                            If ((commandBytes(23))) Then
                                                                tempDvalue = tempDvalue / 100
                                                            End If
                                                        Else
                                                            tempDvalue = tempDvalue / 10
                                                        End If
                                                        tempDoubleValue = tempDvalue
                                                        If commandBytes.Count >= 3 Then
                                                            If (commandBytes(3) And 1) Then
                                                                tempDoubleValue = -tempDoubleValue
                                                            End If
                                                        End If
                                                        If ActualOxygenDivisor = True Then
                                                            tempDoubleValue = tempDoubleValue * 100 / ActualOxygenDivisorValue
                                                            tempDoubleValue = CDbl(String.Format("{0:0.00}", (tempDoubleValue * 0.1)))
                                                        End If

                                                        If GMaxMinAvg(5).GMax < tempDoubleValue Then
                                                            GMaxMinAvg(5).GMax = tempDoubleValue
                                                        End If
                                                        If GMaxMinAvg(5).GMin = 0 Then
                                                            GMaxMinAvg(5).GMin = tempDoubleValue
                                                        ElseIf GMaxMinAvg(5).GMin > tempDoubleValue Then
                                                            GMaxMinAvg(5).GMin = tempDoubleValue
                                                        End If

                                                        GMaxMinAvg(5).GCurrent = GMaxMinAvg(5).GCurrent + tempDoubleValue
                                                        GMaxMinAvg(5).GIncrementIndex = GMaxMinAvg(5).GIncrementIndex + 1
                                                        GMaxMinAvg(5).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(5).GCurrent) / (GMaxMinAvg(5).GIncrementIndex)))
                                                        graphParametersObj.Oxygen(0) = tempDoubleValue
                                                        graphParametersObj.Oxygen(1) = GMaxMinAvg(5).GMax
                                                        graphParametersObj.Oxygen(2) = GMaxMinAvg(5).GMin
                                                        graphParametersObj.Oxygen(3) = GMaxMinAvg(5).GAvg
                                                        If invalidvalueFlag = True Then
                                                            graphParametersObj.Oxygen(0) = 10000000
                                                            graphParametersObj.Oxygen(1) = 10000000
                                                            graphParametersObj.Oxygen(2) = 10000000
                                                            graphParametersObj.Oxygen(3) = 10000000
                                                            invalidvalueFlag = False

                                                        End If

                                                    End If
                                                    tempDisplayValue = String.Empty
                                                    tempDvalue = 0
                                                    tempSplit = Nothing
                                                    tempDoubleValue = 0
                                                    GMax = 0
                                                    GMin = 0
                                                    ValueFlag = String.Empty
                                                    If Not IGraphValues.Volume Is Nothing Then
                                                        tempSplit = IGraphValues.Volume.ByteIndex.Split(";")
                                                        tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                        If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                            tempDisplayValue = "0"
                                                            invalidvalueFlag = True
                                                        End If
                                                        ' Volume is divided by 10 and made negative when bit
                                                        ' 32 of byte 3 is set.
                                                        tempDvalue = Int("&H" & tempDisplayValue)
                                                        tempDvalue = tempDvalue / 10
                                                        tempDoubleValue = tempDvalue
                                                        If commandBytes.Count >= 3 Then
                                                            If (commandBytes(3) And 32) Then
                                                                tempDoubleValue = -tempDoubleValue
                                                            End If
                                                        End If

                                                        If Not Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(1).UnitSelected Is Nothing Then
                                                            tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("Volume", tempDoubleValue, Me.deviceCommuncationObj.FullBreathObject.ParameterSetting.StandardList(1).UnitSelected)
                                                        End If


                                                        If GMaxMinAvg(6).GMax < tempDoubleValue Then
                                                            GMaxMinAvg(6).GMax = tempDoubleValue
                                                        End If
                                                        If GMaxMinAvg(6).GMin = 0 Then
                                                            GMaxMinAvg(6).GMin = tempDoubleValue
                                                        ElseIf GMaxMinAvg(6).GMin > tempDoubleValue Then
                                                            GMaxMinAvg(6).GMin = tempDoubleValue
                                                        End If

                                                        GMaxMinAvg(6).GCurrent = GMaxMinAvg(6).GCurrent + tempDoubleValue
                                                        GMaxMinAvg(6).GIncrementIndex = GMaxMinAvg(6).GIncrementIndex + 1
                                                        GMaxMinAvg(6).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(6).GCurrent) / (GMaxMinAvg(6).GIncrementIndex)))

                                                        graphParametersObj.Volume(0) = tempDoubleValue
                                                        graphParametersObj.Volume(1) = GMaxMinAvg(6).GMax
                                                        graphParametersObj.Volume(2) = GMaxMinAvg(6).GMin
                                                        graphParametersObj.Volume(3) = GMaxMinAvg(6).GAvg
                                                        ' Position 4 carries the current stacked volume from
                                                        ' the parameter frames, so the graph can draw it
                                                        ' next to the live volume.
                                                        graphParametersObj.Volume(4) = stackedValueCalculated
                                                        If invalidvalueFlag = True Then
                                                            graphParametersObj.Volume(0) = 10000000
                                                            graphParametersObj.Volume(1) = 10000000
                                                            graphParametersObj.Volume(2) = 10000000
                                                            graphParametersObj.Volume(3) = 10000000
                                                            graphParametersObj.Volume(4) = 10000000
                                                            invalidvalueFlag = False

                                                        End If
                                                    End If

                                                    tempDisplayValue = String.Empty
                                                    tempDvalue = 0
                                                    tempSplit = Nothing
                                                    tempDoubleValue = 0

                                                    ' The point is added once, after all six channels
                                                    ' have been written into graphParametersObj.
                                                    graphsValuesListObj.Add(graphParametersObj)

                                                Else
                                                    ' In leak test mode only the channel for the chosen
                                                    ' pressure port is graphed, and the leak rate and
                                                    ' volume lost go into its positions 7 and 8.
                                                    If Me.deviceCommuncationObj.LeakTestObject IsNot Nothing Then '.14

                                                        Dim properties() As Reflection.PropertyInfo = IGraphValues.GetType().GetProperties()
                                                        Dim pressurePort As String = String.Empty

                                                        pressurePort = Me.ReturnPressurePort()
                                                        ' ReturnPressurePort gives the port as text; "0"
                                                        ' graphs high pressure, "1" low pressure and "2"
                                                        ' airway pressure.
                                                        If pressurePort = "0" Then
                                                            tempDvalue = 0
                                                            tempDisplayValue = String.Empty
                                                            tempSplit = Nothing
                                                            tempDoubleValue = 0
                                                            GMax = 0
                                                            GMin = 0
                                                            ValueFlag = String.Empty
                                                            If Not IGraphValues.HighPressure Is Nothing Then
                                                                tempSplit = IGraphValues.HighPressure.ByteIndex.Split(";")
                                                                'VT400 1.14 High Pressure flickering.
                                                                tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                                If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                                    tempDisplayValue = "0"
                                                                    invalidvalueFlag = True
                                                                End If
                                                                tempDvalue = Int("&H" & tempDisplayValue)
                                                                ' High pressure is divided by 100 on bVTMobile and
                                                                ' by 10 otherwise.
                                                                If bVTMobile = True Then
                                                                    tempDvalue = tempDvalue / 100
                                                                Else
                                                                    tempDvalue = tempDvalue / 10
                                                                End If
                                                                tempDoubleValue = tempDvalue
                                                                ' On this path the unit conversion comes before the
                                                                ' sign bit is applied, and it uses the unit of the
                                                                ' first leak entry.
                                                                tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("HIGHPRESS", tempDoubleValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(0).UnitSelected)
                                                                If commandBytes.Count >= 3 Then
                                                                    If (commandBytes(3) And 4) Then
                                                                        tempDoubleValue = -tempDoubleValue
                                                                    End If
                                                                End If
                                                                If GMaxMinAvg(3).GMax < tempDoubleValue Then
                                                                    GMaxMinAvg(3).GMax = tempDoubleValue
                                                                End If
                                                                If GMaxMinAvg(3).GMin = 0 Then
                                                                    GMaxMinAvg(3).GMin = tempDoubleValue
                                                                ElseIf GMaxMinAvg(3).GMin > tempDoubleValue Then
                                                                    GMaxMinAvg(3).GMin = tempDoubleValue
                                                                End If

                                                                GMaxMinAvg(3).GCurrent = GMaxMinAvg(3).GCurrent + tempDoubleValue
                                                                GMaxMinAvg(3).GIncrementIndex = GMaxMinAvg(3).GIncrementIndex + 1
                                                                GMaxMinAvg(3).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(3).GCurrent) / (GMaxMinAvg(3).GIncrementIndex)))

                                                                graphParametersObj.HighPressure(0) = tempDoubleValue
                                                                graphParametersObj.HighPressure(1) = GMaxMinAvg(3).GMax
                                                                graphParametersObj.HighPressure(2) = GMaxMinAvg(3).GMin
                                                                graphParametersObj.HighPressure(3) = GMaxMinAvg(3).GAvg
                                                                ' The leak rate and volume lost are copied as they
                                                                ' were last computed by the leak loop above; an
                                                                ' invalid reading puts 10000000 there instead.
                                                                If invalidvalueFlag = False Then
                                                                    graphParametersObj.HighPressure(7) = CDbl(leakRate)
                                                                    graphParametersObj.HighPressure(8) = CDbl(volumeLost)
                                                                Else

                                                                    graphParametersObj.HighPressure(7) = 10000000
                                                                    graphParametersObj.HighPressure(8) = 10000000

                                                                End If
                                                                If invalidvalueFlag = True Then
                                                                    graphParametersObj.HighPressure(0) = 10000000
                                                                    graphParametersObj.HighPressure(1) = 10000000
                                                                    graphParametersObj.HighPressure(2) = 10000000
                                                                    graphParametersObj.HighPressure(3) = 10000000
                                                                    graphParametersObj.HighPressure(7) = 10000000
                                                                    graphParametersObj.HighPressure(8) = 10000000
                                                                    invalidvalueFlag = False
                                                                End If
                                                            End If
                                                            graphsValuesListObj.Add(graphParametersObj)

                                                        ElseIf pressurePort = "1" Then
                                                            tempDvalue = 0
                                                            tempDisplayValue = String.Empty
                                                            ValueFlag = String.Empty
                                                            tempSplit = Nothing
                                                            tempDoubleValue = 0
                                                            GMax = 0
                                                            GMin = 0

                                                            ' The low pressure port follows the same order as
                                                            ' the high port: divide by 10, convert with the
                                                            ' first leak entry's unit, then apply the bit 8
                                                            ' sign.
                                                            If Not IGraphValues.LowPressure Is Nothing Then
                                                                tempSplit = IGraphValues.LowPressure.ByteIndex.Split(";")
                                                                tempDisplayValue = ParseData(commandBytes, tempSplit)

                                                                If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                                    tempDisplayValue = "0"
                                                                    invalidvalueFlag = True
                                                                End If
                                                                tempDvalue = Int("&H" & tempDisplayValue)
                                                                tempDvalue = tempDvalue / 10

                                                                tempDoubleValue = tempDvalue
                                                                If Not Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(0).UnitSelected Is Nothing Then
                                                                    tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("LOWPRESS", tempDoubleValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(0).UnitSelected)
                                                                End If
                                                                If commandBytes.Count >= 3 Then
                                                                    If (commandBytes(3) And 8) Then
                                                                        tempDoubleValue = -tempDoubleValue
                                                                    End If
                                                                End If

                                                                If GMaxMinAvg(4).GMax < tempDoubleValue Then
                                                                    GMaxMinAvg(4).GMax = tempDoubleValue
                                                                End If
                                                                If GMaxMinAvg(4).GMin = 0 Then
                                                                    GMaxMinAvg(4).GMin = tempDoubleValue
                                                                ElseIf GMaxMinAvg(4).GMin > tempDoubleValue Then
                                                                    GMaxMinAvg(4).GMin = tempDoubleValue
                                                                End If

                                                                GMaxMinAvg(4).GCurrent = GMaxMinAvg(4).GCurrent + tempDoubleValue
                                                                GMaxMinAvg(4).GIncrementIndex = GMaxMinAvg(4).GIncrementIndex + 1
                                                                GMaxMinAvg(4).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(4).GCurrent) / (GMaxMinAvg(4).GIncrementIndex)))

                                                                graphParametersObj.LowPressure(0) = tempDoubleValue
                                                                graphParametersObj.LowPressure(1) = GMaxMinAvg(4).GMax
                                                                graphParametersObj.LowPressure(2) = GMaxMinAvg(4).GMin
                                                                graphParametersObj.LowPressure(3) = GMaxMinAvg(4).GAvg
                                                                If invalidvalueFlag = False Then
                                                                    graphParametersObj.LowPressure(7) = CDbl(leakRate)
                                                                    graphParametersObj.LowPressure(8) = CDbl(volumeLost)
                                                                Else

                                                                    graphParametersObj.LowPressure(7) = 10000000
                                                                    graphParametersObj.LowPressure(8) = 10000000


                                                                End If
                                                                If invalidvalueFlag = True Then

                                                                    graphParametersObj.LowPressure(0) = 10000000
                                                                    graphParametersObj.LowPressure(1) = 10000000
                                                                    graphParametersObj.LowPressure(2) = 10000000
                                                                    graphParametersObj.LowPressure(3) = 10000000
                                                                    graphParametersObj.LowPressure(7) = 10000000
                                                                    graphParametersObj.LowPressure(8) = 10000000
                                                                    invalidvalueFlag = False
                                                                End If
                                                            End If
                                                            graphsValuesListObj.Add(graphParametersObj)

                                                        ElseIf pressurePort = "2" Then
                                                            tempDvalue = 0
                                                            tempSplit = Nothing
                                                            tempDoubleValue = 0
                                                            GMax = 0
                                                            GMin = 0
                                                            tempDisplayValue = String.Empty
                                                            ValueFlag = String.Empty
                                                            ' The airway port divides by 10, converts with the
                                                            ' first leak entry's unit and then applies the bit
                                                            ' 16 sign.
                                                            If Not IGraphValues.AirwayPressure Is Nothing Then
                                                                tempSplit = IGraphValues.AirwayPressure.ByteIndex.Split(";")
                                                                tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                                If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                                    tempDisplayValue = "0"
                                                                    invalidvalueFlag = True
                                                                End If
                                                                tempDvalue = Int("&H" & tempDisplayValue)
                                                                tempDvalue = tempDvalue / 10
                                                                tempDoubleValue = tempDvalue
                                                                If Not Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(0).UnitSelected Is Nothing Then
                                                                    tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("AIRPRESS", tempDoubleValue, Me.deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(0).UnitSelected)
                                                                End If
                                                                If commandBytes.Count >= 3 Then
                                                                    If (commandBytes(3) And 16) Then
                                                                        tempDoubleValue = -tempDoubleValue
                                                                    End If
                                                                End If

                                                                If GMaxMinAvg(2).GMax < tempDoubleValue Then
                                                                    GMaxMinAvg(2).GMax = tempDoubleValue
                                                                End If
                                                                If GMaxMinAvg(2).GMin = 0 Then
                                                                    GMaxMinAvg(2).GMin = tempDoubleValue
                                                                ElseIf GMaxMinAvg(2).GMin > tempDoubleValue Then
                                                                    GMaxMinAvg(2).GMin = tempDoubleValue
                                                                End If

                                                                GMaxMinAvg(2).GCurrent = GMaxMinAvg(2).GCurrent + tempDoubleValue
                                                                GMaxMinAvg(2).GIncrementIndex = GMaxMinAvg(2).GIncrementIndex + 1
                                                                GMaxMinAvg(2).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(2).GCurrent) / (GMaxMinAvg(2).GIncrementIndex)))

                                                                graphParametersObj.AirwayPressure(0) = tempDoubleValue
                                                                graphParametersObj.AirwayPressure(1) = GMaxMinAvg(2).GMax
                                                                graphParametersObj.AirwayPressure(2) = GMaxMinAvg(2).GMin
                                                                graphParametersObj.AirwayPressure(3) = GMaxMinAvg(2).GAvg
                                                                If invalidvalueFlag = False Then
                                                                    graphParametersObj.AirwayPressure(7) = CDbl(leakRate)
                                                                    graphParametersObj.AirwayPressure(8) = CDbl(volumeLost)
                                                                Else

                                                                    graphParametersObj.AirwayPressure(7) = 10000000
                                                                    graphParametersObj.AirwayPressure(8) = 10000000

                                                                End If
                                                                If invalidvalueFlag = True Then

                                                                    graphParametersObj.AirwayPressure(0) = 10000000
                                                                    graphParametersObj.AirwayPressure(1) = 10000000
                                                                    graphParametersObj.AirwayPressure(2) = 10000000
                                                                    graphParametersObj.AirwayPressure(3) = 10000000
                                                                    graphParametersObj.AirwayPressure(7) = 10000000
                                                                    graphParametersObj.AirwayPressure(8) = 10000000
                                                                    invalidvalueFlag = False
                                                                End If
                                                            End If
                                                            graphsValuesListObj.Add(graphParametersObj)
                                                        End If

                                                    Else
                                                        ' In continuous flow mode the flow and oxygen
                                                        ' channels are graphed with the same scaling rules
                                                        ' as the result values above.
                                                        If Me.deviceCommuncationObj.ContinuousFlowTestObject IsNot Nothing Then '.14
                                                            If Not IGraphValues.FLow Is Nothing Then
                                                                tempDisplayValue = String.Empty
                                                                ValueFlag = String.Empty
                                                                tempSplit = IGraphValues.FLow.ByteIndex.Split(";")

                                                                tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                                If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                                    tempDisplayValue = "0"
                                                                    invalidvalueFlag = True
                                                                End If
                                                                tempDvalue = Int("&H" & tempDisplayValue)


                                                                If commandBytes.Count >= 3 Then
                                                                    If (commandBytes(3) And 128) Then
                                                                        tempDoubleValue = tempDvalue / 1000
                                                                        If (commandBytes(3) And 64) Then
                                                                            tempDoubleValue = -tempDoubleValue

                                                                        End If
                                                                    Else
                                                                        tempDoubleValue = tempDvalue / 100
                                                                        If (commandBytes(3) And 64) Then
                                                                            tempDoubleValue = -tempDoubleValue

                                                                        End If
                                                                    End If
                                                                End If

                                                                If Not Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(0).UnitSelected Is Nothing Then
                                                                    tempDoubleValue = unitConverterObj.ValueOfTheParameterConversion("FLOW", tempDoubleValue, Me.deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList(0).UnitSelected)
                                                                End If


                                                                If GMaxMinAvg(1).GMax < tempDoubleValue Then
                                                                    GMaxMinAvg(1).GMax = tempDoubleValue
                                                                End If
                                                                If GMaxMinAvg(1).GMin = 0 Then
                                                                    GMaxMinAvg(1).GMin = tempDoubleValue
                                                                ElseIf GMaxMinAvg(1).GMin > tempDoubleValue Then
                                                                    GMaxMinAvg(1).GMin = tempDoubleValue
                                                                End If

                                                                GMaxMinAvg(1).GCurrent = GMaxMinAvg(1).GCurrent + tempDoubleValue
                                                                GMaxMinAvg(1).GIncrementIndex = GMaxMinAvg(1).GIncrementIndex + 1
                                                                GMaxMinAvg(1).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(1).GCurrent) / (GMaxMinAvg(1).GIncrementIndex)))

                                                                graphParametersObj.Flow(0) = tempDoubleValue
                                                                graphParametersObj.Flow(1) = GMaxMinAvg(1).GMax
                                                                graphParametersObj.Flow(2) = GMaxMinAvg(1).GMin
                                                                graphParametersObj.Flow(3) = GMaxMinAvg(1).GAvg
                                                                If invalidvalueFlag = True Then
                                                                    graphParametersObj.Flow(0) = 10000000
                                                                    graphParametersObj.Flow(1) = 10000000
                                                                    graphParametersObj.Flow(2) = 10000000
                                                                    graphParametersObj.Flow(3) = 10000000
                                                                    invalidvalueFlag = False

                                                                End If
                                                            End If
                                                            tempDvalue = 0
                                                            tempSplit = Nothing
                                                            tempDoubleValue = 0
                                                            GMax = 0
                                                            GMin = 0
                                                            tempDisplayValue = String.Empty
                                                            ActualOxygenDivisor = False
                                                            tempDivisorValue = String.Empty
                                                            ActualOxygenDivisorValue = 0

                                                            ' On bVT305 the oxygen divisor is read through
                                                            ' ParseData with the entries "17" and "18", as in
                                                            ' the continuous flow results.
                                                            Dim NumeratorByte() As String = New String() {"17", "18"}

                                                            If Not IGraphValues.Oxygen Is Nothing Then
                                                                tempSplit = IGraphValues.Oxygen.ByteIndex.Split(";")
                                                                tempDisplayValue = ParseData(commandBytes, tempSplit)


                                                                If bVT305 = True Then
                                                                    ActualOxygenDivisor = True
                                                                    tempDivisorValue = ParseData(commandBytes, NumeratorByte)
                                                                    ActualOxygenDivisorValue = Int("&H" & tempDivisorValue) / 10

                                                                End If

                                                                If tempDisplayValue = String.Empty Or tempDisplayValue = "7FFF" Then
                                                                    tempDisplayValue = "0"
                                                                    invalidvalueFlag = True
                                                                End If
                                                                tempDvalue = Int("&H" & tempDisplayValue)


                                                                If commandBytes.Count >= 30 Then 'VT400 2.00
                                                                    If ((commandBytes(23))) Then
                                                                        tempDvalue = tempDvalue / 100
                                                                    End If
                                                                Else
                                                                    tempDvalue = tempDvalue / 10
                                                                End If
                                                                tempDoubleValue = tempDvalue

                                                                If commandBytes.Count >= 3 Then
                                                                    If (commandBytes(3) And 1) Then
                                                                        tempDoubleValue = -tempDoubleValue

                                                                    End If
                                                                End If
                                                                If ActualOxygenDivisor = True Then
                                                                    tempDoubleValue = tempDoubleValue * 100 / ActualOxygenDivisorValue
                                                                    tempDoubleValue = CDbl(String.Format("{0:0.00}", (tempDoubleValue * 0.1)))
                                                                End If

                                                                If GMaxMinAvg(5).GMax < tempDoubleValue Then
                                                                    GMaxMinAvg(5).GMax = tempDoubleValue
                                                                End If
                                                                If GMaxMinAvg(5).GMin = 0 Then
                                                                    GMaxMinAvg(5).GMin = tempDoubleValue
                                                                ElseIf GMaxMinAvg(5).GMin > tempDoubleValue Then
                                                                    GMaxMinAvg(5).GMin = tempDoubleValue
                                                                End If

                                                                GMaxMinAvg(5).GCurrent = GMaxMinAvg(5).GCurrent + tempDoubleValue
                                                                GMaxMinAvg(5).GIncrementIndex = GMaxMinAvg(5).GIncrementIndex + 1
                                                                GMaxMinAvg(5).GAvg = CDbl(String.Format("{0:0.00}", (GMaxMinAvg(5).GCurrent) / (GMaxMinAvg(5).GIncrementIndex)))

                                                                graphParametersObj.Oxygen(0) = tempDoubleValue
                                                                graphParametersObj.Oxygen(1) = GMaxMinAvg(5).GMax
                                                                graphParametersObj.Oxygen(2) = GMaxMinAvg(5).GMin
                                                                graphParametersObj.Oxygen(3) = GMaxMinAvg(5).GAvg
                                                                If invalidvalueFlag = True Then
                                                                    graphParametersObj.Oxygen(0) = 10000000
                                                                    graphParametersObj.Oxygen(1) = 10000000
                                                                    graphParametersObj.Oxygen(2) = 10000000
                                                                    graphParametersObj.Oxygen(3) = 10000000
                                                                    invalidvalueFlag = False
                                                                End If
                                                                ' The point is added only when the oxygen channel is
                                                                ' configured, so a flow-only setup adds this frame's
                                                                ' point only through the counter step below.
                                                                graphsValuesListObj.Add(graphParametersObj)

                                                            End If
                                                        End If
                                                    End If
                                                End If

                                                ' The counter turns the device's sample count into
                                                ' the time axis value of the graph point. Device
                                                ' restarts and the starting count are handled so
                                                ' that the value keeps rising from near zero.
                                                Dim counterValue As Double
                                                tempSplit = Nothing
                                                tempDisplayValue = String.Empty
                                                ValueFlag = String.Empty
                                                tempSplit = IGraphValues.Counter.ByteIndex.Split(";")

                                                tempDisplayValue = ParseData(commandBytes, tempSplit)
                                                If tempDisplayValue = String.Empty Then
                                                    tempDisplayValue = "0"
                                                End If
                                                counterValue = Int("&H" & tempDisplayValue)

                                                ' A raw count below 2 is taken as the device's
                                                ' counter starting again. The offset is then rebuilt
                                                ' below from the last total.
                                                If counterValue < 2 Then
                                                    PlugInConstants.counterFlag = 1
                                                    PlugInConstants.ConstCounter = 0
                                                End If
                                                ' The first count seen after FirstCounter is set
                                                ' becomes the baseline that is subtracted later, so
                                                ' the graph starts near zero.
                                                If FirstCounter = 1 Then

                                                    firstCounterValue = counterValue
                                                    FirstCounter = 0
                                                Else
                                                    ' Once the raw count drops below 10, the baseline is
                                                    ' no longer subtracted.
                                                    If counterValue < 10 Then
                                                        firstCounterValue = 0
                                                    End If
                                                End If
                                                ' After a restart, the last total becomes the
                                                ' offset. For example, a previous total of 500 and a
                                                ' new raw count of 1 give 501.
                                                If PlugInConstants.counterFlag = 1 Then
                                                    PlugInConstants.ConstCounter = PrevdValue
                                                    PlugInConstants.counterFlag = 0
                                                    firstCounterValue = 0

                                                End If

                                                counterValue = counterValue + PlugInConstants.ConstCounter

                                                ' PrevdValue keeps the total before the baseline is
                                                ' subtracted, so the next restart continues from it.
                                                PrevdValue = counterValue
                                                ' For example, a baseline of 300 and a total of 350
                                                ' give 50.
                                                If firstCounterValue > 0 Then
                                                    counterValue = Math.Abs(counterValue - firstCounterValue)
                                                End If
                                                ' The count is divided by 10 on bVT305 and by 50 on
                                                ' other devices.
                                                If bVT305 = True Then
                                                    PlugInConstants.Devicefrequency = 10
                                                Else
                                                    PlugInConstants.Devicefrequency = 50
                                                End If

                                                ' For example, a count of 250 divided by 50 gives
                                                ' 5.0.
                                                tempDvalue = counterValue / PlugInConstants.Devicefrequency
                                                graphParametersObj.Counter = tempDvalue
                                                ' This adds the same graphParametersObj instance
                                                ' again, after its Counter has been set, so an
                                                ' earlier entry for this frame and this one refer to
                                                ' one object.
                                                graphsValuesListObj.Add(graphParametersObj)
                                                If graphsValuesListObj.Count > 0 Then
                                                    tempCounter += 1
                                                    ' The graph is updated with this frame's point and
                                                    ' the three status flags from byte 4. tempCounter
                                                    ' counts these updates.
                                                    UpdateGraphParameters(graphParametersObj, breathDetect, flowzero, calibration)
                                                End If
                                            End If
                                        End If
                                    End If
                                    ' The frame's results are copied by KeyName into the default
                                    ' results and into the selected parameters. The inner copy
                                    ' runs only for each default entry, so the selected list is
                                    ' refreshed only when the default list is not empty.
                                    For defaultTestGuideResult As Integer = 0 To defaultTestGuideResultListObj.Count - 1
                                        For testGuideResults As Integer = 0 To testGuideResultsListObj.Count - 1
                                            If defaultTestGuideResultListObj(defaultTestGuideResult).KeyName = testGuideResultsListObj(testGuideResults).KeyName Then
                                                defaultTestGuideResultListObj(defaultTestGuideResult).Current = testGuideResultsListObj(testGuideResults).Current
                                                defaultTestGuideResultListObj(defaultTestGuideResult).Max = testGuideResultsListObj(testGuideResults).Max
                                                defaultTestGuideResultListObj(defaultTestGuideResult).Min = testGuideResultsListObj(testGuideResults).Min
                                                defaultTestGuideResultListObj(defaultTestGuideResult).Average = testGuideResultsListObj(testGuideResults).Average
                                            End If
                                        Next

                                        ' Entries with no result in this frame keep their previous
                                        ' figures.
                                        For iIndex As Integer = 0 To totalParametersselected.Count - 1 Step 1
                                            For jIndex As Integer = 0 To testGuideResultsListObj.Count - 1 Step 1
                                                If totalParametersselected(iIndex).KeyName = testGuideResultsListObj(jIndex).KeyName Then
                                                    totalParametersselected(iIndex).Current = testGuideResultsListObj(jIndex).Current
                                                    totalParametersselected(iIndex).Max = testGuideResultsListObj(jIndex).Max
                                                    totalParametersselected(iIndex).Min = testGuideResultsListObj(jIndex).Min
                                                    totalParametersselected(iIndex).Average = testGuideResultsListObj(jIndex).Average
                                                End If
                                            Next
                                        Next
                                    Next
                                    ' The display timer is started once, either after the first
                                    ' parameter frame or in a mode without a full breath object.
                                    ' mfTempFlag keeps it from being restarted.
                                    If PlugInConstants.StartUpdating = True Or Me.deviceCommuncationObj.FullBreathObject Is Nothing Then

                                        If mfTempFlag = False Then
                                            mfTempFlag = True
                                            ' The interval is set to 1 so that the first tick
                                            ' follows almost at once.
                                            tmrData.Interval = 1
                                            tmrData.Enabled = True
                                            Debug.Print("Timer Started")
                                            tmrData.Start()
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            ' Reached only when the Try block completes, which marks the end of the parsing work.
            PlugInConstants.flag = 0
        Catch ex As GasFlowAnalyzerException
            ' The log entry holds the message key, the local time and the stack trace. The
            ' exception is then rethrown to the caller.
            LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

#End Region
End Class
