' Plots one snapshot waveform on a GraphView's iPlot control and keeps its axes, legends, value
' labels and scale settings in step, behind the IGraphPipeline interface. Initialize binds the
' view, waveform channel and both axes, and clears and hides the breath and level-line channels.
' It shows or hides labels and legends by graph title and type, then forces auto-scaling and sets
' up both axes. SetGraphSettings supplies the start time and length that the X axis and DrawValue
' use to size the span. DrawValue turns timestamps into x positions relative to that start, using
' state shared through isStarted. StoreSettings writes the axis, legend, label and cursor state
' back into a settings object.
Imports AnsurLng
Imports AnsurTypeLib
Imports Common
Imports iPlotLibrary

Public Class SnapshotPipeline
    Implements IGraphPipeline

#Region "Variables"
    ''' <summary>
    ''' Assigned only by a non-Nothing graph in Initialize; every other member dereferences it, so
    ''' Initialize must run first.
    ''' </summary>
    Private ucGraphView As GraphView
    Private ipcWaveform As iPlotChannelX
    Private ipxXAxis As iPlotAxisX
    Private ipxYAxis As iPlotAxisX
    Private limit As ILimit
    Private hasDetectLevel As Boolean
    ''' <summary>
    ''' Counts DrawValue calls since the last Initialize, which resets it to zero.
    ''' </summary>
    Private currentXValue As Long
    Private snapshotStartTime As Long
    ''' <summary>
    ''' Holds the requested length plus one, and is the right edge used for ScrollMax and for every
    ''' auto X span.
    ''' </summary>
    Private snapshotLength As Single
    Private snapshotXOffset As Long
    Private commonObject As New PlugInConstants
    Private valueDisplay As Boolean
    ''' <summary>
    ''' The x value of the last DrawValue call, used to detect a timestamp that goes backwards.
    ''' </summary>
    Private PreviousXaxisTime As Double
    ''' <summary>
    ''' Grows each time a timestamp goes backwards and is never reset inside this class, so x keeps
    ''' rising across wraps.
    ''' </summary>
    Private wrapXAxisOffset As Double
    Private isSnapshotStarted As Boolean
    ''' <summary>
    ''' The last span chosen by SetXScale; it drives the one-step scaling and is what CurrentX
    ''' returns.
    ''' </summary>
    Private previousSpan As Integer
    ''' <summary>
    ''' minSpan and maxSpan are set only by an auto-scaling SetXScale call, so a manual call clamps
    ''' against the bounds from the last auto call.
    ''' </summary>
    Private minSpan As Integer
    Private maxSpan As Integer
    Private testResultView As Boolean
    Private firstXAxisTime As Double = 0.0
    ''' <summary>
    ''' Shared by every instance; DrawValue sets it True and nothing in this class sets it back to
    ''' False, so the first-timestamp offset is taken once until outside code resets it.
    ''' </summary>
    Public Shared isStarted As Boolean
#End Region
#Region "Log Error"
    ''' <summary>
    ''' Joins the message and the exception text with no separator before logging. If logging itself
    ''' fails, the failure goes to the trace output and is rethrown.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal [exception] As String, Optional ByVal messageType As EnumMessageType = EnumMessageType.ERROR_MESSAGE)
        Try
            Dim sb As New Text.StringBuilder
            sb.Append(text)
            sb.Append([exception])
            LogClass.LogMessages(Me, sb.ToString(), messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region
#Region "CurrentX"
    ''' <summary>
    ''' Reports the last X span set by SetXScale, not a sample position.
    ''' </summary>
    Public ReadOnly Property CurrentX() As Integer Implements IGraphPipeline.CurrentX
        Get
            Return Me.previousSpan
        End Get
    End Property
#End Region
#Region "DisplayValue"
    Public Property DisplayValue() As Boolean
        Get
            Return valueDisplay
        End Get
        Set(ByVal value As Boolean)
            valueDisplay = value
        End Set
    End Property
#End Region
#Region "UpdatePlot"

#Region "Clear"
    Public Sub Clear() Implements IGraphPipeline.Clear
        Me.ipcWaveform.Clear()
    End Sub
#End Region
#Region "BeginUpdate"
    Public Sub BeginUpdate() Implements IGraphPipeline.BeginUpdate
        Me.ucGraphView.PlotObject.BeginUpdate()
    End Sub
#End Region
#Region "Initialize"
    ''' <summary>
    ''' Must run before SetGraphSettings, SetXScale, SetYScale or DrawValue, because it assigns the
    ''' axis and channel fields they use. A Nothing graph keeps the view bound by an earlier call.
    ''' </summary>
    Public Sub Initialize(ByVal graph As GraphView, ByVal graphData As IGraphData, ByVal startPos As Integer, Optional ByRef previousData As Boolean = False, Optional ByVal resultView As Boolean = False, Optional ByVal limitsApplied As String = "") Implements IGraphPipeline.Initialize
        Try
            Me.testResultView = resultView
            If Not graph Is Nothing Then
                Me.ucGraphView = graph
            End If
            If Not Me.ucGraphView Is Nothing Then
                ' Event handling stays off while channels, limits and labels are reset, and is
                ' turned back on after both axes are set up.
                Me.ucGraphView.HandleEvents = False
                Me.currentXValue = 0
                Dim ipo As AxiPlotLibrary.AxiPlotX = Me.ucGraphView.PlotObject
                Me.ipcWaveform = ipo.Channel(GraphChannel.Waveform)
                Me.ipcWaveform.Clear()
                Me.ipcWaveform.Color = Convert.ToUInt32(&HFFFFFF)  'Gets/sets channel color
                Me.ipcWaveform.TraceLineStyle = TxiPlotLineStyle.ipsSolid
                Me.ipxXAxis = ipo.XAxis(0)
                Me.ipxYAxis = ipo.YAxis(0)
                ' Initialise annotations and limit to invisible
                With ipo.Channel(GraphChannel.DetectedBreath)
                    .Clear()
                    .Visible = False
                End With
                With ipo.Channel(GraphChannel.DeletedBreath)
                    .Clear()
                    .Visible = False
                End With
                With ipo.Channel(GraphChannel.UndeletedBreath)
                    .Clear()
                    .Visible = False
                End With
                With ipo.Channel(GraphChannel.DetectedLevelLine)
                    .Clear()
                    .Visible = False
                End With
                With ipo.Channel(GraphChannel.DeletedLevelLine)
                    .Clear()
                    .Visible = False
                End With
                With ipo.Channel(GraphChannel.UndetectedLevelLine)
                    .Clear()
                    .Visible = False
                End With
                With ipo.Channel(GraphChannel.MinimumLine)
                    .Clear()
                    .Visible = False
                End With
                With ipo.Channel(GraphChannel.MaximumLine)
                    .Clear()
                    .Visible = False
                End With
                With ipo.Channel(GraphChannel.AverageLine)
                    .Clear()
                    .Visible = False
                End With
                ipo.UpdateFrameRate = 0
                ipo.AutoFrameRate = False
                ' Initialize limit
                If ucGraphView.PlotObject.LimitCount = 0 Then
                    Me.ucGraphView.InitLimit()
                End If
                ' Flow is recognised by comparing the title with the language set's translation,
                ' so the detect-level line and limit depend on the displayed text.
                If graphData.Title = Me.commonObject.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                    With ipo.Limit(GraphLimit.VerticalLimit)
                        .Visible = (Me.hasDetectLevel And graphData.Settings.ShowDetectLevel)
                    End With
                    With ipo.Limit(GraphLimit.HundredPercentLimit)
                        .Visible = False
                    End With
                    With ipo.Annotation(GraphAnnotation.Minimum)
                        .Visible = False
                    End With
                    With ipo.Annotation(GraphAnnotation.Maximum)
                        .Visible = False
                    End With
                    With ipo.Annotation(GraphAnnotation.Average)
                        .Visible = False
                    End With
                Else
                    With ipo.Limit(GraphLimit.VerticalLimit)
                        .Visible = False
                    End With
                End If
                With ucGraphView
                    If graphData.Title = Me.commonObject.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                        ' hasDetectLevel is recomputed on every Initialize, which overrides any
                        ' earlier SetDetectLevel call for a graph that is not Flow.
                        Me.hasDetectLevel = True
                        With .Legend(GraphLegend.DetectedLevel)
                            .Visible = Me.hasDetectLevel
                            ' CShort(True) is -1, and -1 \ -1 is 1, which CBool turns into True;
                            ' False gives 0 and stays False.
                            .Value = CBool(CShort(graphData.Settings.ShowDetectLevel) \ -1)
                        End With
                    Else
                        Me.hasDetectLevel = False
                        With .Legend(GraphLegend.DetectedLevel)
                            .Visible = False
                            .Value = False
                        End With
                    End If
                    With .Legend(GraphLegend.Limit)
                        .Visible = False
                        .Value = CBool(CShort(graphData.Settings.ShowLimits) \ -1)
                    End With
                    .Legend(GraphLegend.MinimumAnnotation).Visible = False
                    .Legend(GraphLegend.MaximumAnnotation).Visible = False
                    .Legend(GraphLegend.AverageAnnotation).Visible = False
                    Me.ucGraphView.lblCurrentCaption.Visible = True
                    Me.ucGraphView.lblCurrentValue.Visible = True
                    Me.ucGraphView.lblMaxCaption.Visible = True
                    Me.ucGraphView.lblMaxValue.Visible = True
                    Me.ucGraphView.lblMinCaption.Visible = True
                    Me.ucGraphView.lblMinValue.Visible = True
                    Me.ucGraphView.lblMaxCaption.Visible = True
                    Me.ucGraphView.lblMaxValue.Visible = True
                    Me.ucGraphView.lblAvgCaption.Visible = True
                    Me.ucGraphView.lblAvgValue.Visible = True
                    Me.ucGraphView.ScaleButtonX.imgScale1.Visible = False
                    Me.ucGraphView.ScaleButtonX.imgScale3.Visible = False
                    ' The stacked labels are shown only for a snapshot graph whose title matches
                    ' the translated Volume text and whose view is in stacked mode.
                    If graphData.GraphType = GraphType.SnapshotGraph Then
                        If graphData.Title = Me.commonObject.LanguageSet.Translate("VTPlus", "20261::Volume") Then
                            If Me.ucGraphView.StackedDisplay = True Then
                                Me.ucGraphView.lblStackedCaption.Visible = True
                                Me.ucGraphView.lblStackedValue.Visible = True
                                Me.ucGraphView.lblStackedCaption.BringToFront()
                                Me.ucGraphView.lblStackedValue.BringToFront()
                            Else
                                Me.ucGraphView.lblStackedCaption.Visible = False
                                Me.ucGraphView.lblStackedValue.Visible = False
                            End If
                        Else
                            Me.ucGraphView.lblStackedCaption.Visible = False
                            Me.ucGraphView.lblStackedValue.Visible = False
                        End If
                    End If
                    ' The leak-rate and volume-lost labels follow DisplayValue, so that property
                    ' must be set before Initialize for the labels to match it.
                    If graphData.GraphType = GraphType.SnapshotGraph Then
                        If Me.DisplayValue Then
                            Me.ucGraphView.lblLeakRate.Visible = True
                            Me.ucGraphView.lblLeakRateValue.Visible = True
                            Me.ucGraphView.lblLeakRate.BringToFront()
                            Me.ucGraphView.lblLeakRateValue.BringToFront()
                            Me.ucGraphView.lblVolumeLost.Visible = True
                            Me.ucGraphView.lblVolumeLostValue.Visible = True
                        Else
                            Me.ucGraphView.lblLeakRate.Visible = False
                            Me.ucGraphView.lblLeakRateValue.Visible = False
                            Me.ucGraphView.lblVolumeLost.Visible = False
                            Me.ucGraphView.lblVolumeLostValue.Visible = False
                        End If
                    End If
                End With
            End If
            If graphData.Settings.ShowCursor = True Then
                Me.ucGraphView.ShowCursor(CType(graphData.Settings, GraphSettings))
            End If
            ' Auto-scaling is forced on the caller's settings for both axes, so InitXAxis and
            ' InitYAxis always take their auto branch from here and overwrite any stored manual
            ' scale.
            With graphData
                .Settings.AutoScaleY = True
                .Settings.AutoScaleX = True
                Me.InitXAxis(.Settings)
                Me.InitYAxis(.Settings)
                ' The unit is shown in square brackets, for example a unit of L/s gives [L/s].
                Me.ipxYAxis.Title = "[" & .Unit & "]"
            End With
            Me.ucGraphView.HandleEvents = True
        Catch ex As GasFlowAnalyzerException
            LogError("Exception while Initialising SnapshotData", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while Initialising SnapshotData", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Initialising SnapshotData", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region
#Region "DrawValue"
    Public Sub DrawValue(ByVal value1 As Single, ByVal value2 As Single, Optional ByVal showpreviousData As Boolean = False, Optional ByVal flowZero As Boolean = False, Optional ByVal o2Calibration As Boolean = False, Optional ByVal xAxisTime As Double = 0.0, Optional ByVal breathDetect As Boolean = False, Optional ByVal typeOfGraph As String = "", Optional ByVal rMinDraw As Double = 0.0, Optional ByVal rMaxDraw As Double = 0.0, Optional ByVal rAvgDraw As Double = 0.0) Implements IGraphPipeline.DrawValue
        ' With this statement, any statement that fails is skipped and the next one runs, so
        ' drawing carries on past an error.
        On Error Resume Next
        ' The visible span is reset from the snapshot settings on every point; with start 5 and
        ' length 60 (stored as 61), the span is 56.
        ipxXAxis.Span = snapshotLength - snapshotStartTime
        Me.ucGraphView.PlotObject.Channel(GraphChannel.UndeletedBreath).Visible = False
        Me.ipcWaveform.Visible = True
        If isStarted = False Then
            ' The offset is how far the first timestamp lies from the start time. For example,
            ' with start 5 and first xAxisTime 12, the offset is 7, so the first point is plotted
            ' at x = 5. A first timestamp at or below the start gives an offset of zero or less, so
            ' the first point lands at the start time too.
            firstXAxisTime = xAxisTime - snapshotStartTime
        End If
        ' A sample whose value1 equals 10000000.0 adds no point, but it still updates
        ' PreviousXaxisTime and the counter below.
        If value1 <> 10000000.0 Then
            ' Removing the first-sample offset puts the first point at snapshotStartTime, and each
            ' later point at the same distance from it as in the source timestamps.
            xAxisTime = xAxisTime - firstXAxisTime
            ' This keeps x from going backwards when a timestamp is smaller than the previous one.
            ' For example, previous 30 and new 2 gives 32; the later samples keep that offset, so
            ' 3 gives 33.
            If Me.PreviousXaxisTime > xAxisTime + wrapXAxisOffset Then
                wrapXAxisOffset = Me.PreviousXaxisTime
            End If
            xAxisTime = xAxisTime + wrapXAxisOffset
            Me.ipcWaveform.AddXY(xAxisTime, value1)
        End If
        ' Saving the adjusted x is what lets the next call detect a backwards step.
        Me.PreviousXaxisTime = xAxisTime
        isStarted = True
        Me.currentXValue += 1
    End Sub
#End Region
#Region "EndUpdate"
    Public Sub EndUpdate() Implements IGraphPipeline.EndUpdate
        Me.ucGraphView.PlotObject.EndUpdate()
    End Sub
#End Region

#End Region
#Region "GetXLabel"
    ''' <summary>
    ''' CInt rounds to the nearest whole second, with halves going to the even number, so 2.5
    ''' becomes 2 and 3.5 becomes 4 before the time string is built.
    ''' </summary>
    Public Function GetXLabel(ByVal value As Object) As String Implements IGraphPipeline.GetXLabel
        GetXLabel = BaseConverter.SecondsToTimeString(CInt(value))
    End Function
#End Region
#Region "LegendChange"
    Public Sub LegendChange(ByVal legendId As Integer, ByVal value As Boolean) Implements IGraphPipeline.LegendChange
        ' Only the detected-level legend has an effect, and only while this graph has a detect
        ' level; other legend ids are ignored.
        If legendId = GraphLegend.DetectedLevel And Me.hasDetectLevel Then
            Me.ucGraphView.PlotObject.Limit(GraphLimit.VerticalLimit).Visible = value
        End If
    End Sub
#End Region
#Region "SetDetectLevel"
    ''' <summary>
    ''' Places the two limit lines symmetrically around zero; a level of 0.5 gives lines at 0.5 and
    ''' -0.5.
    ''' </summary>
    Public Sub SetDetectLevel(ByVal level As Single) Implements IGraphPipeline.SetDetectLevel
        Me.hasDetectLevel = True
        With Me.ucGraphView.PlotObject.Limit(GraphLimit.VerticalLimit)
            .Line1Position = CDbl(level)
            .Line2Position = CDbl(-level)
        End With
        Me.ucGraphView.Legend(GraphLegend.DetectedLevel).Visible = True
    End Sub
#End Region
#Region "SetGraphSettings"
    ''' <summary>
    ''' Dereferences the X axis, so it needs a prior Initialize. Length is stored plus one: start 0
    ''' and length 60 give a scroll range to 61.
    ''' </summary>
    Public Sub SetGraphSettings(ByVal startTime As Integer, ByVal length As Integer, ByVal interval As Integer) Implements IGraphPipeline.SetGraphSettings
        Me.snapshotStartTime = startTime
        Me.snapshotLength = length + 1
        Me.snapshotXOffset = interval
        Me.ipxXAxis.ScrollMax = CDbl(length + 1)
    End Sub
#End Region
    Public Sub SetLimit(ByVal limit As AnsurTypeLib.ILimit) Implements IGraphPipeline.SetLimit
    End Sub
#Region "Set Scale Boundaries"
    Public Sub SetScaleBoundaries(ByVal min As Single, ByVal span As Single) Implements IGraphPipeline.SetScaleBoundaries
    End Sub
#End Region
#Region "SetScaleX"
    ''' <summary>
    ''' Auto mode shows the whole snapshot minus one unit. With start 0 and snapshotLength 61, the
    ''' span is 61, and so is maxSpan, and the equality check below cuts the span to 60.
    ''' </summary>
    Public Sub SetXScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetXScale
        Dim ipa As iPlotAxisX = Me.ipxXAxis
        With ipa
            If autoScale Then
                ' Set maximum viewable scale
                min = Me.snapshotStartTime
                span = Me.snapshotLength - Me.snapshotStartTime
                minSpan = 0
                maxSpan = CType(span, Integer)
            Else
                ' Never get below visible scale. no need for zooming since screen or graph width limits zoom qty
                If span < minSpan Then
                    span = minSpan
                ElseIf span > maxSpan Then
                    span = maxSpan
                Else
                    ' Moving between allowed values. Stepping one at the time since zooming is not preferred
                    ' so we use fine scaling.
                    If Me.previousSpan = span And span <= maxSpan And span > 0 And Not ScaleXView.IsScaleMax Then
                        span -= 1
                    ElseIf Me.previousSpan = span And span <= maxSpan And span > 0 And ScaleXView.IsScaleMax Then
                        span += 1
                    End If
                End If
            End If
            ' Ensure we never exceed the visible length
            If span = maxSpan Then
                span -= 1
            End If
            If span = 0 Then
                span += 1
            End If
            Me.previousSpan = CType(span, Integer)
            ' A start that would push the window past ScrollMax goes back to ScrollMin rather than
            ' to the last valid start; with ScrollMax 61, span 20 and min 50, min becomes
            ' ScrollMin.
            If min < .ScrollMin Then
                min = .ScrollMin
            ElseIf min > .ScrollMax - span Then
                min = .ScrollMin
            End If
            ' Set values
            If .Span <> span Then
                .Span = span
            End If
            If .Min <> min Then
                .Min = min
            End If
        End With
    End Sub
#End Region
#Region "SetScaleY"
    Public Sub SetYScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetYScale
        With Me.ipxYAxis
            If autoScale Then
                ' Set maximum viewable scale
                .TrackingEnabled = True
                With Me.ipcWaveform
                    ' With running Y values from 2 to 12, the span is 12 and min is 0.8, so the
                    ' view runs from 0.8 to 12.8, 1.2 below and 0.8 above the data.
                    span = (.RunningYMax - .RunningYMin) * 1.2 ' Make the scale min & max a bit outside boundaries
                    If span < 0 Then
                        span = 1 'No curve
                    End If
                    min = .RunningYMin - (span * 0.1)
                    ' The comparison is exact; only a min of exactly 1.0E+300 resets the scale to
                    ' 0 through 1.
                    If min = 1.0E+300 Then ' Check invalid value
                        min = 0
                        span = 1
                    End If
                End With

                ' A flat curve is centred in a span of 2; a constant value of 5 gives 4 to 6.
                If span = 0 Then
                    span = 2
                    min -= 1 'This to see data when span=0 
                End If
            Else
                ' Manual mode uses the caller's min and span unchanged.
                .TrackingEnabled = False
            End If
            ' Set values
            .Min = min
            .Span = span
        End With
    End Sub
#End Region
#Region "StoreSettings"
    ''' <summary>
    ''' Copies the current axis, legend, label and cursor state into the settings; InitXAxis and
    ''' InitYAxis call it after every axis setup.
    ''' </summary>
    Public Sub StoreSettings(ByVal graphSettings As IGraphSettings) Implements IGraphPipeline.StoreSettings
        Try
            With graphSettings

                .TstResultViewMinX = Me.ipxXAxis.Min
                .TstResultViewMaxX = Me.ipxXAxis.Max
                .TstResultViewMaxY = Me.ipxYAxis.Max
                .TstResultViewMinY = Me.ipxYAxis.Min
                ' X Scale
                .AutoScaleX = Me.ucGraphView.ScaleButtonX.AutoScale
                .MinX = Me.ipxXAxis.Min
                ' MaxX is rebuilt from min plus span, so min 10 and span 20 store 30.
                .MaxX = .MinX + Me.ipxXAxis.Span
                ' Y Scale
                .AutoScaleY = Me.ucGraphView.ScaleButtonY.AutoScale
                ' When the Y minimum is 1.0E+300 the write is skipped, so MaxY below is built from
                ' the MinY the settings already held.
                If Not (Me.ipxYAxis.Min = 1.0E+300) Then
                    .MinY = Me.ipxYAxis.Min
                End If
                .MaxY = .MinY + Me.ipxYAxis.Span
                ' Legend
                .ShowDetectLevel = Me.ucGraphView.Legend(GraphLegend.DetectedLevel).Value
                .ShowLimits = Me.ucGraphView.Legend(GraphLegend.Limit).Value
                ' The stacked, leak-rate and volume-lost flags are taken from label visibility,
                ' which Initialize sets from the title, stacked mode and DisplayValue.
                .ShowStacked = Me.ucGraphView.lblStackedCaption.Visible
                .ShowLeakRate = Me.ucGraphView.lblLeakRate.Visible
                .ShowVolumeLost = Me.ucGraphView.lblVolumeLost.Visible
                ' Cursor positions are copied only while the cursor is visible; otherwise just
                ' ShowCursor is cleared and the stored positions are left as they were.
                If Me.ucGraphView.CursorVisible Then
                    graphSettings.ShowCursor = True
                    graphSettings.CursorHorizontalPoint1 = Me.ucGraphView.GetCursorHorizontalPosition1
                    graphSettings.CursorHorizontalPoint2 = Me.ucGraphView.GetCursorHorizontalPosition2
                    graphSettings.HorizontalDifference = Me.ucGraphView.GetCursorHorizontalDifference
                    graphSettings.CursorHorizontalPercentPoint1 = Me.ucGraphView.GetCursorHorizontalPercentPosition1
                    graphSettings.CursorHorizontalPercentPoint2 = Me.ucGraphView.GetCursorHorizontalPercentPosition2
                    graphSettings.CursorVerticalPoint1 = Me.ucGraphView.GetCursorVerticalPosition1
                    graphSettings.CursorVerticalPoint2 = Me.ucGraphView.GetCursorVerticalPosition2
                    graphSettings.VerticalDifference = Me.ucGraphView.GetCursorVerticalDifference
                    graphSettings.CursorVerticalPercentPoint1 = Me.ucGraphView.GetCursorVerticalPercentPosition1
                    graphSettings.CursorVerticalPercentPoint2 = Me.ucGraphView.GetCursorVerticalPercentPosition2
                Else
                    graphSettings.ShowCursor = False
                End If
            End With
        Catch ex As GasFlowAnalyzerException
            LogError("Exception while StoreSettings", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while StoreSettings", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while StoreSettings", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region
#Region "InitXAxis"

#Region "Private Sub InitXAxis"
    ''' <summary>
    ''' The auto branch uses the fields from SetGraphSettings, so if that has not been called both
    ''' are zero and the axis starts at 0 with a span of 0.
    ''' </summary>
    Private Sub InitXAxis(ByVal igsSettings As IGraphSettings)
        With Me.ipxXAxis
            .TrackingEnabled = False
            ucGraphView.ScaleButtonX.AutoScale = True
            If igsSettings.AutoScaleX Then
                .Min = CDbl(Me.snapshotStartTime)
                .Span = CDbl(Me.snapshotLength - Me.snapshotStartTime)
                ucGraphView.ScaleButtonX.AutoScale = True
            Else
                .Min = igsSettings.MinX
                .Span = igsSettings.MaxX - igsSettings.MinX
                ucGraphView.ScaleButtonX.AutoScale = False
            End If
            ' Ticks start at the snapshot start with a step of one, and scrolling is confined to
            ' the start through snapshotLength.
            .DesiredIncrement = 1
            .DesiredStart = CDbl(Me.snapshotStartTime)
            .Enabled = True
            .ScrollMin = CDbl(Me.snapshotStartTime)
            .ScrollMax = CDbl(Me.snapshotLength)
            '*****************************************************************************
            'ScrollMinMaxEnabled must be true to fix the Scroll bar data
            '*****************************************************************************
            .ScrollMinMaxEnabled = True
        End With
        Me.StoreSettings(igsSettings)
    End Sub
#End Region

#End Region
#Region "InitYAxis"

#Region "Private Sub InitYAxis"
    ''' <summary>
    ''' Auto mode enables tracking with a step of 5; manual mode applies the stored MinY and MaxY,
    ''' so MinY 0 and MaxY 50 give a span of 50.
    ''' </summary>
    Private Sub InitYAxis(ByVal igsSettings As IGraphSettings)
        With Me.ipxYAxis
            If igsSettings.AutoScaleY Then
                .TrackingEnabled = True
                .DesiredIncrement = 5
                ucGraphView.ScaleButtonY.AutoScale = True
                ' Only an exact span of 1.0E-300 is replaced by the range 0 through 1.
                If .Span = 1.0E-300 Then
                    .Span = 1
                    .Min = 0
                End If
            Else
                .TrackingEnabled = False
                .Min = igsSettings.MinY
                .Span = igsSettings.MaxY - .Min
                ucGraphView.ScaleButtonY.AutoScale = False
            End If
        End With
        Me.StoreSettings(igsSettings)
    End Sub
#End Region 'InitYAxis
#End Region
#Region "Show Value"
    ''' <summary>
    ''' Hands the array straight to the view, which does the display.
    ''' </summary>
    Public Sub ShowValue(ByVal value() As Double) Implements IGraphPipeline.ShowValue
        Try
            Me.ucGraphView.ShowValueInGraph = value
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region
    Public Sub New()
        MyBase.New()
        ' Assigns a second PlugInConstants, replacing the one created by the field initializer.
        Me.commonObject = New PlugInConstants
    End Sub
    ''' <summary>
    ''' Values 0 through 4 name the scale actions: increase, shift up, toggle auto, shift down and
    ''' decrease.
    ''' </summary>
    Public Enum EGraphScaleAction
        IncreaseScale = 0
        ShiftViewPointUp = 1
        ToggleAutoScale = 2
        ShiftViewPointDown = 3
        DecreaseScale = 4

    End Enum

    Public Sub SetXSpan(ByVal span As Integer) Implements IGraphPipeline.SetXSpan

    End Sub

    Public Sub ShowParamUnit(ByVal unitname As String) Implements IGraphPipeline.ShowParamUnit

    End Sub

    ''' <summary>
    ''' A fixed name that identifies this pipeline type.
    ''' </summary>
    Public ReadOnly Property PipelineName() As String Implements IGraphPipeline.PipelineName
        Get
            Return "SnapshotPipeline"
        End Get
    End Property
End Class
