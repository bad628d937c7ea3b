' These methods fill the custom setup view's pressure port and zeroing mode choice lists from the
' ventilator test preferences. For each device they read the option list and its stored SetValue.
' They pass every option to a view loader as a pair of ID and translated name, flagged True when
' the ID matches SetValue so the view can mark it as chosen. Preference must be populated before
' either method runs. Any failure is logged with its stack trace and rethrown to the caller.
Imports PlugInDTO
Imports PlugInBO
Imports System.IO.Ports


Imports Common
Imports GraphManagers
Imports System.ComponentModel

Partial Public Class CustomSetupPresenter

    ''' <summary>
    '''LoadPressurePort()
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadPressurePort()

        Try
            ' Lengths are read once before the loops, and an empty ListValue array gives zero
            ' iterations. The settings are held as Object, so their members are resolved at run
            ' time.
            Dim PressurePortListing As Integer = Preference.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue.Length
            Dim VT305PressurePortListing As Integer = Preference.VentilatorTestSettingsField.VT305.PressurePort.ListValue.Length
            Dim pressureport As Object = Preference.VentilatorTestSettingsField.VTPlus.PressurePort
            Dim VT305pressureport As Object = Preference.VentilatorTestSettingsField.VT305.PressurePort

            For i As Integer = 0 To PressurePortListing - 1
                ' Each option is loaded whether or not it matches. If no ID equals SetValue, every
                ' item is sent as False. If two share the stored ID, both are flagged True.
                If (pressureport.ListValue(i).ListValueID = pressureport.SetValue) Then
                    CustomSetupView.LoadFBPressurePortItem(New KeyValuePair(Of Integer, String)(pressureport.ListValue(i).ListValueID, Translate(pressureport.ListValue(i).DisplayName)), True)


                Else
                    CustomSetupView.LoadFBPressurePortItem(New KeyValuePair(Of Integer, String)(pressureport.ListValue(i).ListValueID, Translate(pressureport.ListValue(i).DisplayName)), False)

                End If
            Next


            ' The VT305 list is built by the same rule but goes to its own view loader, so the two
            ' devices' selections stay independent.
            For j As Integer = 0 To VT305PressurePortListing - 1

                If (VT305pressureport.ListValue(j).ListValueID = VT305pressureport.SetValue) Then
                    CustomSetupView.LoadVT305FBPressurePortItem(New KeyValuePair(Of Integer, String)(VT305pressureport.ListValue(j).ListValueID, Translate(VT305pressureport.ListValue(j).DisplayName)), True)

                Else
                    CustomSetupView.LoadVT305FBPressurePortItem(New KeyValuePair(Of Integer, String)(VT305pressureport.ListValue(j).ListValueID, Translate(VT305pressureport.ListValue(j).DisplayName)), False)

                End If
            Next
        Catch gfaex As GasFlowAnalyzerException
            ' Throw with no operand keeps the original stack trace for the caller. The general
            ' Exception handler comes last, so it only gets what the two specific handlers do not
            ' catch.
            LogError("Exception when loading the control.", gfaex.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch sysEx As Exception
            LogError("Exception when loading the control.", sysEx.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    '''Load the VTPlus Zero Mode
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadFBZeroMode()
        Try
            Dim ZeroModeListing As Integer = Preference.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue.Length
            Dim zeroingmode As Object = Preference.VentilatorTestSettingsField.VTPlus.ZeroingMode

            For i As Integer = 0 To ZeroModeListing - 1

                If (zeroingmode.ListValue(i).ListValueID = zeroingmode.SetValue) Then
                    CustomSetupView.LoadFBPlusZeroModeItem(New KeyValuePair(Of Integer, String)(zeroingmode.ListValue(i).ListValueID, Translate(zeroingmode.ListValue(i).DisplayName)), True)
                    ' This shared value is the translated display name, not the ID. It changes
                    ' only when a match is found, so with no match it keeps whatever it held
                    ' before.
                    PlugInConstants.SelectedZeroMode = Me.Translate(zeroingmode.ListValue(i).DisplayName)
                Else
                    CustomSetupView.LoadFBPlusZeroModeItem(New KeyValuePair(Of Integer, String)(zeroingmode.ListValue(i).ListValueID, Translate(zeroingmode.ListValue(i).DisplayName)), False)
                End If
            Next

            Dim VTMZeroModeListing As Integer = Preference.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue.Length
            Dim VTMzeroingmode As Object = Preference.VentilatorTestSettingsField.VTMobile.ZeroingMode

            ' The VTMobile list follows the same matching rule but does not update
            ' SelectedZeroMode.
            For i As Integer = 0 To VTMZeroModeListing - 1

                If (VTMzeroingmode.ListValue(i).ListValueID = VTMzeroingmode.SetValue) Then
                    CustomSetupView.LoadFBMobileZeroModeItem(New KeyValuePair(Of Integer, String)(VTMzeroingmode.ListValue(i).ListValueID, Translate(VTMzeroingmode.ListValue(i).DisplayName)), True)
                Else
                    CustomSetupView.LoadFBMobileZeroModeItem(New KeyValuePair(Of Integer, String)(VTMzeroingmode.ListValue(i).ListValueID, Translate(VTMzeroingmode.ListValue(i).DisplayName)), False)
                End If
            Next

            Dim vt305ZeromodeListing As Integer = Preference.VentilatorTestSettingsField.VT305.ZeroingMode.ListValue.Length
            Dim vt305zeromode As Object = Preference.VentilatorTestSettingsField.VT305.ZeroingMode

            ' Only the first VT305 entry is sent, by name alone and always as chosen, whatever
            ' SetValue holds. An empty list raises an index error here, which the general handler
            ' logs and rethrows.
            CustomSetupView.LoadFBVT305ZeroModeItem(Me.Translate(vt305zeromode.ListValue(0).DisplayName), True)

        Catch gfaex As GasFlowAnalyzerException
            LogError("Exception when loading the control.", gfaex.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch sysEx As Exception
            LogError("Exception when loading the control.", sysEx.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

End Class
