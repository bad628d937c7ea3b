Imports AnsurTypeLib
Imports Xunit

Public Class DialogTests

    <Fact>
    Public Sub TheDialogsOpenInTheHostsWindowAndStoreAChange()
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
            ' Closed as the host closes a docked dialog: the change stays stored.
            setupDialog.Unload()
            Assert.NotEqual(shownPort, CInt(port.SetValue))

            Dim test As ITestElement = NewTest(1000)
            Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
            Dim setupView As PlugInView.CustomSetupView = CType(CType(configuration, IConfigData).CreateDialog(), PlugInView.CustomSetupView)
            CType(setupView, IDialog).Dock(window.HWnd)
            setupView.FBTestExecutionMinute = "3"
            CType(setupView, IDialog).Unload()
            Assert.Equal(3, configuration.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue)
            ' Its trend, loaded with the trend graph on, is shown and left in breath-count mode: the guide
            ' divides by that count at each breath, so it is one at least.
            Dim trend As PlugInDTO.FullBreathTrendGraphSetting = configuration.FullBreathObject.GraphSettings.TrendGraphSetting
            Assert.Equal({False, True}, {CBool(trend.SamplingPeriod.Checked), CBool(trend.NoOfBreath.Checked)})
            Assert.True(trend.NoOfBreath.Value >= 1)

            ' The template's expected results: a custom standard whose limits are still to be set.
            Dim expected As New ansurCore.MetronXmlFile
            expected.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExpectedResult.xml"))
            test.Limits.Load(expected.documentElement, Nothing)
            Dim limitsDialog As IDialog = test.Limits.CreateDialog()
            limitsDialog.Dock(window.HWnd)
            ' The limit view stores the standard picked in it through the limit data it was shown:
            ' the test's limits then hold a limit for each one the dialog defined.
            Dim limitView As ansurView.XLimitViewStandIn = CType(CType(limitsDialog, PlugInView.frmExpectedResultView).CustomControl, ansurView.XLimitViewStandIn)
            limitView.LimitData.CreateStandard("CUSTOM", "Custom standard")
            Dim stored As IStandard = test.Limits.Standards.Item(0, "CUSTOM", "Custom standard")
            Assert.NotEqual(0, stored.Limits.Count)
            For index As Integer = 1 To stored.Limits.Count
                Assert.NotNull(limitView.DefinedLimit(stored.Limits.Item(index).Key))
            Next
        End Using
    End Sub

    ' The leak test's setup dialog docked in the host's window: LC's Unit list offers the pressure
    ' units by name, and the one chosen there goes into the test for LC and, per second, Leak Rate.
    <Fact>
    Public Sub AUnitChosenInTheDockedSetupDialogGoesIntoTheTest()
        Dim test As ITestElement = NewTest(2000)
        Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
        Using window As New ExampleHost.HostWindow()
            Dim setupView As PlugInView.CustomSetupView = CType(CType(configuration, IConfigData).CreateDialog(), PlugInView.CustomSetupView)
            CType(setupView, IDialog).Dock(window.HWnd)
            Dim grid As Windows.Forms.DataGridView = setupView.LTDataGrid
            grid.CurrentCell = grid.Rows(0).Cells("Unit")
            grid.BeginEdit(True)
            Dim list As Windows.Forms.ComboBox = CType(grid.EditingControl, Windows.Forms.ComboBox)
            Assert.Equal("cmH2O", list.Text)
            list.SelectedIndex = list.FindStringExact("mmHg")
            grid.CurrentCell = grid.Rows(2).Cells("DisplayName")
            CType(setupView, IDialog).Unload()
        End Using
        Dim parameters = configuration.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails
        Assert.Equal({"mmHg", "mmHg/s"}, {parameters(0).UnitSelected, parameters(1).UnitSelected})
    End Sub

End Class
