''' <summary>
''' Describes a graph's data source: its title, optionally translated, its unit, settings, graph
''' type and parent, and how it attaches to, rescales and releases a pipeline.
''' </summary>
Public Interface IGraphData
	ReadOnly Property Title(Optional ByVal fTranslate As Boolean = True) As String
	ReadOnly Property Unit() As String
	Function HookPipeline(ByVal graphPipeline As IGraphPipeline, Optional ByVal resultView As Boolean = False)
	Function SyncXScale(ByVal minimumX As Integer, ByVal maximumX As Integer, ByVal autoScaleX As Boolean)
	Function ReleasePipeline(Optional ByVal storeSettings As Boolean = True)
	Property Settings() As IGraphSettings
   Property GraphType() As GraphType
   Property Parent() As IGraphDataParent
End Interface
