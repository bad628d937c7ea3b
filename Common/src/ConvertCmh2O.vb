''' <summary>
''' Pressure converter: the internal unit is cmH2O, the display units are those of the pressure
''' table in UnitConverter.
''' </summary>
Public Class ConvertCmh2O
    Inherits BaseConverter

    Protected Overrides Function Factor(ByVal unit As String) As Single
        Return CSng(New UnitConverter().ValueOfTheParameterConversion("PIP", 1000000, unit) / 1000000)
    End Function
End Class
