''' <summary>
''' Flow converter: the internal unit is that of the samples 005 hands over, LPM, the base of the
''' flow table in UnitConverter; the display units are those of that table.
''' </summary>
Public Class ConvertMlpSec
    Inherits BaseConverter

    Protected Overrides Function Factor(ByVal unit As String) As Single
        Return CSng(New UnitConverter().ValueOfTheParameterConversion("FLOW", 1000000, unit) / 1000000)
    End Function
End Class
