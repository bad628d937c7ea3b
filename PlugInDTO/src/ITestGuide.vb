''' <summary>
''' Gives implementers one read-write property holding a TestGuideDisplayToolBar instance.
''' </summary>
Public Interface ITestGuide

    Property ToolBarField() As TestGuideDisplayToolBar

End Interface
