Namespace My

    ' The program's start: My.Application runs the main form named here.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.VTMobileDataDownLoad.VTMobileDataDisplay
        End Sub
    End Class
End Namespace
