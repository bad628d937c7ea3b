''' <summary>
''' Contract for a leak test's settings, help text, list items and Clone; unlike the other test
''' contracts shown here, it has no Isdragged member.
''' </summary>
Public Interface ILeakTest

    Property TestSettings() As TestSettings
    Property ParameterSetting() As ParameterSetting
    Property GraphSettings() As LeakTestGraphSettings
    Property GasSetting() As LeakTestGasSetting
    Property TestGuideSetting() As TestGuideSetting
    Property HelpText() As String

    Function GetListItem() As ListItem()
    Function Clone() As ILeakTest

End Interface
