''' <summary>
''' Holds one named parameter's result entirely as strings: its setting, current, minimum, average
''' and maximum values, limits, unit, key and status.
''' </summary>
Public Interface ITestGuideResults

	Property ParameterName() As String

	Property SettingsValue() As String

	Property CurrentValue() As String

	Property MinValue() As String

	Property AvgValue() As String

	Property MaxValue() As String

	Property LowLimit() As String

	Property HighLimit() As String

	Property Unit() As String

	Property KeyName() As String

    Property Status() As String

End Interface
