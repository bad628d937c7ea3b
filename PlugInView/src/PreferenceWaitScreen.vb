''' <summary>
''' Holds two public counters: i, starting at one, and time, starting at zero.
''' </summary>
Public Class PreferenceWaitScreen
    Public i As Int32 = 1
    Public time As Integer = 0
End Class
