''' <summary>
''' The full-screen view's confirmation box: Show puts a question with its title on screen, and
''' the answer comes back as YesClicked or NoClicked, after which the box hides itself.
''' </summary>
Public Class QueryView

    Public Enum EQueryType
        YesNo
    End Enum

    Public Event YesClicked()
    Public Event NoClicked()

    Private commonClassObj As Common.PlugInConstants

    Public Sub LoadUsercontrols()
        commonClassObj = New Common.PlugInConstants()
        btnYes.Text = commonClassObj.LanguageSet.Translate("VTPlus", btnYes.Text)
        btnNo.Text = commonClassObj.LanguageSet.Translate("VTPlus", btnNo.Text)
    End Sub

    Public Overloads Sub Show(ByVal message As String, ByVal queryType As EQueryType, ByVal title As String)
        lblTitle.Text = title
        lblMessage.Text = message
        Me.Visible = True
        Me.BringToFront()
    End Sub

    Private Sub btnYes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnYes.Click
        Me.Visible = False
        RaiseEvent YesClicked()
    End Sub

    Private Sub btnNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNo.Click
        Me.Visible = False
        RaiseEvent NoClicked()
    End Sub
End Class
