''' <summary>
''' Contract holding one test's five FullBreath setting groups, its help text and an Isdragged flag;
''' GetListItem returns FullBreathListItem entries and clone returns another
''' IFullBreathParameterTest.
''' </summary>
Public Interface IFullBreathParameterTest
    Property TestSettings() As FullBreathTestSettings
    Property ParameterSetting() As FullBreathParameterSetting
    Property GraphSettings() As FullBreathGraphSettings
    Property TestGuideSetting() As FullBreathTestGuideSetting
    Property GasSetting() As FullBreathGasSetting
    Property HelpText() As String

    Property Isdragged() As Boolean
    Function GetListItem() As FullBreathListItem()
    Function clone() As IFullBreathParameterTest
End Interface
