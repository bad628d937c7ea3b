Imports Xunit

Public Class UnitConverterTests

    ' One value from each unit table the converter holds.
    <Theory>
    <InlineData("MV", 60.0, "l/Sec", 1.0)>
    <InlineData("TVi", 1500.0, "L", 1.5)>
    <InlineData("PIP", 10.0, "KPa", 0.981)>
    <InlineData("IE", 0.5, "y % of ttl cycle", 33.333)>
    <InlineData("TEMP", 37.0, "°F", 98.6)>
    <InlineData("LC", 1.0, "ml/Kpa", 10.197)>
    <InlineData("FLOW", 60.0, "ml/min", 60000.0)>
    <InlineData("AIRPRESS", 100.0, "mbar", 98.067)>
    <InlineData("HIGHPRESS", 1.0, "kPa", 6.895)>
    <InlineData("VOL", 1000.0, "CF", 0.035)>
    <InlineData("Bp", 760.0, "atm", 1.0)>
    Public Sub ConvertsFromTheBaseUnit(parameter As String, value As Double, unit As String, expected As Double)
        Assert.Equal(expected, New Common.UnitConverter().ValueOfTheParameterConversion(parameter, value, unit), 3)
    End Sub
End Class
