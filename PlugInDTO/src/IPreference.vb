''' <summary>
''' Bundles unit, ventilator-test, gas and advanced gas settings with a gas calculator; Clone yields
''' another IPreference.
''' </summary>
Public Interface IPreference

	Property UnitSettingsField() As UnitSettings

	Property VentilatorTestSettingsField() As VentilatorTestSettings

	Property GasSettingsField() As GasSettings

	Property AdvanceGasSettingsField() As AdvanceGasSettings

	Property GasCalculator() As GasCalculator

	Function Clone() As IPreference
End Interface
