' Stand-in for the ActiveX plot wrapper's OnXAxisCustomizeLabel event arguments: the tick value and
' its label, which the handler may change and which is then drawn.
Public Class IiPlotXEvents_OnXAxisCustomizeLabelEvent
    Public value As Double
    Public aLabel As String

    Public Sub New(ByVal value As Double, ByVal aLabel As String)
        Me.value = value
        Me.aLabel = aLabel
    End Sub
End Class
