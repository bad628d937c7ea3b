Imports Common

Partial Public Class DeviceCommunication

    ''' <summary>
    ''' Writes a message to the log through LogClass, in the two forms this class calls: with a
    ''' sender, or for this class itself.
    ''' </summary>
    Private Sub LogMessages(ByVal sender As Object, ByVal textMessage As String, ByVal messType As EnumMessageType)
        LogClass.LogMessages(sender, textMessage, messType)
    End Sub

    Private Sub LogMessages(ByVal textMessage As String, ByVal messType As EnumMessageType)
        LogClass.LogMessages(Me, textMessage, messType)
    End Sub
End Class
