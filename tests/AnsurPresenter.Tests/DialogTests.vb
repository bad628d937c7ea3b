Imports AnsurTypeLib
Imports Xunit

Public Class DialogTests

    <Fact>
    Public Sub TheDialogsOpenInTheHostsWindowAndBothSetupsStoreAChange()
        Container()
        ' The preferences the plug-in's Setup hands its setup presenter.
        Setup.PreferenceData = CType(Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference", New PlugInDTO.Preference), PlugInDTO.Preference)
        Using window As New ExampleHost.HostWindow()
            Dim setupDialog As IDialog = Setup.CreateDialog()
            setupDialog.Dock(window.HWnd)
            Assert.Same(setupDialog, Setup.CreateDialog())
            Dim port As Object = CType(Setup.PreferenceData, PlugInDTO.IPreference).VentilatorTestSettingsField.VTPlus.PressurePort
            Dim shownPort As Integer = CInt(port.SetValue)
            Dim preferenceView As PlugInView.PreferenceView = CType(setupDialog, PlugInView.PreferenceView)
            preferenceView.VTPlusPressurePortSelectedIndex = If(preferenceView.VTPlusPressurePortSelectedIndex = 0, 1, 0)
            Assert.NotEqual(shownPort, CInt(port.SetValue))

            Dim test As ITestElement = NewTest(1000)
            Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
            Dim setupView As PlugInView.CustomSetupView = CType(CType(configuration, IConfigData).CreateDialog(), PlugInView.CustomSetupView)
            CType(setupView, IDialog).Dock(window.HWnd)
            setupView.FBTestExecutionMinute = "3"
            Assert.Equal(3, CInt(configuration.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue))

            Dim limitsDialog As IDialog = test.Limits.CreateDialog()
            limitsDialog.Dock(window.HWnd)
            Assert.IsType(Of PlugInView.frmExpectedResultView)(limitsDialog)
        End Using
    End Sub

End Class
