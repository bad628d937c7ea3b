' Stand-in for the ActiveX plot wrapper's OnYAxisMinChange event arguments (the handlers read the
' axis itself).
Public Class IiPlotXEvents_OnYAxisMinChangeEvent
End Class
