' Opens the user's serial port and sends staged batches of device commands through
' deviceConfigurationObject, for three purposes: zeroing, gas settings and an ISDP sequence. Each
' method copies framing values, port parameters, timeouts and version numbers from
' IBEDeviceSettings into class fields and opens the port. If the port is open, it loops over step
' indices, asks a builder (GetZeroingCommand, GetGasSettingsCommand or GetCommand) for that step's
' commands and writes them one at a time. After each write, deviceConfigurationObject.check and
' CommandTypeCheck decide whether to go on. A failed PING clears SelectComCheck, any other failure
' sets errormsg, and both return at once; a full run sets mfStartReceivingData.
Imports PlugInBO
Imports System.Threading
Imports System.IO
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports PlugInDTO
Imports Common
Imports ansurCore
Imports Ansur
Imports System.Globalization
Imports System.Reflection
Imports System.IO.Ports
Imports System.Data
Imports System.Windows
Imports System.Windows.Forms

Partial Public Class DeviceCommunication

  ''' <summary>
  ''' Runs the zeroing steps: 0 to 4 normally, or 0 to 6 once IsManualZeroStarted is set. It then
  ''' calls EndRemote unless isRunning is True. configDataObj is handed unchanged to every WriteData
  ''' call.
  ''' </summary>
  Public Sub OpenDataforZeroingLink(configDataObj As Object, SelectedPortName As String, isRunning As Boolean)
    'open com port
    Dim blnDeviceCheck As Boolean = True
    Dim strDeviceType As String = "VTPlus"

    Try
      ' An empty or Nothing port name skips everything: no port is opened, no flag changes and no
      ' event is raised.
      If Not String.IsNullOrEmpty(SelectedPortName) Then
        'Create an object of the port selected by the user and open port
        intCommandStart = IBEDeviceSettings.SerialPortSettings.PortSettings.StartString
        intCarriageReturn = IBEDeviceSettings.SerialPortSettings.PortSettings.CarriageReturn
        intParameterStart = IBEDeviceSettings.SerialPortSettings.PortSettings.ParameterString
        intStatusStart = IBEDeviceSettings.SerialPortSettings.PortSettings.StatusString
        intSignalString = IBEDeviceSettings.SerialPortSettings.PortSettings.SignalString

        BaudRate = CStr(IBEDeviceSettings.SerialPortSettings.BaudRate)
        Parity = CType(IBEDeviceSettings.SerialPortSettings.Parity, System.IO.Ports.Parity)
        DataBits = CInt(IBEDeviceSettings.SerialPortSettings.DataBits)
        StopBits = CType(IBEDeviceSettings.SerialPortSettings.StopBits, System.IO.Ports.StopBits)
        ' Removing the dots turns a version string into a number, for example "3.1.2" becomes 312.
        ' Convert.ToInt16 throws if the result is not numeric or exceeds 32767, and the generic
        ' Catch below logs it.
        VTPlusVersionno = Convert.ToInt16(IBEDeviceSettings.vTPlusVersion.version.Replace(".", ""))
        VTMobileVersionno = Convert.ToInt16(IBEDeviceSettings.vTMobile.version.Replace(".", ""))
        VT305Versionno = 31204
        commandObject = IBEDeviceSettings
        strReadTimeOut = IBEDeviceSettings.SerialPortSettings.PortSettings.ReadTimeout
        strWriteTimeOut = IBEDeviceSettings.SerialPortSettings.PortSettings.WriteTimeout

        ' OpenPort returns nothing, so success is judged afterwards by commPortObj.IsOpen.
        deviceConfigurationObject.OpenPort(SelectedPortName, BaudRate, Parity, DataBits, StopBits, strReadTimeOut, strWriteTimeOut)

        If deviceConfigurationObject.commPortObj.IsOpen() Then
          'Get the write command delay from the SDD file
          Dim writeCommandDelay As Integer = IBEDeviceSettings.SerialPortSettings.PortSettings.WriteCommandDelay

          Dim deviceSettings = New DeviceSettings()
          Dim properties As System.Reflection.PropertyInfo() = deviceSettings.[GetType]().GetProperties()
          Dim nLoop As Integer
          Dim sp = 0
          ' With nLoop 4 the For runs five steps (0..4); with nLoop 6 it runs seven (0..6).
          If Not IsManualZeroStarted Then
            nLoop = 4
          Else
            nLoop = 6
          End If
          For i As Integer = 0 To nLoop
            sp = 0
            ' Steps 0 to 5 pass through this Do once and leave by Exit Do below; only step 6
            ' repeats.
            Do
              ' Get the zeroing commands for the selected device from the SDD file
              Dim commandList = GetZeroingCommand(IBEDeviceSettings, i, DeviceConfiguration.bVTMobile, DeviceConfiguration.bVT305, isRunning)
              ' An empty list writes nothing, but the pass still goes through the signal counting
              ' below.
              If commandList.Count <> 0 Then
                For count As Integer = 0 To commandList.Count - 1
                  ' retryCount is reset before every write so retries used by one command do not
                  ' count against the next.
                  deviceConfigurationObject.retryCount = 0
                  deviceConfigurationObject.WriteData(commandList(count), writeCommandDelay, Me.iWriteTimeOut, configDataObj, intCommandStart, intCarriageReturn, intParameterStart, intStatusStart, intSignalString, bDeviceCheck, CommandType, Me.defaultresultobj, CStr(VTPlusVersionno), CStr(VTMobileVersionno), CStr(VT305Versionno))
                  ' VB's And evaluates both sides. Either failure branch returns immediately, so
                  ' EndRemote is skipped and mfStartReceivingData is left unchanged.
                  If deviceConfigurationObject.CommandTypeCheck = "PING" And (Not (deviceConfigurationObject.check)) Then

                    SelectComCheck = False
                    Exit Sub
                  Else
                    If (Not (deviceConfigurationObject.check)) Then
                      errormsg = True
                      Exit Sub
                    End If

                    If deviceConfigurationObject.check Then
                      SelectComCheck = True
                    End If

                  End If
                Next
              End If
              ' Trace for step 6 with the signal initially unset: pass 1 sets it to "b" and
              ' sleeps. Passes 2 to 7 raise sp from 1 to 6, and at 6 the signal is cleared and
              ' Exit For ends the step loop. The step-6 commands are therefore written seven
              ' times, about one second apart.
              If ManualZeroSignal = "b" Then
                sp = sp + 1
                If sp = 6 Then
                  ManualZeroSignal = Nothing
                  Exit For
                End If
              End If
              ' The one-second sleep paces the repeated step-6 writes; every other step leaves the
              ' Do after a single pass.
              If i = 6 Then
                ManualZeroSignal = "b"
                Thread.Sleep(1000)
              Else
                Exit Do
              End If
            Loop
          Next
          ' When a test is running, remote mode is left in place; otherwise EndRemote runs once
          ' the sequence is done.
          If isRunning = False Then
            EndRemote()
          End If

          ' Reached only if every write succeeded or the loop ended through the step-6 counter.
          PlugInConstants.mfStartReceivingData = True
        Else
          ' A port that did not open raises the toolbar event and clears SelectComCheck without
          ' throwing.
          RaiseEvent SetToolBarStatusCommObj()
          SelectComCheck = False
          Exit Sub

        End If

      End If
    Catch gex As GasFlowAnalyzerException
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & gex.StackTrace, EnumMessageType.Warning)
      ' Each Catch writes the same log text with the stack trace and rethrows with Throw, which
      ' keeps the original stack for the caller.
      Throw
    Catch ce As System.Runtime.InteropServices.COMException
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & ce.StackTrace, EnumMessageType.Warning)
      Throw
    Catch ex As Exception
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, EnumMessageType.Warning)
      Throw
    End Try
  End Sub

  ''' <summary>
  ''' Sends seven gas-settings steps (0..6), writing each step's command list once. When not
  ''' running, it then ends remote mode and stops the test.
  ''' </summary>
  Public Sub OpenDataforGasSettings(configDataObj As Object, SelectedPortName As String, isRunning As Boolean)
    'open com port
    Dim blnDeviceCheck As Boolean = True
    Dim strDeviceType As String = "VTPlus"
    Try
      If Not String.IsNullOrEmpty(SelectedPortName) Then
        intCommandStart = IBEDeviceSettings.SerialPortSettings.PortSettings.StartString
        intCarriageReturn = IBEDeviceSettings.SerialPortSettings.PortSettings.CarriageReturn
        intParameterStart = IBEDeviceSettings.SerialPortSettings.PortSettings.ParameterString
        intStatusStart = IBEDeviceSettings.SerialPortSettings.PortSettings.StatusString
        intSignalString = IBEDeviceSettings.SerialPortSettings.PortSettings.SignalString

        BaudRate = CStr(IBEDeviceSettings.SerialPortSettings.BaudRate)
        Parity = CType(IBEDeviceSettings.SerialPortSettings.Parity, System.IO.Ports.Parity)
        DataBits = CInt(IBEDeviceSettings.SerialPortSettings.DataBits)
        StopBits = CType(IBEDeviceSettings.SerialPortSettings.StopBits, System.IO.Ports.StopBits)
        VTPlusVersionno = Convert.ToInt16(IBEDeviceSettings.vTPlusVersion.version.Replace(".", ""))
        VTMobileVersionno = Convert.ToInt16(IBEDeviceSettings.vTMobile.version.Replace(".", ""))
        commandObject = IBEDeviceSettings
        strReadTimeOut = IBEDeviceSettings.SerialPortSettings.PortSettings.ReadTimeout
        strWriteTimeOut = IBEDeviceSettings.SerialPortSettings.PortSettings.WriteTimeout
        deviceConfigurationObject.OpenPort(SelectedPortName, BaudRate, Parity, DataBits, StopBits, strReadTimeOut, strWriteTimeOut)

        ' NumberofRetry is a string, and an empty value falls back to 4 retries. MaxRetry is set
        ' before any write, so every write in this sequence uses it. The zeroing method does not
        ' set it, so zeroing runs with whatever value was last stored.
        If IBEDeviceSettings.SerialPortSettings.PortSettings.NumberofRetry.Length <> 0 Then
          PlugInConstants.MaxRetry = Convert.ToInt32(IBEDeviceSettings.SerialPortSettings.PortSettings.NumberofRetry)
        Else
          PlugInConstants.MaxRetry = 4
        End If

        If deviceConfigurationObject.commPortObj.IsOpen() Then
          'Get the write command delay from the SDD file
          Dim writeCommandDelay As Integer = IBEDeviceSettings.SerialPortSettings.PortSettings.WriteCommandDelay

          Dim deviceSettings = New DeviceSettings()
          Dim properties As System.Reflection.PropertyInfo() = deviceSettings.GetType().GetProperties()
          ' The step count here is fixed and does not depend on IsManualZeroStarted.
          Dim nLoop As Integer = 6
          Dim sp = 0


          For i As Integer = 0 To nLoop
            sp = 0


            ' Set to True before each step's list is built and not cleared in this method, so it
            ' is still True afterwards.
            PlugInConstants.SetGasSettingsFlag = True

            ' There is no inner Do here, so each step's list is built and written exactly once,
            ' with no repeat or pause.
            Dim commandList = GetGasSettingsCommand(IBEDeviceSettings, i, DeviceConfiguration.bVTMobile, DeviceConfiguration.bVT305, isRunning)
            If commandList.Count <> 0 Then
              For count As Integer = 0 To commandList.Count - 1
                deviceConfigurationObject.retryCount = 0

                deviceConfigurationObject.WriteData(commandList(count), writeCommandDelay, Me.iWriteTimeOut, configDataObj, intCommandStart, intCarriageReturn, intParameterStart, intStatusStart, intSignalString, bDeviceCheck, CommandType, Me.defaultresultobj, CStr(VTPlusVersionno), CStr(VTMobileVersionno), CStr(VT305Versionno))
                ' The same stop rules as zeroing apply: a failed PING clears SelectComCheck, any
                ' other failure sets errormsg, and both return before EndRemote and StopTest.
                If deviceConfigurationObject.CommandTypeCheck = "PING" And (Not (deviceConfigurationObject.check)) Then
                  SelectComCheck = False
                  Exit Sub
                Else

                  If (Not (deviceConfigurationObject.check)) Then
                    errormsg = True
                    Exit Sub
                  End If


                  If deviceConfigurationObject.check Then SelectComCheck = True

                End If
              Next
            End If
          Next
          ' EndRemote runs before StopTest, and both run only when isRunning is False.
          If isRunning = False Then
            EndRemote()
            StopTest()
          End If

          PlugInConstants.mfStartReceivingData = True
        Else
          ' Unlike the other two methods, this path also shows a translated error dialog besides
          ' raising the toolbar event.
          RaiseEvent SetToolBarStatusCommObj()
          SelectComCheck = False
          MessageBox.Show(gtranslateobj.Translate("VTPlus", "20966::Error while communicating to the device."),
                          gtranslateobj.Translate("VTPlus", "20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK,
                          MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
          Exit Sub
        End If

      End If
    Catch gex As GasFlowAnalyzerException
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & gex.StackTrace, EnumMessageType.Warning)
      Throw
    Catch ce As System.Runtime.InteropServices.COMException
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & ce.StackTrace, EnumMessageType.Warning)
      Throw
    Catch ex As Exception
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, EnumMessageType.Warning)
      Throw
    End Try
  End Sub

  ''' <summary>
  ''' Sends the ISDP command sequence. The number of steps comes from the public properties of
  ''' DeviceSettings, and one step may be sent twice for the serial number. If the final command
  ''' type is "SerialMode" and succeeded, it raises GetDeviceData.
  ''' </summary>
  Public Sub OpenDataLink(configDataObj As Object, SelectedPortName As String)

    Dim blnDeviceCheck As Boolean = True
    Dim strDeviceType As String = "VTPlus"
    Try
      If Not String.IsNullOrEmpty(SelectedPortName) Then
        intCommandStart = IBEDeviceSettings.SerialPortSettings.PortSettings.StartString
        intCarriageReturn = IBEDeviceSettings.SerialPortSettings.PortSettings.CarriageReturn
        intParameterStart = IBEDeviceSettings.SerialPortSettings.PortSettings.ParameterString
        intStatusStart = IBEDeviceSettings.SerialPortSettings.PortSettings.StatusString
        intSignalString = IBEDeviceSettings.SerialPortSettings.PortSettings.SignalString

        BaudRate = CStr(IBEDeviceSettings.SerialPortSettings.BaudRate)
        Parity = CType(IBEDeviceSettings.SerialPortSettings.Parity, System.IO.Ports.Parity)
        DataBits = CInt(IBEDeviceSettings.SerialPortSettings.DataBits)
        StopBits = CType(IBEDeviceSettings.SerialPortSettings.StopBits, System.IO.Ports.StopBits)
        VTPlusVersionno = Convert.ToInt16(IBEDeviceSettings.vTPlusVersion.version.Replace(".", ""))
        VTMobileVersionno = Convert.ToInt16(IBEDeviceSettings.vTMobile.version.Replace(".", ""))
        VT305Versionno = 31204

        commandObject = IBEDeviceSettings
        strReadTimeOut = IBEDeviceSettings.SerialPortSettings.PortSettings.ReadTimeout
        strWriteTimeOut = IBEDeviceSettings.SerialPortSettings.PortSettings.WriteTimeout

        deviceConfigurationObject.OpenPort(SelectedPortName, BaudRate, Parity, DataBits, StopBits, strReadTimeOut, strWriteTimeOut)

        ' Same retry rule as the gas-settings path: an empty string gives 4, and a non-numeric
        ' value throws and is logged.
        If IBEDeviceSettings.SerialPortSettings.PortSettings.NumberofRetry.Length <> 0 Then
          PlugInConstants.MaxRetry = Convert.ToInt32(IBEDeviceSettings.SerialPortSettings.PortSettings.NumberofRetry)
        Else
          Common.PlugInConstants.MaxRetry = 4
        End If


        If deviceConfigurationObject.commPortObj.IsOpen() Then
          'Get the write command delay from the SDD file
          Dim writeCommandDelay As Integer = IBEDeviceSettings.SerialPortSettings.PortSettings.WriteCommandDelay

          Dim deviceSettings = New DeviceSettings()
          Dim properties As System.Reflection.PropertyInfo() = deviceSettings.[GetType]().GetProperties()

          ' The last index is the property count minus 3. For example, 20 properties on
          ' DeviceSettings give steps 0..17, so adding or removing a property changes how many
          ' steps are sent. With fewer than 3 properties, no steps run.
          For i As Integer = 0 To properties.Length - 3
            ' Runs once per step because of the Exit Do at the bottom; Continue Do restarts it to
            ' rebuild and resend the same step's list.
            Do
              '  Get the ISDP commands for the selected device based on the response values
              Dim commandList = GetCommand(IBEDeviceSettings, i, DeviceConfiguration.bVTMobile, DeviceConfiguration.bVT305)
              If commandList.Count <> 0 Then
                For count As Integer = 0 To commandList.Count - 1
                  deviceConfigurationObject.retryCount = 0
                  deviceConfigurationObject.WriteData(commandList(count), writeCommandDelay, Me.iWriteTimeOut, configDataObj, intCommandStart, intCarriageReturn, intParameterStart, intStatusStart, intSignalString, bDeviceCheck, CommandType, Me.defaultresultobj, CStr(VTPlusVersionno), CStr(VTMobileVersionno), CStr(VT305Versionno))
                  If deviceConfigurationObject.CommandTypeCheck = "PING" And (Not (deviceConfigurationObject.check)) Then
                    SelectComCheck = False
                    Exit Sub
                  Else
                    If (Not (deviceConfigurationObject.check)) Then
                      errormsg = True
                      Exit Sub
                    End If


                    If deviceConfigurationObject.check Then
                      SelectComCheck = True

                    End If


                    ' Trace with scount 0: the first successful SerialNumber write raises scount
                    ' to 1 and restarts the step, abandoning any remaining commands in that pass.
                    ' The second time, 1 < 1 is false, so the step is not repeated again. scount
                    ' is shared in PlugInConstants and not reset here, so a later call does not
                    ' repeat at all.
                    If deviceConfigurationObject.CommandTypeCheck = "SerialNumber" And PlugInConstants.scount < 1 Then
                      PlugInConstants.scount = PlugInConstants.scount + 1
                      Continue Do
                    Else
                      ' Exit Do leaves both the For and the Do, so at step 17 no commands after
                      ' the first one reaching this branch are written.
                      If i = 17 Then
                        Exit Do
                      End If
                    End If

                  End If
                Next
              End If
              ' Reached after the list is exhausted (or empty), ending the step unless Continue Do
              ' restarted it.
              Exit Do
            Loop
          Next
          PlugInConstants.mfStartReceivingData = True
          ' check holds the result of the last write performed. Because failures return early, it
          ' is True here whenever any command was written.
          If CommandType = "SerialMode" And deviceConfigurationObject.check = True Then
            RaiseEvent GetDeviceData(deviceConfigurationObject)
          End If
        Else
          ' A port that did not open raises the toolbar event and clears SelectComCheck without
          ' throwing or showing a dialog.
          RaiseEvent SetToolBarStatusCommObj()
          SelectComCheck = False
          Exit Sub

        End If

      End If
    Catch gex As GasFlowAnalyzerException
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & gex.StackTrace, EnumMessageType.Warning)
      Throw
    Catch ce As System.Runtime.InteropServices.COMException
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & ce.StackTrace, EnumMessageType.Warning)
      Throw
    Catch ex As Exception
      'Log Exception
      LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, EnumMessageType.Warning)
      Throw
    End Try
  End Sub
End Class
