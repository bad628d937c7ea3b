' Shows a one-time informational dialog about automatic zeroing when the preference tab control is
' clicked while the ventilator page is selected. It acts only when PreferencePresenter.setKey is 1
' and clickCounter is still zero. The message is built from several translated lines, each with a
' fallback English text after its numeric key. Any exception is logged with a timestamp and stack
' trace, then rethrown to the caller.
Imports Common
Imports Common.Utils
Imports PlugInPresenter
Imports AnsurLng
Imports System.Linq
Imports System.Resources
Imports System.Runtime.InteropServices
Imports Common.CBreathData

Partial Public Class PreferenceView
    Inherits System.Windows.Forms.UserControl

#Region "Event handlers"

    Private Sub tbctrlPreference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbctrlPreference.Click
        Try
            ' Any setKey value other than 1 skips the note entirely.
            If (PreferencePresenter.setKey = 1) Then
                ' The match is on the tab page's Name string, so renaming the page in the designer
                ' would stop the note from appearing.
                If tbctrlPreference.SelectedTab.Name = "tpVentillatorPage" Then
                    'Check the trial count of the Ventillator tab
                    If (clickCounter = 0) Then
                        ' The lines are joined with vbCrLf, and the double break after the second
                        ' line sets the first two sentences apart as their own paragraph.
                        Dim stringMessage = New Text.StringBuilder()
                        stringMessage.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20251::When a zero occurs, valves inside the device open the sensors to ambient pressure"))
                        stringMessage.Append(vbCrLf)
                        stringMessage.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20252::and measure the zero value that shall be subtracted from future measurements."))
                        stringMessage.Append(vbCrLf)
                        stringMessage.Append(vbCrLf)
                        stringMessage.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20253::Note that no breath parameters shall be calculated for any breath in which a zero occurs."))
                        stringMessage.Append(vbCrLf)
                        stringMessage.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20254::For this reason, it may be desirable to turn off automatic zeroing while during"))
                        stringMessage.Append(vbCrLf)
                        stringMessage.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20255::a critical test."))
                        stringMessage.Append(vbCrLf)
                        stringMessage.Append(commonClassObject.LanguageSet.Translate("VTPlus", "20256::Note that the unused Flow port must have nothing attached on while the zeroing occurs."))
                        ' MsgBox is modal, so the counter below is raised only after the user
                        ' closes the dialog.
                        MsgBox(stringMessage.ToString(), MsgBoxStyle.Information, commonClassObject.LanguageSet.Translate("VTPlus", "20257::Automatic Zeroing for VT Plus"))
                        ' Once the counter reaches 1, later clicks skip the dialog, because this
                        ' handler only ever increases it.
                        clickCounter += 1
                    End If
                End If
            End If
        Catch gFAExp As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception during the click action for the PreferenceControl." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + "\n " + gFAExp.StackTrace, EnumMessageType.MsgError)
            ' Throw rather than Throw gFAExp keeps the original stack trace for the caller.
            Throw
        Catch cExp As COMException
            LogClass.LogMessages(Me, "Exception during the click action for the PreferenceControl." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + "\n " + cExp.StackTrace, EnumMessageType.MsgError)
            Throw
        Catch exp As Exception
            LogClass.LogMessages(Me, "Exception during the click action for the PreferenceControl." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + "\n " + exp.StackTrace, EnumMessageType.MsgError)
            Throw
        End Try
    End Sub
#End Region

End Class
