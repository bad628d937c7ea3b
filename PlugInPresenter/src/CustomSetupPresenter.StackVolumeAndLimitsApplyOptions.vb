' Fills two settings combo boxes in the custom setup view from setting objects, which are read
' late-bound through Object variables. The stack volume loader sends items to the view one at a
' time and flags the item whose ID matches the stored value. The limits loader chooses which
' interface to read by the view's test ID. It then builds a list of translated ID/name pairs,
' hands the list to the view, and sets the selected index. Both methods log any failure and
' rethrow it to the caller.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Common
Imports DeviceAccess
Imports PlugInBO
Imports PlugInDTO
Imports AnsurTypeLib
Imports System.Drawing

Partial Public Class CustomSetupPresenter



#Region "Functions"

    ''' <summary>
    ''' Loading Stack Volume options on its respectiv combo box
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadingStackVolumeOptions()
        Try
            Dim sizeElementArray As Integer = 0
            Dim tempArray As Object = Nothing

            ' The count comes from the inner array. When the array is empty, the loop never runs
            ' and the combo box gets no items.
            sizeElementArray = FullBreathInterface.GraphSettings.StackedSetting.StackVolumeApply.StackVolumeApply.Length
            ' Held as Object, so StackVolumeApply, Value, ID and DisplayName are resolved at run
            ' time by late binding.
            tempArray = FullBreathInterface.GraphSettings.StackedSetting.StackVolumeApply

            For i As Integer = 0 To sizeElementArray - 1

                ' The view receives True only for an item whose ID equals the stored value. If no
                ' ID matches, no item is flagged. If several match, each one is flagged.
                If tempArray.StackVolumeApply(i).ID = tempArray.Value Then
                    Dim idSelected As Integer = tempArray.StackVolumeApply(i).ID()
                    Dim iDisplayNameSelected As New KeyValuePair(Of Integer, String)(idSelected, Translate(tempArray.StackVolumeApply(i).DisplayName()))
                    Me.CustomSetupView.LoadFBStackVolumeItem(iDisplayNameSelected, True)
                Else
                    Dim id As Integer = tempArray.StackVolumeApply(i).ID()
                    Dim iDisplayName As New KeyValuePair(Of Integer, String)(id, Translate(tempArray.StackVolumeApply(i).DisplayName()))
                    Me.CustomSetupView.LoadFBStackVolumeItem(iDisplayName, False)
                End If

            Next

        Catch ex As Common.GasFlowAnalyzerException
            ' Each handler logs the same message with that exception's stack trace. A bare Throw
            ' then passes the original exception up unchanged.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comEx As COMException
            LogError("Exception when loading the control.", comEx.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loading Limits Apply options on its respectiv combo box
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadingLimitsApplyOptions()

        Try
            Dim listLimitsItem As New List(Of Object)
            Dim sizeElementArray As Integer = 0
            Dim tempArray As Object = Nothing
            ' Defaults to 0, so the first item is selected when no ID matches the stored value.
            Dim index As Integer = 0

            ' A test ID other than these three leaves the view untouched.
            If CustomSetupView.TestId = EnumTestID.FB1000 Then

                sizeElementArray = FullBreathInterface.ParameterSetting.LimitsApply.ApplyTo.Length
                tempArray = FullBreathInterface.ParameterSetting.LimitsApply

                For i As Integer = 0 To sizeElementArray - 1

                    ' When several IDs match, the last match wins. For example, with ids 1, 2, 3
                    ' and Value 2, index ends as 1.
                    If tempArray.Value = tempArray.ApplyTo(i).id Then
                        index = i
                    End If

                    Dim idLimit As Integer = tempArray.ApplyTo(i).id()
                    Dim iDisplayNameLimit As New KeyValuePair(Of Integer, String)(idLimit, Translate(tempArray.ApplyTo(i).DisplayName()))
                    listLimitsItem.Add(iDisplayNameLimit)

                Next

                ' The list is loaded and the index is set only when at least one item was read.
                ' This keeps the view from getting an empty list.
                If listLimitsItem.Count > 0 Then
                    Me.CustomSetupView.LoadFBLimitsApplyTo(listLimitsItem)
                    Me.CustomSetupView.FBLimitsApplyToSelectedIndex = index

                End If

            ElseIf CustomSetupView.TestId = EnumTestID.Leak2000 Then

                ' Same steps as the FB1000 branch, but reading from the leak test interface.
                sizeElementArray = LeakTestInterface.ParameterSetting.LimitsApply.ApplyTo.Length
                tempArray = LeakTestInterface.ParameterSetting.LimitsApply

                For i As Integer = 0 To sizeElementArray - 1

                    If tempArray.Value = tempArray.ApplyTo(i).id Then
                        index = i
                    End If

                    Dim idLimit As Integer = tempArray.ApplyTo(i).id()
                    Dim iDisplayNameLimit As New KeyValuePair(Of Integer, String)(idLimit, Translate(tempArray.ApplyTo(i).DisplayName()))
                    listLimitsItem.Add(iDisplayNameLimit)

                Next

                If listLimitsItem.Count > 0 Then
                    ' Items and selection go to the LT combo box rather than the FB one.
                    CustomSetupView.LoadLTLimitsApplyTo(listLimitsItem)
                    CustomSetupView.LTLimitsApplyToSelectedIndex = index
                End If
            ElseIf CustomSetupView.TestId = EnumTestID.CF3000 Then
                ' Reads from the continuous flow interface but fills the same LT combo box and
                ' selected index as the Leak2000 branch.
                sizeElementArray = ContinuousFlowTestInterface.ParameterSetting.LimitsApply.ApplyTo.Length
                tempArray = ContinuousFlowTestInterface.ParameterSetting.LimitsApply

                For i As Integer = 0 To sizeElementArray - 1

                    If tempArray.Value = tempArray.ApplyTo(i).id Then
                        index = i
                    End If

                    Dim idLimit As Integer = tempArray.ApplyTo(i).id()
                    Dim iDisplayNameLimit As New KeyValuePair(Of Integer, String)(idLimit, Translate(tempArray.ApplyTo(i).DisplayName()))
                    listLimitsItem.Add(iDisplayNameLimit)

                Next

                If listLimitsItem.Count > 0 Then
                    CustomSetupView.LoadLTLimitsApplyTo(listLimitsItem)
                    CustomSetupView.LTLimitsApplyToSelectedIndex = index
                End If
            End If

        Catch ex As Common.GasFlowAnalyzerException
            ' Here too, each failure is logged and rethrown to the caller.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comEx As COMException
            LogError("Exception when loading the control.", comEx.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

#End Region

End Class
