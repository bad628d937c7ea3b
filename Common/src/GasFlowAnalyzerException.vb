''' <summary>
''' The plug-in's own exception: thrown with a message where a step of the plug-in fails, and caught
''' apart from other exceptions by its callers.
''' </summary>
Public Class GasFlowAnalyzerException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
