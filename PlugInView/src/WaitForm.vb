''' <summary>
''' Declares a form class that adds no members in this declaration.
''' </summary>
Public Class WaitForm

End Class
