''' <summary>
''' The two settings the plug-in hands the logger in method form (LogClass.vb of 009 holds the rest):
''' whether to log at all, and the log file's name.
''' </summary>
Partial Public NotInheritable Class LogClass

    Public Shared Sub LogRequired(ByVal required As Boolean)
        LoggingRequired = required
    End Sub

    Public Shared Sub LogFileName(ByVal fileName As String)
        LoggingFileName = fileName
    End Sub
End Class
