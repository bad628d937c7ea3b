' Gathers helpers of the device configuration class: reading the selected pressure port from
' preferences, running min/max tracking, limit arithmetic, checksum checks on received frames,
' error logging, and the serial and timer handlers. Received serial bytes take two routes.
' GetDeviceData polls commPortObj and hands each whole read to ParameterValues. The DataReceived
' handler on EventCommObj appends bytes to RefStByteList and writes acknowledgement bytes back.
' The timer tick pushes the collected test guide and trend results out, and OnStop clears the
' shared flags, counter and timer so a later run starts from a reset state.
Imports PlugInBO
Imports PlugInDTO
Imports Common
Imports System.IO.Ports
Imports System.Text
Imports System.Globalization
Imports System.Threading
Imports System.Runtime.InteropServices
Imports AnsurTypeLib

Partial Public Class DeviceConfiguration

#Region "Objects"

#End Region


    ''' <summary>
    ''' Reads the pressure port from the VT305 settings when bVT305 is True, else from the VTPlus
    ''' settings. Only the values "0", "1" and "2" are passed through; any other setting, including
    ''' Nothing, yields an empty string.
    ''' </summary>
    Public Function ReturnPressurePort() As String

        Dim pressurePort As String = String.Empty

        If bVT305 = True Then
            If deviceCommuncationObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = "0" Then
                pressurePort = "0"
            ElseIf deviceCommuncationObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = "1" Then
                pressurePort = "1"
            ElseIf deviceCommuncationObj.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = "2" Then
                pressurePort = "2"
            End If
        Else
            If deviceCommuncationObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = "0" Then
                pressurePort = "0"
            ElseIf deviceCommuncationObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = "1" Then
                pressurePort = "1"
            ElseIf deviceCommuncationObj.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = "2" Then
                pressurePort = "2"
            End If
        End If
        Return pressurePort
    End Function
    ''' <summary>
    ''' Represents the method that handles Datagrid Event Handler
    ''' </summary>
    ''' <remarks></remarks>
    Public Delegate Sub DatagridEventHandler(ByVal objTestGuideResultsList As List(Of TestGuideResults), ByVal objtotal As List(Of TestGuideResults), ByVal startTest As Double, ByVal endTest As Double)


    ''' <summary>
    ''' Event handler to get graph values
    ''' </summary>
    ''' <remarks></remarks>
    Public Delegate Sub GraphValuesEventHandler(ByVal graphsValuesObj As GraphParameters, ByVal brdetect As Boolean, ByVal fzero As Boolean, ByVal calibrate As Boolean)
    Public Delegate Sub updateTrendValEventHandler(ByVal objTestGuideResultsList As List(Of TestGuideResults), ByVal IERatioValue As Double, ByVal stackedVolumeCalculated As Double)

    ''' <summary>
    ''' Event Handler to Get Test Guide Default Values
    ''' </summary>
    ''' <remarks></remarks>
    Public Delegate Sub GetDefaultTestGuideValuesEventHandler()

    ''' <summary>
    ''' Represents the method that handles Set Tool bar status
    ''' </summary>
    ''' <remarks></remarks>
    Public Delegate Sub SetToolBarStatusEventHandler()

    ''' <summary>
    ''' types of messages
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum MessageType
        Incoming
        Outgoing
        Normal
        Warning
        [Error]
    End Enum


    ''' <summary>
    ''' This Function is for detecting max,min and avg for Trending parameters.
    ''' </summary>
    ''' <param name="dValue"></param>
    ''' <param name="dMaximum"></param>
    ''' <param name="dMinimum"></param>
    ''' <returns>return the Average of the Maximum and Minimum values.</returns>
    ''' <remarks></remarks>
    Public Function MinMaxAvg(ByVal dValue As Double, ByRef dMaximum As Double, ByRef dMinimum As Double) As Double
        ' Because the tests are >= and <=, a value equal to a bound still updates it. The bounds
        ' are ByRef, so the caller's variables change. The result is the midpoint of the bounds,
        ' not the mean of all values: with max 10, min 2 and value 12, max becomes 12 and 7 is
        ' returned.
        If dValue >= dMaximum Then
            dMaximum = dValue
        End If
        If dValue <= dMinimum Then
            dMinimum = dValue
        End If
        Return (dMaximum + dMinimum) / 2
    End Function


    ''' <summary>
    ''' Logs the error messages of this class.
    ''' </summary>
    ''' <param name="text">The Custom log text.</param>
    ''' <param name="exception">The exception occured.</param>
    ''' <remarks></remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String)
        ' Writes the caller's text, the current time in the current culture and the exception text
        ' on separate lines as one error entry. If logging itself throws, the stack trace goes to
        ' Trace and the exception is rethrown to the caller.
        Try
            Dim errorMessage As New StringBuilder()
            errorMessage.AppendLine(text)
            errorMessage.AppendLine(DateTime.Now.ToString(CultureInfo.CurrentCulture))
            errorMessage.AppendLine(exception)
            LogClass.LogMessages(Me, errorMessage.ToString(), EnumMessageType.Error)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    Public Sub CalculateLimitValue(ByRef limitValue As Double, ByVal selectedOperand As String, ByVal settingValue As Double)
        ' An operand other than the three handled leaves limitValue unchanged, as "y" does. For
        ' "x+y", limit 5 and setting 20 give 25. For "x+x*y%" the result is built from
        ' settingValue, with limitValue as the percentage: setting 20 and limit 10 give 20 +
        ' 200/100 = 22.
        If selectedOperand = "x+y" Then
            limitValue = limitValue + settingValue
        ElseIf selectedOperand = "y" Then
            limitValue = limitValue
        ElseIf selectedOperand = "x+x*y%" Then
            limitValue = settingValue + ((settingValue * limitValue) / 100)
        End If
    End Sub

    Public Sub GetDeviceData()
        ' Runs only while StopCheck is True, and comReadstatus is True only for the duration of
        ' the read.
        If StopCheck Then
            comReadstatus = True
            Dim intReadIndex As Integer = 0
            Dim receivedBytes = New List(Of Byte)()
            Dim byteReadValues As Byte()
            ' Reads exactly the count BytesToRead reports at this moment; bytes arriving later
            ' wait for the next call, and nothing is passed on when the buffer is empty.
            intReadIndex = commPortObj.BytesToRead
            If intReadIndex > 0 Then
                byteReadValues = New Byte(intReadIndex - 1) {}
                commPortObj.Read(byteReadValues, 0, intReadIndex)
                receivedBytes.AddRange(byteReadValues)
                ParameterValues(receivedBytes)
            End If
            comReadstatus = False
        End If
    End Sub



    Public Function GetCheckSum(ByVal Bytelistvalidate As List(Of Byte)) As Boolean
        Try
            Dim strChecksum As String = String.Empty
            Dim intchecksum As Integer = 0
            Dim strdatachecksum As String = String.Empty
            Dim i As Integer
            ' Sums every byte except the last two, which hold the checksum byte and the
            ' terminator.
            For i = 0 To Bytelistvalidate.Count - 3
                intchecksum = intchecksum + Bytelistvalidate(i)
            Next i
            strChecksum = Hex(intchecksum)

            ' A three-digit hex sum is cut to its last two digits: a sum of 0x1A3 gives "A3". That
            ' must equal the second-to-last byte in hex, and the last byte must be 13 (carriage
            ' return).
            If strChecksum.Length = 3 Then
                strChecksum = strChecksum.Substring(strChecksum.Length - 2, strChecksum.Length - 1)
            End If

            ' A single-digit hex byte such as 0x0A is padded to "0A" to match the two-digit form
            ' of the sum.
            strdatachecksum = Hex(Bytelistvalidate(Bytelistvalidate.Count - 2))
            If (strdatachecksum.Length = 1) Then
                strdatachecksum = "0" + strdatachecksum
            End If
            If strChecksum = strdatachecksum And Bytelistvalidate(Bytelistvalidate.Count - 1) = 13 Then
                Return True
            Else
                Return False
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Function


    ''' <summary>
    ''' Timer Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tmrData_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrData.Tick
        ' The timer is disabled first, so each tick runs once until something enables the timer
        ' again.
        tmrData.Enabled = False
        'disable timer
        If defaultTestGuideResultListObj IsNot Nothing And 0 <> Count Then
            UpdateTestGuide(defaultTestGuideResultListObj, totalParametersselected, actualPressureFirstValue, Me.endPressure)
            ' to update the trending parameter
            UpdateTrendData(defaultTestGuideResultListObj, IERatioValue, stackedValueCalculated)
        End If


        Count = 1
        mfTempFlag = False
    End Sub

    ''' <summary>
    ''' Common on stop method
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub OnStop()
        ' Setting EventCommObj to Nothing also detaches this class's DataReceived handler, since
        ' it is bound through Handles. The remaining steps stop plotting and global updating,
        ' clear the min/max holder and previous value, stop the timer and zero Count.
        If Not EventCommObj Is Nothing Then EventCommObj = Nothing
        startplotting = False
        PlugInConstants.StartUpdating = False
        MaxMinAvg = Nothing
        tmrData.Enabled = False
        tmrData.Stop()
        mfTempFlag = False
        PrevdValue = 0
        Count = 0
    End Sub

    ''' <summary>
    ''' SerialPort raises this event on a secondary thread, so it runs alongside the timer and any
    ''' GetDeviceData call.
    ''' </summary>
    Private Sub EventCommObj_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles EventCommObj.DataReceived

        ' Any exception inside is caught and discarded, so a failed read or write ends the handler
        ' without reaching the caller.
        Try
            ' Returns at once if the port was closed between the event being queued and this
            ' handler running.
            If EventCommObj.IsOpen = False Then
                Exit Sub
            End If
            Dim ncount As Long

            ' The count is kept in the shared PlugInConstants.nbytes, and bytes are stored only
            ' while PlugInConstants.mfStartReceivingData is True.
            PlugInConstants.nbytes = EventCommObj.BytesToRead
            If PlugInConstants.nbytes > 0 And PlugInConstants.mfStartReceivingData = True Then
                Dim bytItem() As Byte

                bytItem = New Byte(PlugInConstants.nbytes - 1) {}
                EventCommObj.Read(bytItem, 0, PlugInConstants.nbytes)
                Dim i As Integer

                ' nbytes is lowered to the last index, so the loop from 0 to nbytes copies every
                ' byte read; both branches append the whole read to RefStByteList.
                PlugInConstants.nbytes = PlugInConstants.nbytes - 1
                If PlugInConstants.nbytes > 31 Then
                    RefStByteList.AddRange(bytItem)
                Else
                    For i = 0 To PlugInConstants.nbytes
                        RefStByteList.Add(bytItem(i))
                    Next i
                End If

                ' Each stored read is answered by writing bytes of mbAckData back on the same
                ' port.
                If ncount < 17 Then
                    EventCommObj.Write(mbAckData, 0, ncount + 1)
                Else
                    EventCommObj.Write(mbAckData, 0, mbAckData.Length)
                End If
            Else
                Dim bytItem() As Byte
                bytItem = New Byte(PlugInConstants.nbytes - 1) {}
                EventCommObj.Read(ComBuffer, 0, PlugInConstants.nbytes)
                RefStByteList.AddRange(bytItem)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class

''' <summary>
''' Data Structures
''' </summary>
''' <remarks></remarks>
Friend Structure DMaXMin
    ''' <summary>
    ''' Plain value fields with no behaviour; as a Structure, assigning it copies the fields, so
    ''' changing a copy leaves the stored value unchanged.
    ''' </summary>
    Dim Max As Double
    Dim Min As Double
    Dim Avg As Double
    Dim Current As Double
    Dim IncrementIndex As Double
End Structure

Friend Structure GMaxmin
    Dim GMax As Double
    Dim GMin As Double
    Dim GAvg As Double
    Dim GCurrent As Double
    Dim GIncrementIndex As Double
End Structure
