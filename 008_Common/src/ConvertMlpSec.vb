''' <summary>
''' Flow converter: the internal unit is ml/Sec, the display units are those of the flow table in
''' UnitConverter (whose base is LPM: 1 ml/Sec is 0.06 LPM).
''' </summary>
Public Class ConvertMlpSec
    Inherits BaseConverter

    Protected Overrides Function Factor(ByVal unit As String) As Single
        Return CSng(New UnitConverter().ValueOfTheParameterConversion("FLOW", 1000000, unit) / 1000000 * 0.06)
    End Function
End Class
