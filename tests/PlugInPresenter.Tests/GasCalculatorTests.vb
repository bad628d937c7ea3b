Imports PlugInPresenter
Imports Xunit

' The gas calculator as its screen drives it: the blends listed, a blend's mixture entered, its
' viscosity and molecular weight shown, and the calculator written back when the screen closes.
Public Class GasCalculatorTests
    Inherits PastTheLicence

    <Fact>
    Public Sub AirBlendShowsItsMixtureAndIsWrittenBack()
        Dim screen As New FakeView(Of IGasCalculatorView)
        Dim calculator As New GasCalculatorPresenter(screen.View)
        calculator.LoadUserGases(Nothing)
        calculator.LoadBlendItems()
        Assert.Equal(calculator.PreferenceEntity.GasCalculator.Calculator.BlendGas.ListValue.Length, screen.CallsOf("set_BlendGasCombo").Count)

        ' Air (79 % N2, 21 % O2), dry at 20 °C breathed in.
        With calculator.PreferenceEntity.GasCalculator.Calculator
            .N2.Inspiratory.Value.BG1 = 79
            .O2.Inspiratory.Value.BG1 = 21
            .Settings.Temperature.Inspiratory.Value.BG1 = 20
            .Settings.Humidity.Inspiratory.Value.BG1 = 0
        End With
        ' The screen hands on the selected blend's key, as the master file lists it.
        Dim blend As String = CType(screen.CallsOf("set_BlendGasCombo")(CInt(screen.Values("BlendGasSelectedIndex")))(0), KeyValuePair(Of String, String)).Key
        calculator.LoadCalculatorControls(blend, False)
        Assert.Equal(79.0, CDbl(screen.Values("InspiratoryN2NumericUpDown")))
        calculator.CalculateValuesOfViscosityAndMolecularWeight(blend)
        Assert.Equal(18.2, CDbl(screen.Values("InspiratoryViscosityTextBox")))
        Assert.Equal(28.85, CDbl(screen.Values("InspiratoryMolecularWeightTextBox")))

        calculator.SendControlsToDataService()
        Dim reopened As New GasCalculatorPresenter(New FakeView(Of IGasCalculatorView)().View)
        reopened.LoadUserGases(Nothing)
        Assert.Equal(79.0, reopened.PreferenceEntity.GasCalculator.Calculator.N2.Inspiratory.Value.BG1)
    End Sub

End Class
