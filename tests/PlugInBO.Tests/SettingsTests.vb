Imports AnsurTypeLib
Imports ansurCore
Imports PlugInBO
Imports PlugInDTO
Imports Xunit

' Preferences, the gas calculator and a test's setup, past the licence check: as BasePlugIn.Initialize
' does, XmlParser.ValidateXml restores the master file into the folder the registry names (a new
' temporary folder for each test; MONO_IOMAP in test.runsettings reads the host's backslashes).
Public Class SettingsTests
    Inherits PastTheLicence

    <Fact>
    Public Sub LoadPreferenceReadsTheMasterFileAndSeesAWrittenChange()
        Dim preference As IPreference = service.LoadPreference()
        Assert.Equal(CByte(1), preference.UnitSettingsField.FlowUnit.SetValue)
        preference.UnitSettingsField.FlowUnit.SetValue = 3
        service.SetUnitSettingControlToXML("/DeviceCommunication/Devices/Device/Preference/UnitSettings", preference.UnitSettingsField)
        Assert.Equal(CByte(3), CType(service.LoadPreference(), IPreference).UnitSettingsField.FlowUnit.SetValue)
    End Sub

    ' A preference section that cannot be written (here the master file is gone) fails the save,
    ' rather than letting the preference screen close as if it were stored.
    <Fact>
    Public Sub SettingsThatCannotBeWrittenFailTheSave()
        Dim preference As IPreference = service.LoadPreference()
        Const node As String = "/DeviceCommunication/Devices/Device/Preference/"
        Dim saves() As Action = {
            Sub() service.SetUnitSettingControlToXML(node & "UnitSettings", preference.UnitSettingsField),
            Sub() service.SetVentillatorSettingControlToXML(node & "VentilatorTestSettings", preference.VentilatorTestSettingsField),
            Sub() service.SetGasSettingControlToXML(node & "GasSettings", preference.GasSettingsField),
            Sub() service.SetAdvanceControlToXML(node & "AdvanceGasSettings", preference.AdvanceGasSettingsField),
            Sub() service.SetGasCalculatorControlToXML(node & "GasCalculator", preference.GasCalculator)}
        System.IO.File.Delete(Common.XmlParser.XmlFile)
        For Each save As Action In saves
            Assert.ThrowsAny(Of System.IO.IOException)(save)
        Next
    End Sub

    <Fact>
    Public Sub SavedSetupLoadsBackItsDurationAndPreference()
        service.FullBreathObject = Nothing
        service.ContinuousFlowObject = Nothing
        service.LeakTestObject = service.LoadCustomControl(2000)
        service.PreferenceObject = service.LoadPreference()
        service.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = 5
        service.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = 2
        Dim saved As IXmlElement = service.SaveSettings(New GMetronXML().CreateMetronFile())

        service.LeakTestObject = service.LoadCustomControl(2000)
        service.PreferenceObject = service.LoadPreference()
        service.LoadSettings(saved)
        Assert.Equal(5, service.LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue)
        Assert.Equal(2, CInt(service.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue))
    End Sub

    ' A continuous-flow template brings back the VT305 settings and gas type it saved.
    <Fact>
    Public Sub SavedContinuousFlowSetupLoadsBackItsVT305Settings()
        service.FullBreathObject = Nothing
        service.LeakTestObject = Nothing
        service.ContinuousFlowObject = service.LoadCustomControl(3000)
        service.PreferenceObject = service.LoadPreference()
        With service.PreferenceObject.VentilatorTestSettingsField.VT305
            .ZeroingMode.SetValue = 2
            .TidalVolume.SetValue = 2
            .PressurePort.SetValue = 2
            .FlowPort.SetValue = 2
        End With
        service.PreferenceObject.GasSettingsField.VT305.GasType.SetValue = "2"
        Dim saved As IXmlElement = service.SaveSettings(New GMetronXML().CreateMetronFile())

        service.PreferenceObject = service.LoadPreference()
        service.LoadSettings(saved)
        With service.PreferenceObject.VentilatorTestSettingsField.VT305
            Assert.Equal({2, 2, 2, 2}, {CInt(.ZeroingMode.SetValue), CInt(.TidalVolume.SetValue), CInt(.PressurePort.SetValue), CInt(.FlowPort.SetValue)})
        End With
        Assert.Equal("2", service.PreferenceObject.GasSettingsField.VT305.GasType.SetValue)
    End Sub

    ' A copied test element gets a copy of the preferences (TestElementPresenter.Clone): setting
    ' the copy's pressure port leaves the source's as it was.
    <Fact>
    Public Sub ClonedPreferenceHasItsOwnVentilatorSettings()
        Dim preference As IPreference = service.LoadPreference()
        Dim copy As IPreference = preference.Clone()
        copy.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = 2
        Assert.Equal(0, CInt(preference.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue))
    End Sub

    ' Air (79 % N2, 21 % O2): dry at 20 °C breathed in, saturated at 37 °C breathed out.
    <Fact>
    Public Sub GasCalculatorGivesTheMixturesViscosityAndMolecularWeight()
        Dim preference As IPreference = service.LoadPreference()
        With preference.GasCalculator.Calculator
            .N2.Inspiratory.Value.BG1 = 79
            .O2.Inspiratory.Value.BG1 = 21
            .Settings.Temperature.Inspiratory.Value.BG1 = 20
            .Settings.Humidity.Inspiratory.Value.BG1 = 0
            .N2.Expiratory.Value.BG1 = 79
            .O2.Expiratory.Value.BG1 = 21
            .Settings.Temperature.Expiratory.Value.BG1 = 37
            .Settings.Humidity.Expiratory.Value.BG1 = 100
        End With
        With service.CalculateGasCalculatorValues("BG1", preference).GasCalculator.Calculator.Settings
            Assert.Equal(18.173, .Viscosity.Inspiratory.Value.GetPropertyValue("BG1"), 3)
            Assert.Equal(28.848, .MolecularWeight.Inspiratory.Value.GetPropertyValue("BG1"), 3)
            Assert.Equal(18.582, .Viscosity.Expiratory.Value.GetPropertyValue("BG1"), 3)
            Assert.Equal(28.170, .MolecularWeight.Expiratory.Value.GetPropertyValue("BG1"), 3)
        End With
    End Sub

End Class
