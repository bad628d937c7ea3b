Imports System.Reflection
Imports AnsurTypeLib
Imports ansurCore
Imports Xunit

Public Class ResultTests

    ' A passed result as the host's file holds it.
    Private Shared Function PassedResult(ByVal document As IXmlDocument) As IXmlElement
        Dim item As IXmlElement = document.createElement("ResultItem")
        item.setAttribute("MTI", "7")
        item.appendChild(New GMetronXMLClass().XmlSaveStatus(document, EResultStatus.RESULT_STATUS_PASS, ""))
        Dim settings As IXmlElement = document.createElement("Settings")
        settings.setAttribute("Duration", "00:01:00")
        settings.setAttribute("StartTime", "10:00:00")
        settings.setAttribute("ProcedureStartTime", "09:59:00")
        settings.setAttribute("ProcedureEndTime", "10:01:00")
        item.appendChild(settings)
        item.AppendTextElement("Comment", "checked")
        Return item
    End Function

    <Fact>
    Public Sub AResultSavedAndLoadedKeepsItsStatusTimesAndComment()
        Dim document As New MetronXmlFile()
        Dim result As ResultPresenter = NewResult(NewTest(1000))
        result.Load(PassedResult(document), Nothing)
        Dim loaded As ResultPresenter = NewResult(NewTest(1000))
        loaded.Load(result.Save(document), Nothing)
        Assert.Equal(EResultStatus.RESULT_STATUS_PASS, loaded.Status)
        Assert.Equal(7L, loaded.LocalMtiId)
        Assert.Equal("00:01:00", loaded.DurationValue)
        Assert.Equal("10:00:00", loaded.StartTime)
        Assert.Equal("checked", loaded.get_Comment())
    End Sub

    <Fact>
    Public Sub APrintedResultDrawsItsTablesAndTrendOnTheReport()
        Dim result As ResultPresenter = NewResult(NewTest(1000))
        result.Load(PassedResult(New MetronXmlFile()), Nothing)
        ' A trend as the full-screen view starts one.
        result.Trends.AddNew("T1", result.ParamsList).StoreTrendData("Trend", 1, 0)
        Dim report As New ExampleHost.HostReport() With {.IncludeFlag = EAnsurReportOption.aroSnapshot}
        result.PrintReport(report, New CTestSetup())
        Assert.Contains("Test Settings:", report.Texts)
        Assert.Contains("Parameters", report.Texts)
        Assert.Contains("Start Time:10:00:00", report.Texts)
        Assert.Contains("BR", report.Texts)
        Assert.Contains("Trend waveforms", report.Texts)
    End Sub

    ' The test guide hands a breath's values to the test element, which keeps them in its result.
    Private Shared Function ResultOfBreath(ByVal reading As PlugInDTO.TestGuideResults) As ResultPresenter
        Dim test As ITestElement = NewTest(1000)
        Dim element As TestElementPresenter = CType(test, TestElementPresenter)
        element.CurrentDeviceMaxMinSettings(String.Empty)
        Dim result As ResultPresenter = NewResult(test)
        Dim members As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(TestElementPresenter).GetField("resultObj", members).SetValue(element, result)
        GetType(TestElementPresenter).GetField("cplParamsList", members).SetValue(element, result.ParamsList)
        GetType(TestElementPresenter).GetMethod("frmTestGuide_TrendValues", members).Invoke(element, New Object() {New List(Of PlugInDTO.TestGuideResults) From {reading}, 0.5, 0.0})
        Return result
    End Function

    <Fact>
    Public Sub AnIERatioLimitIsStoredWithItsDigitsOne()
        ' IE as ratios, with the standard's limits.
        Dim result As ResultPresenter = ResultOfBreath(New PlugInDTO.TestGuideResults With {.KeyName = "IE", .Unit = "1:n", .Current = "1:2.00", .Max = "1:2.50", .Min = "1:1.50", .Average = "1:2.00", .High = "1:1.50", .Low = "1:3.1"})
        Assert.Equal(1.5, CDbl(result.Calculations.Item("IE").HighLimitValue))
        Assert.Equal(3.1, CDbl(result.Calculations.Item("IE").LowLimitValue))
    End Sub

    <Fact>
    Public Sub AnInvalidIEReadingIsStoredAsTheMarker()
        ' The device part shows a reading the device sent as 7FFF as "*****".
        Dim result As ResultPresenter = ResultOfBreath(New PlugInDTO.TestGuideResults With {.KeyName = "IE", .Unit = "1:n", .Current = "*****", .Max = "*****", .Min = "*****", .Average = "*****", .High = "", .Low = ""})
        Assert.Equal(10000000.0, CDbl(result.Calculations.Item("IE").CurrentValue))
    End Sub

    ' The analyzer is recorded in the test setup's instruments, under the ID the result takes.
    Private Shared Function StoreMtiData(ByVal element As TestElementPresenter, ByVal setup As ITestSetup) As Integer
        Dim members As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(TestElementPresenter).GetField("testSetUpObj", members).SetValue(element, setup)
        GetType(TestElementPresenter).GetField("deviceSerialNo", members).SetValue(element, "1234")
        Return CInt(GetType(TestElementPresenter).GetMethod("StoreMtiData", members).Invoke(element, Nothing))
    End Function

    ' A test setup given without an instrument collection: each of its members answers Nothing.
    Private Class SetupWithoutInstruments
        Inherits Runtime.Remoting.Proxies.RealProxy
        Public Sub New()
            MyBase.New(GetType(ITestSetup))
        End Sub
        Public Overrides Function Invoke(ByVal message As Runtime.Remoting.Messaging.IMessage) As Runtime.Remoting.Messaging.IMessage
            Return New Runtime.Remoting.Messaging.ReturnMessage(Nothing, Nothing, 0, Nothing, CType(message, Runtime.Remoting.Messaging.IMethodCallMessage))
        End Function
    End Class

    <Fact>
    Public Sub ASetupWithoutAnInstrumentCollectionGivesTheFirstID()
        Dim element As TestElementPresenter = CType(NewTest(1000), TestElementPresenter)
        Assert.Equal(1, StoreMtiData(element, CType(New SetupWithoutInstruments().GetTransparentProxy(), ITestSetup)))
    End Sub

    <Fact>
    Public Sub AnInstrumentStoredWithoutSerialGivesWayUnderTheIDReturned()
        Dim element As TestElementPresenter = CType(NewTest(1000), TestElementPresenter)
        Dim setup As ITestSetup = New CTestSetup()
        Dim stored As IMTIData = New CMTIData()
        stored.Initialize(element.PlugInID, 1)
        stored.StoreMTIData("VTPlus", "", "1.0")
        setup.TestInstruments.Add(stored)
        Assert.Equal(2, StoreMtiData(element, setup))
        Assert.Equal("1234", setup.TestInstruments.FindItem(element.PlugInID, 2).SerialNo)
    End Sub

    ' Another plug-in's instrument listed after this plug-in's two leaves the new analyzer the ID
    ' above them, not the one of this plug-in's second.
    <Fact>
    Public Sub AnotherPlugInsInstrumentListedLastLeavesTheNextFreeID()
        Dim element As TestElementPresenter = CType(NewTest(1000), TestElementPresenter)
        Dim setup As ITestSetup = New CTestSetup()
        For Each entry As String() In {New String() {element.PlugInID, "1", "VTPlus"}, New String() {element.PlugInID, "2", "VTPlus"}, New String() {"Other", "1", "Other"}}
            Dim stored As IMTIData = New CMTIData()
            stored.Initialize(entry(0), CInt(entry(1)))
            stored.StoreMTIData(entry(2), "100" & entry(1), "1.0")
            setup.TestInstruments.Add(stored)
        Next
        Assert.Equal(3, StoreMtiData(element, setup))
        Assert.Equal("1234", setup.TestInstruments.FindItem(element.PlugInID, 3).SerialNo)
    End Sub

    ' A test whose expected results define no standard, in a setup with a standard selected for
    ' another test: its finished result is shown again, reset or not.
    <Fact>
    Public Sub AFinishedResultOfATestWithoutStandardsIsShownAgain()
        For Each reset As Boolean In {True, False}
            Dim test As ITestElement = NewTest(1000)
            Dim setup As ITestSetup = New CTestSetup()
            Dim other As IStandard = New CStandard
            other.Initialize("ISO", "ISO 80601", EStandardType.estStandardCustom)
            setup.SelectedStandards.Add(other)
            Dim result As ResultPresenter = NewResult(test)
            result.Load(PassedResult(New MetronXmlFile()), Nothing)
            Dim members As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            Dim core As Object = GetType(TestElementPresenter).GetField("ansurTestElementObject", members).GetValue(test)
            core.Result = result
            GetType(TestElementPresenter).GetField("testSetUpObj", members).SetValue(test, setup)
            GetType(TestElementPresenter).GetField("_frmTestGuide", members).SetValue(test, Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(PlugInView.TestGuideScreen)))
            GetType(TestElementPresenter).GetMethod("CreateResultObject", members).Invoke(test, New Object() {reset})
            Assert.Same(result, core.Result)
        Next
    End Sub

    ' A finished result shown again takes the limits of the checked standard alone, not the rows
    ' of every standard selected for the test.
    <Fact>
    Public Sub AFinishedResultTakesOnlyTheCheckedStandardsLimits()
        Dim test As ITestElement = NewTest(1000)
        Dim parameter As Object = CType(test.Configuration, ConfigPresenter).FullBreathObject.ParameterSetting.ParameterList(0)
        parameter.Settings = "5"
        Dim setup As ITestSetup = New CTestSetup()
        For Each name As String In {"A", "B"}
            setup.SelectedStandards.Add(test.Limits.CreateStandard(name, name))
        Next
        ' Only standard A limits the first parameter; B is the one checked.
        For Each name As String In {"A", "B"}
            For Each limit As ILimit In test.Limits.Standards.Item(0, name, name).Limits
                If limit.Key = parameter.KeyName Then limit.Operand(ELimitValueType.eLimitValueTypeActual) = If(name = "A", "y", "")
            Next
        Next
        PlugInView.ToolbarView.str_prevchecked = "B"
        Dim result As ResultPresenter = NewResult(test)
        result.Load(PassedResult(New MetronXmlFile()), Nothing)
        Dim members As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(TestElementPresenter).GetField("ansurTestElementObject", members).GetValue(test).Result = result
        GetType(TestElementPresenter).GetField("testSetUpObj", members).SetValue(test, setup)
        GetType(TestElementPresenter).GetField("_frmTestGuide", members).SetValue(test, Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(PlugInView.TestGuideScreen)))
        GetType(TestElementPresenter).GetMethod("CreateResultObject", members).Invoke(test, New Object() {False})
        Dim rows As List(Of PlugInDTO.TestGuideResults) = CType(TestElementPresenter.LImitValuesList.Last().Key, List(Of PlugInDTO.TestGuideResults))
        Assert.Equal("", rows.Find(Function(row) row.KeyName = parameter.KeyName).High)
        PlugInView.ToolbarView.str_prevchecked = Nothing
    End Sub

End Class
