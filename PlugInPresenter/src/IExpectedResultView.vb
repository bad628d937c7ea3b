''' <summary>
''' Limit definitions arrive per key with caption, unit and operand lists; ShowLimits presents them.
''' </summary>
Public Interface IExpectedResultView
    Sub DefineLimits(ByVal key As String, ByVal caption As String, ByVal unitList As String, ByVal operandList As String)
    Sub ShowLimits()
End Interface
