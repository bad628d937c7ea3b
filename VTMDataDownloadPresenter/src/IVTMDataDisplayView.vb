''' <summary>
''' Contract the presenter drives: it sets port and file names, fills the grid, saves downloads,
''' closes.
''' </summary>
Public Interface IVTMDataDisplayView
    Property FileName() As String
    Sub LoadGrid(ByVal parsedListData() As String)
    Sub CreateMtrFile(ByVal vtmDataParser As Object)
    Property SelectedProtName() As String
    Sub Close(ByVal deviceCheck As Boolean)
    Sub SelectPort()
End Interface
