' Declares the drawing pipeline that a graph data source hooks into. Initialize receives the
' GraphView, the data and a start position, DrawValue feeds samples, and the Set methods adjust
' scales, limits and spans. StoreSettings writes state back into an IGraphSettings.
#Region " Imports "

Imports AnsurTypeLib
#End Region

Public Interface IGraphPipeline
	ReadOnly Property CurrentX() As Integer
	ReadOnly Property PipelineName() As String

	Sub SetScaleBoundaries(ByVal min As Single, ByVal span As Single)
	''' <summary>
	''' previousData is ByRef, so an implementation can write a value back into the caller's
	''' variable.
	''' </summary>
	Sub Initialize(ByVal graph As GraphView, ByVal graphData As IGraphData, ByVal startPos As Integer, Optional ByRef previousData As Boolean = False, Optional ByVal resultView As Boolean = False, Optional ByVal limitsApplied As String = "")
	Sub Clear()

	Sub BeginUpdate()
	Sub LegendChange(ByVal legendId As Integer, ByVal value As Boolean)
   Sub EndUpdate()
   ''' <summary>
   ''' The optional Double arguments default to Nothing, which is 0 for Double, so an omitted
   ''' argument cannot be told apart from an explicit zero.
   ''' </summary>
   Sub DrawValue(ByVal value1 As Single, ByVal value2 As Single, Optional ByVal showpreviousData As Boolean = False, Optional ByVal flowZero As Boolean = False, _
   Optional ByVal o2Calibration As Boolean = False, Optional ByVal XAxisTime As Double = Nothing, Optional ByVal breathDetect As Boolean = False, Optional ByVal typeOfGraph As String = "", _
   Optional ByVal rMinDraw As Double = Nothing, Optional ByVal rMaxDraw As Double = Nothing, Optional ByVal rAvgDraw As Double = Nothing)
    
	Sub ShowParamUnit(ByVal unitname As String)
	Sub ShowValue(ByVal value() As Double)
	Sub SetLimit(ByVal limit As ILimit)
	Sub SetXSpan(ByVal span As Integer)
	Sub SetDetectLevel(ByVal level As Single)
	Sub SetGraphSettings(ByVal startTime As Integer, ByVal length As Integer, ByVal interval As Integer)
	Sub StoreSettings(ByVal graphSettings As IGraphSettings)

	Sub SetXScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean)
	Sub SetYScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean)
	Function GetXLabel(ByVal value As Object) As String
End Interface
