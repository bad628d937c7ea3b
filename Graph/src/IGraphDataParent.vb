''' <summary>
''' The owner of graph data: its graph type, a settable key, and its title, record key and comment.
''' </summary>
Public Interface IGraphDataParent
	ReadOnly Property ParentType() As GraphType
	Property Key() As String
	ReadOnly Property Title() As String
	ReadOnly Property KeyRecord() As String
	ReadOnly Property Comment() As String
End Interface
