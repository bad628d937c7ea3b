Imports PlugInPresenter
Imports Xunit

' A preference changed on the preference screen, stored, and read back by the next screen.
Public Class PreferenceTests
    Inherits PastTheLicence

    Private Shared Function PreferenceView() As FakeView(Of IPreferenceView)
        Dim fake As New FakeView(Of IPreferenceView)
        fake.Values("AdvanceView") = New FakeView(Of IAdvancedView)().View
        fake.Values("GasTypeView") = New FakeView(Of IGasTypeView)().View
        fake.Values("VT305GasType") = New FakeView(Of IVT305GasType)().View
        fake.Values("CorrectionModeView") = New FakeView(Of ICorrectionModeView)().View
        fake.Values("VT305CorrectionMode") = New FakeView(Of IVT305CorrectionMode)().View
        Return fake
    End Function

    <Fact>
    Public Sub ChangedFlowUnitIsStoredAndSelectedNextTime()
        Dim screen As FakeView(Of IPreferenceView) = PreferenceView()
        Dim presenter As New PreferencePresenter(screen.View)
        presenter.LoadControls()
        Dim units As PlugInDTO.DeviceCommunicationDevicesDevicePreferenceUnitSettingsFlowUnitUnitName() = presenter.PreferenceEntity.UnitSettingsField.FlowUnit.UnitName
        Dim stored As Integer = Array.FindIndex(units, Function(u) u.UnitNameID = presenter.PreferenceEntity.UnitSettingsField.FlowUnit.SetValue)
        Assert.Equal(stored, screen.Values("FlowUnitSelectedIndex"))
        Assert.Equal(units.Length, screen.CallsOf("set_FlowUnitCombo").Count)

        ' The screen picks the last unit and is closed with OK.
        presenter.PreferenceEntity.UnitSettingsField.FlowUnit.SetValue = units(units.Length - 1).UnitNameID
        presenter.SetControls()

        Dim nextScreen As FakeView(Of IPreferenceView) = PreferenceView()
        Call New PreferencePresenter(nextScreen.View).LoadControls()
        Assert.NotEqual(stored, units.Length - 1)
        Assert.Equal(units.Length - 1, nextScreen.Values("FlowUnitSelectedIndex"))
    End Sub

End Class
