' Stand-in for the ActiveX plot wrapper's OnMouseDown event arguments: the button (1 left, 2 right,
' 4 middle), the shift keys (1 Shift, 2 Ctrl, 4 Alt) and the point in the control.
Public Class IiPlotXEvents_OnMouseDownEvent
    Public button As Short
    Public shift As Short
    Public x As Integer
    Public y As Integer

    Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
        Me.button = button
        Me.shift = shift
        Me.x = x
        Me.y = y
    End Sub
End Class
