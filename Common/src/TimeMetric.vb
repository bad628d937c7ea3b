''' <summary>
''' The time units the custom setup presenter splits a test duration by.
''' </summary>
Public NotInheritable Class TimeMetric
    Public Const SECONDS_PER_MINUTE As Integer = PlugInConstants.OneMinute
    Public Const MINUTES_PER_HOUR As Long = PlugInConstants.MinutesPerHour
End Class
