' Stand-in for the ActiveX plot wrapper's OnXAxisMinChange event arguments (the handlers read the
' axis itself).
Public Class IiPlotXEvents_OnXAxisMinChangeEvent
End Class
