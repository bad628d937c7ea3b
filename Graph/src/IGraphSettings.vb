' Declares the stored state of one graph. It holds axis ranges and autoscale flags, a second range
' set for the test result view, flags for which overlays to show, and cursor positions in absolute
' and percent form. Save, Load and LoadSetting move these settings to and from XML elements. Two
' small Friend structures and the GraphType enumeration sit alongside.
#Region " Imports "

Imports AnsurTypeLib


#End Region

Public Interface IGraphSettings

#Region "Scroll bar settings"
	Property AutoScaleX() As Boolean
	Property AutoScaleY() As Boolean
	Property MaxX() As Double
	Property MinX() As Double
	Property High() As Double
	Property Low() As Double
	Property MaxY() As Double
	Property MinY() As Double
#End Region

#Region "Test result view scroll bar settings"
	''' <summary>
	''' These ranges are kept separately from the ones above, so the result view has its own scroll
	''' state.
	''' </summary>
	Property TstResultViewMaxX() As Double
	Property TstResultViewMinX() As Double
	Property TstResultViewHigh() As Double
	Property TstResultViewLow() As Double
	Property TstResultViewMaxY() As Double
	Property TstResultViewMinY() As Double
#End Region

#Region "Scale Setting "
	Property ShowDetectLevel() As Boolean
	Property ShowLimits() As Boolean
	Property ShowMax() As Boolean
	Property ShowMin() As Boolean
	Property ShowAvg() As Boolean
	Property ShowStacked() As Boolean
	Property ShowLeakRate() As Boolean
	Property ShowVolumeLost() As Boolean
#End Region

#Region "Save and Retrieve Ixeout"

	Function Save(ByVal xmlDocument As IXmlDocument) As IXmlElement
	Sub Load(ByVal ixeIn As IXmlElement)
	Sub LoadSetting(ByVal xmlElement As IXmlElement)
#End Region

#Region "Cursor settings"
	Property ShowCursor() As Boolean
	Property ShowPreviousData() As Boolean
	Property CursorHorizontalPoint1() As Double
	Property CursorHorizontalPoint2() As Double
	Property HorizontalDifference() As Double

	Property CursorVerticalPoint1() As Double
	Property CursorVerticalPoint2() As Double
	Property VerticalDifference() As Double

   Property IsStoreSettingsCalled() As Boolean

   Property CursorHorizontalPercentPoint1() As Double
   Property CursorHorizontalPercentPoint2() As Double
   Property CursorVerticalPercentPoint1() As Double
   Property CursorVerticalPercentPoint2() As Double
   Property PreviousXAxisTime() As Double
   Property CahedDataX() As List(Of Single)
   Property CahedDataY() As List(Of Single)
   Property LastDrawnValue() As Double
#End Region
End Interface


Friend Structure GMaxmin
   Dim GCurrent As Double
   Dim GIncrementIndex As Double
End Structure

Friend Structure GRecMaxmin
   Dim GRecCurrent As Double
   Dim GRecIncrementIndex As Double
End Structure

''' <summary>
''' Each alias has the same value as its base member, so value comparisons treat names like Trend
''' and GRAPH_TYPE_TREND as one type. For an aliased value, ToString may return any of the equal
''' names.
''' </summary>
Public Enum GraphType
	WaveformGraph
	TrendGraph
	SnapshotGraph
	LoopGraph
	RecordOption
	' Other names the views and presenters read for the same types.
	Graph = WaveformGraph
	eWaveform_Graph = WaveformGraph
	Trend = TrendGraph
	Trend3AxesType = TrendGraph
	GRAPH_TYPE_TREND = TrendGraph
	Snapshot = SnapshotGraph
	GRAPH_TYPE_NEW_SNAPSHOT = SnapshotGraph
	[Loop] = LoopGraph
	Record = RecordOption
	GRAPH_TYPE_INDIVIDUAL_RECORD = RecordOption
	' Menu entries that are no graph data.
	GRAPH_TYPE_PROBLEM_INFO
	GRAPH_TYPE_TREND_MEASUREMENT
	GRAPH_TYPE_INCOMP_TABLE
End Enum
