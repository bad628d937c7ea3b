' Fills a VT305 gas-type picker and its caption on an IVT305GasType view from preference data. The
' constructor stores the view and creates a Common.PlugInConstants object whose
' LanguageSet.Translate supplies the display text. LoadControls uses both fields, so it must run
' after the constructor. It passes every gas-type entry to the view as an ID/text pair, then sets
' the selected index, then the translated caption.
Imports PlugInDTO


Public Class VT305GasTypePresenter

    '''''Instantiating Views and Entity Object
    Dim IVT305GasTypeViewObject As IVT305GasType

    Dim commonClassObject As Common.PlugInConstants
    Dim IPreferenceEntityObject As IPreference

    ''' <summary>
    ''' Every Catch block logs a fatal error with the current time and stack trace and then
    ''' rethrows, so a failed construction always reaches the caller.
    ''' </summary>
    Public Sub New(ByVal vt305ObjView As IVT305GasType)
        Try
            IVT305GasTypeViewObject = vt305ObjView
            commonClassObject = New Common.PlugInConstants
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception when creating new instance of the class." & _
                                                    DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.FatalError)
            Throw
            'COM Exception
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception when creating new instance of the class." & _
                                                    DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.FatalError)
            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception when creating new instance of the class." & _
                                                    DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.FatalError)
            Throw
        Finally

        End Try

    End Sub

    Public Sub LoadControls(ByVal objPreference As IPreference)


        IPreferenceEntityObject = objPreference
        Dim IselectedIndex As Integer
        For i As Integer = 0 To IPreferenceEntityObject.GasSettingsField.VT305.GasType.ListValue.Length - 1
            If IPreferenceEntityObject.GasSettingsField.VT305.GasType.SetValue = IPreferenceEntityObject.GasSettingsField.VT305.GasType.ListValue(i).ListValueID Then
                ' If no ListValueID equals SetValue, the index stays at its default of 0; if
                ' several match, the last one wins. Example: SetValue "B" with IDs "A", "B" gives
                ' index 1. An empty list still assigns 0.
                IselectedIndex = i
            End If
            ' Unlike the correction-mode presenter, the key here is a String, so the view's combo
            ' receives string IDs.
            IVT305GasTypeViewObject.VT305GasTypeCombo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasSettingsField.VT305.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VT305.GasType.ListValue(i).DisplayName))
        Next
        IVT305GasTypeViewObject.VT305GasTypeSelectedIndex = IselectedIndex

        ' The caption is set last, from the gas type's own DisplayName turned into a string before
        ' translation.
        IVT305GasTypeViewObject.VT305GasTypeLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VT305.GasType.DisplayName.ToString)
    End Sub

End Class
