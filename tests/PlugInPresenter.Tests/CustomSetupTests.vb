Imports System.Windows.Forms
Imports ansurCore
Imports PlugInPresenter
Imports Xunit

' A test's setup through CustomSetupPresenter, called as CustomSetupView calls it.
Public Class CustomSetupTests
    Inherits PastTheLicence

    ' Answers as CustomSetupView does: its list counts the items loaded, its grids hold what was bound.
    Private Shared Function SetupView(ByVal testId As Long) As FakeView(Of ICustomSetupView)
        Dim fake As New FakeView(Of ICustomSetupView)
        Dim fbGrid As New DataGridView, ltGrid As New DataGridView, standardGrid As New DataGridView
        fake.Values("TestId") = testId
        fake.Handlers("get_ListItemCount") = Function(a) fake.CallsOf("LoadListItem").Count
        fake.Handlers("LoadFBDataGridItem") = Function(a) Bind(fbGrid, a(0))
        fake.Handlers("LoadLTDataGridItem") = Function(a) Bind(ltGrid, a(0))
        fake.Handlers("LoadFBStandardParameterUnit") = Function(a) Bind(standardGrid, a(0))
        fake.Handlers("get_FBDataGrid") = Function(a) fbGrid
        fake.Handlers("get_LTDataGrid") = Function(a) ltGrid
        fake.Handlers("get_FBStandardDataGrid") = Function(a) standardGrid
        fake.Handlers("GetFBLastSettingValue") = Function(a) New String(1) {}
        Return fake
    End Function

    Private Shared Function Bind(ByVal grid As DataGridView, ByVal source As Object) As Object
        grid.DataSource = source
        Return Nothing
    End Function

    Private Function Stored(ByVal testId As Long) As Object
        Return service.LoadCustomControl(testId)
    End Function

    ' No message box may stop an unattended run: each counts as already shown.
    Private Shared Function Presenter(ByVal fake As FakeView(Of ICustomSetupView)) As CustomSetupPresenter
        Return New CustomSetupPresenter(fake.View) With {.DurationMessage = True, .TrendTimeMessage = True, .SamplingPeriodMessage = True}
    End Function

    <Theory>
    <InlineData(1000L, "FBTestExecutionMinute", "FBTrendMinutesValue")>
    <InlineData(2000L, "LTTestExecutionMinuteValue", "LTTrendMinutesValue")>
    Public Sub SetupShowsInTheViewAndIsStoredInTheTemplate(ByVal testId As Long, ByVal minutesField As String, ByVal trendMinutesField As String)
        Dim fake As FakeView(Of ICustomSetupView) = SetupView(testId)
        Dim setup As CustomSetupPresenter = Presenter(fake)
        Dim test As Object = Stored(testId)
        setup.LoadUserControl(test, service.LoadPreference())
        Assert.Equal(test.GetListItem().Length, fake.CallsOf("LoadListItem").Count)
        Assert.Equal(CStr(test.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue), CStr(fake.Values(minutesField)))
        Assert.NotEmpty(fake.CallsOf("LoadLTSnapshotApplyTo").Concat(fake.CallsOf("LoadFBSnapshotApplyTo")))

        fake.Values(minutesField) = "7"
        setup.UpdateTestMinutes()
        fake.Values(trendMinutesField) = "3"
        setup.UpdateTrendMinutesValue()
        Dim template As AnsurTypeLib.IXmlElement = setup.SaveSetting(New GMetronXML().CreateMetronFile())

        Dim other As FakeView(Of ICustomSetupView) = SetupView(testId)
        Dim loaded As CustomSetupPresenter = Presenter(other)
        loaded.LoadUserControl(Stored(testId), service.LoadPreference())
        loaded.LoadSetting(template)
        Assert.Equal("7", CStr(other.Values(minutesField)))
        Assert.Equal("3", CStr(other.Values(trendMinutesField)))
    End Sub

    ' Continuous flow shows its test settings on the full breath tab and its graph settings on the
    ' leak test tab; a change goes into the continuous flow test.
    <Fact>
    Public Sub ContinuousFlowSetupShowsOnTheSharedTabsAndTakesAChange()
        Dim fake As FakeView(Of ICustomSetupView) = SetupView(3000)
        Dim setup As CustomSetupPresenter = Presenter(fake)
        Dim test As PlugInDTO.IContinuousFlowTest = Stored(3000)
        setup.LoadUserControl(test, service.LoadPreference())
        Assert.Equal(CStr(test.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue), CStr(fake.Values("FBTestExecutionMinute")))
        Assert.Equal(CStr(test.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value), CStr(fake.Values("LTTrendMinutesValue")))
        Assert.Equal(test.ParameterSetting.ParameterList.Count, CType(fake.View.LTDataGrid.DataSource, BindingSource).List.Count)
        ' The parameter and graph entries each hide the panel the other showed.
        For Each entry As Integer In {2, 1, 2, 1}
            fake.Values("ListSelectedIndex") = entry
            setup.ListSelectedIndexChange(3000)
            Assert.False(CBool(fake.Values(If(entry = 1, "LTGraphSettingVisible", "LTParameterSettingVisible"))))
        Next
        ' The test settings entry hides the parameter panel the entry before showed.
        fake.Values("ListSelectedIndex") = 0
        setup.ListSelectedIndexChange(3000)
        Assert.False(CBool(fake.Values("LTParameterSettingVisible")))

        fake.Values("FBTestExecutionMinute") = "7"
        setup.UpdateTestMinutes()
        Assert.Equal(7, test.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue)
    End Sub

End Class
