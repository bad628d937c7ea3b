' Fills a VT305 correction-mode picker on an IVT305CorrectionMode view from preference data. The
' constructor stores the view and creates a Common.PlugInConstants object whose
' LanguageSet.Translate supplies the display text. LoadControls uses both fields, so it must run
' after the constructor. It walks the correction-mode list, passes each entry to the view as an
' ID/text pair, and sets the selection after every entry has been passed.
Imports PlugInDTO


Public Class VT305CorrectionModePresenter

    '''''Instantiating Views and Entity Object
    Dim IVT305CorrectionModeViewObject As IVT305CorrectionMode

    Dim commonClassObject As Common.PlugInConstants
    Dim IPreferenceEntityObject As IPreference

    ''' <summary>
    ''' Every Catch block logs a fatal error with the current time and stack trace and then
    ''' rethrows, so the caller never receives a half-built presenter.
    ''' </summary>
    Public Sub New(ByVal objView As IVT305CorrectionMode)
        Try
            IVT305CorrectionModeViewObject = objView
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
        For i As Integer = 0 To IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue.Length - 1
            If IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.SetValue = IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue(i).ListValueID Then
                ' If no ListValueID equals SetValue, IselectedIndex keeps its default of 0; if
                ' several match, the last one wins. Example: SetValue 2 with IDs 1, 2, 3 gives
                ' index 1. An empty list passes nothing yet still assigns 0.
                IselectedIndex = i
            End If
            ' The combo property is assigned once per entry, keyed by the Integer ID, with the
            ' display name translated under the VTPlus key.
            IVT305CorrectionModeViewObject.VT305CorrectionModeCombo() = New KeyValuePair(Of Integer, String)(IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.ListValue(i).DisplayName))


        Next
        IVT305CorrectionModeViewObject.VT305CorrectionModeSelectedIndex = IselectedIndex

    End Sub

End Class
