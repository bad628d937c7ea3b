Imports AnsurTypeLib
Imports ansurCore
Imports Xunit

Public Class PresenterTests

    <Fact>
    Public Sub TheTemplateTheHostNamesGivesTheThreeTests()
        Dim tests As ITestContainer = Container()
        Assert.EndsWith("\VTPlus.mpc", Setup.FileName)
        For Each id As Integer In {1000, 2000, 3000}
            Assert.IsType(Of TestElementPresenter)(tests.FindElement(id))
            Assert.Equal(id, tests.FindElement(id).TestID)
        Next
    End Sub

    <Fact>
    Public Sub AConfigurationSavedAndLoadedKeepsItsDuration()
        For Each id As Integer In {1000, 2000, 3000}
            Dim changed As ConfigPresenter = CType(NewTest(id).Configuration, ConfigPresenter)
            Duration(changed).Minutes.SetValue = 2
            Duration(changed).TestDurationValue = 120
            Dim saved As IXmlElement = changed.Save(New MetronXmlFile())
            Dim loaded As ConfigPresenter = CType(NewTest(id).Configuration, ConfigPresenter)
            Assert.Equal(60L, CLng(Duration(loaded).TestDurationValue))
            loaded.Load(saved, Nothing)
            Assert.Equal(120L, CLng(Duration(loaded).TestDurationValue))
            Assert.Equal(2, CInt(Duration(loaded).Minutes.SetValue))
        Next
    End Sub

    ' The first default setting's thread builds and drops a setup view of its own: the view the
    ' configuration already holds stays its own.
    <Fact>
    Public Sub TheFirstDefaultSettingKeepsTheConfigurationsView()
        Dim configuration As ConfigPresenter = CType(NewTest(1000).Configuration, ConfigPresenter)
        configuration.Save(New MetronXmlFile())
        Dim view As PlugInView.CustomSetupView = configuration.CustomSetup
        ConfigPresenter.IsCustomSetupInitializeFinished = False
        configuration.LoadDefaultSetting(configuration.PreferenceObject, configuration.FullBreathObject)
        Do Until ConfigPresenter.IsCustomSetupInitializeFinished
            Threading.Thread.Sleep(5)
        Loop
        Assert.NotNull(view)
        Assert.Same(view, configuration.CustomSetup)
    End Sub

    Private Shared Function Duration(ByVal configuration As ConfigPresenter) As Object
        If configuration.FullBreathObject IsNot Nothing Then Return configuration.FullBreathObject.TestSettings.ExecutionTime.TestDuration
        If configuration.LeakTestObject IsNot Nothing Then Return configuration.LeakTestObject.TestSettings.ExecutionTime.TestDuration
        Return configuration.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration
    End Function

    <Fact>
    Public Sub LimitsSavedAndLoadedKeepTheirStandards()
        Dim document As New MetronXmlFile()
        Dim empty As LimitPresenter = CType(NewTest(1000).Limits, LimitPresenter)
        Dim emptySaved As IXmlElement = empty.Save(document)
        Assert.Equal("ExpectedResult", emptySaved.tagName)
        empty.Load(emptySaved, Nothing)
        Assert.Null(empty.Standards)

        Dim standards As IStandardColl = New CStandardColl
        Dim standard As IStandard = New CStandard
        standard.Initialize("ISO", "ISO 80601", EStandardType.estStandardCustom)
        Dim limit As ILimit = New CLimit
        limit.Initialize("BR", "bpm", "30", "10")
        standard.AddLimit(limit)
        standards.Add(standard)
        Dim limits As LimitPresenter = CType(NewTest(1000).Limits, LimitPresenter)
        limits.Load(standards.Save(document), Nothing)
        Dim loaded As LimitPresenter = CType(NewTest(1000).Limits, LimitPresenter)
        loaded.Load(limits.Save(document), Nothing)
        Assert.Equal(1, loaded.Standards.Count)
        Assert.Equal("ISO 80601", loaded.Standards.Item(1).CompleteName)
        Assert.Equal("BR", loaded.Standards.Item(1).Limits.Item(1).Key)
        Assert.Equal(30.0F, loaded.Standards.Item(1).Limits.Item(1).value(ELimitValueType.lvHigh))
        Assert.Equal(10.0F, loaded.Standards.Item(1).Limits.Item(1).value(ELimitValueType.lvLow))
    End Sub

    <Fact>
    Public Sub AFreshTestsFirstStandardsTakeItsLimits()
        ' A test made without expected results has no standards: each one defined gets its limits.
        For Each id As Integer In {1000, 2000}
            Dim limits As ILimitData = NewTest(id).Limits
            limits.CreateStandard("GFA-1000", "Ward standard")
            limits.CreateStandard("ICU", "Intensive care")
            Assert.Equal(2, limits.Standards.Count)
            Assert.Equal(If(id = 1000, 19, 6), limits.Standards.Item(0, "GFA-1000", "Ward standard").Limits.Count)
            Assert.Equal(If(id = 1000, 19, 6), limits.Standards.Item(0, "ICU", "Intensive care").Limits.Count)
        Next
    End Sub

    ' A leak parameter whose unit lists several ids, none of them the airway pressure's, shows
    ' its own ids' units only.
    <Fact>
    Public Sub ALeakUnitListShowsOnlyItsOwnUnits()
        Dim test As ITestElement = NewTest(2000)
        Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
        Dim parameters = configuration.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails
        parameters(2).UnitID = "ml;/s"
        CType(test.Limits, LimitPresenter).LoadDefaultSetting(configuration)
        Assert.Equal({"cmH2O/s", "ml/s"}, {parameters(1).UnitSelected, parameters(2).UnitSelected})
    End Sub

End Class
