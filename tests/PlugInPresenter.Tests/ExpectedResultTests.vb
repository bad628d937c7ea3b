Imports PlugInPresenter
Imports Xunit

' The limits dialog: each checked parameter becomes a limit, with the limit operations unless its
' setting is None (the grid holds the translated text); unchecked ones give none.
Public Class ExpectedResultTests
    Inherits PastTheLicence

    <Fact>
    Public Sub CheckedParametersBecomeLimits()
        Dim dialog As New FakeView(Of IExpectedResultView)
        Dim fullBreath As PlugInDTO.IFullBreathParameterTest = service.LoadCustomControl(1000)
        Dim parameters = fullBreath.ParameterSetting.ParameterList
        For Each parameter As PlugInDTO.FullBreathParameterDetails In parameters
            parameter.Checked = False
        Next
        parameters(0).Checked = True
        parameters(0).Settings = "None"
        parameters(1).Checked = True
        parameters(1).Settings = "Y"

        Call New ExpectedResultPresenter(dialog.View) With {.FullBreathObject = fullBreath}.ParseLimitsToDialog(1000)

        Dim limits As List(Of Object()) = dialog.CallsOf("DefineLimits")
        Assert.Equal(2, limits.Count)
        Assert.Equal({parameters(0).KeyName, parameters(0).DisplayName, parameters(0).UnitSelected, Nothing}, limits(0))
        Assert.Equal({parameters(1).KeyName, parameters(1).DisplayName, parameters(1).UnitSelected, "<op>Y;X+Y;X+(X*Y%)</op>"}, limits(1))
        Assert.Single(dialog.CallsOf("ShowLimits"))
    End Sub

End Class
