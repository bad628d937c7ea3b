''' <summary>
''' Dialog that reports the user's choice through TestResultView.okPressed. Fixed sets it true and
''' clears messagePopped, Continue sets it false, and both close and dispose the form.
''' </summary>
Public Class frmInvalidParameter
  
    Private Sub btnFixed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFixed.Click
        TestResultView.okPressed = True
        TestResultView.messagePopped = False
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        TestResultView.okPressed = False
        Me.Close()
        Me.Dispose()
    End Sub

End Class
