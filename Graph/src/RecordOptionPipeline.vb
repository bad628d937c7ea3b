Imports AnsurTypeLib
Imports AxiPlotLibrary
Imports iPlotLibrary
Imports System.Math
Imports Common

''' <summary>
''' Pipeline for the record option screen. Live data sweeps channel 3 across a window that wraps
''' over the x span, while replay draws from the record start to the record end.
''' </summary>
Public Class RecordOptionPipeline
    Implements IGraphPipeline

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Enumeration for adjusting the viewpoint of the graph
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Enum EGraphScaleAction
        IncreaseScale
        ShiftViewPointUp
        ToggleAutoScale
        ShiftViewPointDown
        DecreaseScale
    End Enum

#Region "RecordOptionPipeLine Declarations"

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Declarations for Graph, plots, axes, annotations and limits
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Private ucGraphView As GraphView                    'reference to the user control
    Private ipcWaveform As iPlotChannelX                'reference to the waveform
    Private ipaCursor As iPlotAnnotationX               'reference to the cursor
    Private ipxXAxis As iPlotAxisX                      'reference to the x axis
    Private ipxYAxis As iPlotAxisX                      'reference to the y axis
    Private iLimit As ILimit                            'limit for the y axis

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Declarations on pipelineLevel
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Private currentXValue As Long       'the x position (0 - 5999) where the new values
    'are drawn
    Private hasDetectLevel As Boolean   'show the detect level value
    Private showLimit As Boolean        'show the limits

    ''' <summary>
    ''' The variables used to try to grow the vertical scale by a minimum
    ''' percent of the positive and negative values recorded
    ''' </summary>
    ''' <remarks>
    ''' Declarations for AutoScaling
    ''' </remarks>
    Private autoScaleInitialized As Boolean = False  ' Place to specify whether this pipeline attempted auto scaling yet
    ''' <summary>
    ''' Both SetXScale and SetYScale write this flag, so whichever of them ran last decides whether
    ''' DrawValue auto scales.
    ''' </summary>
    Dim AutoScaleTrue As Boolean
    Private hasScaleBounds As Boolean = False  ' Place to specify whether this pipeline has non standard high/low scaling boundaries
    Private autoScaleYMin As Single                  ' Variable to track the minimum absolute value in the series
    Private autoScaleYMax As Single                  ' Variable to track the maximum absolute value in the series
    Private scaleBoundMin As Single                  ' Range Minumum value for Zoom select and Autoscale
    Private scaleBoundSpan As Single                 ' Range minumum span for Zoom and Autoscale
    Dim commonObject As New PlugInConstants


    Private valueDisplay As Boolean

    ''' <summary>
    ''' CInt throws OverflowException once the Long is outside the Integer range.
    ''' </summary>
    Public ReadOnly Property CurrentX() As Integer Implements IGraphPipeline.CurrentX
        Get
            Return CInt(currentXValue)
        End Get
    End Property

    Public Shared RecordOptionStartPos As Long

#End Region

    Private Shared IsScaleMaxValue As Boolean
    Public Shared Property IsScaleMax() As Boolean
        Get
            Return IsScaleMaxValue
        End Get
        Set(ByVal Value As Boolean)
            IsScaleMaxValue = Value
        End Set
    End Property

    ''' <summary>
    ''' These Shared fields are common to all instances. isRecordStartAfter and the record times
    ''' must be set before Initialize and SetXScale, because they choose the replay axis.
    ''' </summary>
    Public Shared isRecordStartAfter As Boolean
    Private minSpan As Integer
    Private maxSpan As Integer
    Public Shared isStarted As Boolean
    Public Shared RecordEndTime As Integer
    Public Shared RecordStartTime As Integer

    Public Sub New()
        commonObject = New PlugInConstants
    End Sub

#Region "Interface Methods"

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Begin transaction
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub BeginUpdate() Implements IGraphPipeline.BeginUpdate
        ' Each failure is logged with its stack trace and rethrown unchanged, so callers still see
        ' the original exception.
        Try
            ucGraphView.PlotObject.BeginUpdate()
        Catch g As GasFlowAnalyzerException
            LogError("Exception while Begin Update", g.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Begin Update", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Begin Update", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Clear values inside graph
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub Clear() Implements IGraphPipeline.Clear
        Try
            ipcWaveform.Clear()
        Catch g As GasFlowAnalyzerException
            LogError("Exception while Clearing recordpipeline", g.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Clearing recordpipeline", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Clearing recordpipeline", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' draws new values in the after session screen
    ''' </summary>
    ''' <param name="value1"></param>
    ''' <param name="value2"></param>
    ''' <param name="showpreviousData"></param>
    ''' <param name="flowZero"></param>
    ''' <param name="o2Calibration"></param>
    ''' <param name="xAxisTime"></param>
    ''' <param name="breathDetect"></param>
    ''' <param name="typeOfGraph"></param>
    ''' <remarks></remarks>
    Public Sub DrawValueAfter(ByVal value1 As Single, ByVal value2 As Single, Optional ByVal showpreviousData As Boolean = False, Optional ByVal flowZero As Boolean = False, Optional ByVal o2Calibration As Boolean = False, Optional ByVal xAxisTime As Double = 0.0, Optional ByVal breathDetect As Boolean = False, Optional ByVal typeOfGraph As String = "", Optional ByVal rMinDraw As Double = 0.0, Optional ByVal rMaxDraw As Double = 0.0, Optional ByVal rAvgDraw As Double = 0.0)
        'To maintain x axis timings properly in after screen
        'on resume all the values are drawn into graph so the graph gets refreshed and task completes at a time 
        'so that custom event is not invoked to see the updated timings in after test
        On Error Resume Next


        ' On Error Resume Next skips any failing step and continues with the next. Equal start and
        ' end times give a span of 1 so the axis never has zero width.
        If (RecordOptionPipeline.RecordEndTime = RecordOptionPipeline.RecordStartTime) Then
            ipxXAxis.Span = 1.0
        Else
            ipxXAxis.Span = RecordOptionPipeline.RecordEndTime - RecordOptionPipeline.RecordStartTime
        End If


        Me.ucGraphView.PlotObject.Channel(0).Visible = False

        'Store first x Value till iPlot refresh complete then graph redraws to center of the graph
        If Not RecordOptionPipeline.isStarted Then
            previousXAxisTime = 0.0
            wrapXAxisOffset = 0.0
            firstXAxisTime = xAxisTime - RecordOptionPipeline.RecordStartTime

        End If

        If value1 <> 10000000.0 Then

            xAxisTime = xAxisTime - firstXAxisTime

            ' A shifted time smaller than the previous one is placed after it so x keeps rising.
            ' For example, a previous time of 12 and a new time of 3 give 15; the later samples
            ' keep that offset, so 4 gives 16.
            If previousXAxisTime > xAxisTime + wrapXAxisOffset Then
                wrapXAxisOffset = previousXAxisTime
            End If
            xAxisTime = xAxisTime + wrapXAxisOffset
            ipcWaveform.AddXY(xAxisTime, value1)

        End If
        ' This stores the shifted time and runs even for skipped values.
        previousXAxisTime = xAxisTime   'added to store the x axis time for future use.

        ' isStarted is Shared, so the offset is captured once for every instance until isStarted
        ' is set to False again. A new instance created after that starts with an offset of 0.
        RecordOptionPipeline.isStarted = True

        ' This counts every call, including skipped values.
        currentXValue += 1
    End Sub


    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' draws new values
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub DrawValue(ByVal value1 As Single, ByVal value2 As Single, Optional ByVal showpreviousData As Boolean = False, Optional ByVal flowZero As Boolean = False, Optional ByVal o2Calibration As Boolean = False, Optional ByVal xAxisTime As Double = 0.0, Optional ByVal breathDetect As Boolean = False, Optional ByVal typeOfGraph As String = "", Optional ByVal rMinDraw As Double = 0.0, Optional ByVal rMaxDraw As Double = 0.0, Optional ByVal rAvgDraw As Double = 0.0) Implements IGraphPipeline.DrawValue

        'start drawing values on graph from left
        Try

            With ipcWaveform
                ' xSpan stays 0 until SetXScale runs, and Double Mod 0 gives NaN, so a 30 second
                ' window is assumed until then.
                If xSpan = 0 Then
                    xSpan = PlugInConstants.WaveformDefaultScale
                End If
                ' Live drawing sweeps left to right over the window. For example, with xSpan 30 a
                ' time of 47.5 is drawn at 17.5.
                xAxisTime = xAxisTime Mod xSpan    'to get repetitive time for values crossing current span value
                'This code is used to detect breath
                If previousXAxisTime > xAxisTime Then
                    'to clear Ineffective waveform when user taps on it and detect breath
                    ucGraphView.PlotObject.Channel(3).Clear()
                    For i As Double = 0 To ipxXAxis.Span - 1 Step 1
                        ipcWaveform.AddXNull(i)
                    Next
                End If

                ' Values equal to 10000000.0 are never plotted, but previousXAxisTime is still
                ' updated below, so the sweep check stays correct.
                If value1 <> 10000000.0 Then
                    .AddXY(xAxisTime, value1)
                End If
                previousXAxisTime = xAxisTime   'added to store the x axis time for future use in detect

            End With

            If AutoScaleTrue Then
                If Not autoScaleInitialized Then
                    Me.InitAutoScale(value1)
                End If
                Me.UpdateAutoScale(value1)
            End If
        Catch g As GasFlowAnalyzerException
            LogError("Exception while Drawing value in RecordPipeLine", g.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Drawing value in RecordPipeLine", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Drawing value in RecordPipeLine", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Shows values in Graph
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub ShowValue(ByVal value() As Double) Implements IGraphPipeline.ShowValue
        Try
            ucGraphView.ShowValueInGraph = value
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' End transaction
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub EndUpdate() Implements IGraphPipeline.EndUpdate
        Try
            ucGraphView.PlotObject.EndUpdate()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Returns readable string for xlabel values in Graph
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Function GetXLabel(ByVal value As Object) As String Implements IGraphPipeline.GetXLabel
        Try
            Return BaseConverter.SecondsToTimeString(CInt(value))
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Initializes the Graph pipeline
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub Initialize(ByVal graph As GraphView, _
                                    ByVal graphData As IGraphData, _
                                    ByVal startPos As Integer, _
                                    Optional ByRef previousData As Boolean = False, _
                                    Optional ByVal resultView As Boolean = False, _
                                    Optional ByVal limitsApplied As String = "") Implements IGraphPipeline.Initialize
        Try
            ' A Nothing graph keeps the view set by an earlier call.
            If Not graph Is Nothing Then
                Me.ucGraphView = graph
            End If
            If Not Me.ucGraphView Is Nothing Then
                ' Events stay off while the channels and axes are reset and are turned back on at
                ' the end. An exception before that point leaves HandleEvents False.
                Me.ucGraphView.HandleEvents = False 'prevent responding to events
                currentXValue = startPos

                With Me.ucGraphView.PlotObject
                    'init waveform channel 3
                    Me.ipcWaveform = .Channel(3)
                    Me.ipcWaveform.Clear()
                    Me.ipcWaveform.Color = &HFFFFFFUI
                    Me.ipcWaveform.TraceLineStyle = TxiPlotLineStyle.iplsSolid

                    Me.ipxXAxis = .XAxis(0)
                    Me.ipxYAxis = .YAxis(0)

                    'init the cursor
                    If Me.ipaCursor Is Nothing Then
                        Me.ucGraphView.InitCursor()
                    End If
                    Me.ipaCursor = .Annotation(0)
                    Me.ipaCursor.Visible = True

                    'init all others
                    With .Channel(2)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(5)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(6)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(7)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(8)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(9)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(10)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(1)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(0)
                        .Clear()
                        .Visible = False
                    End With
                    'refresh rate of 10 makes the graph smoother
                    .UpdateFrameRate = 10
                    .AutoFrameRate = True
                End With
                With Me.ucGraphView
                    'Hide the Record Option min max etc labels
                    Me.ipaCursor.Visible = False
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


                    'hide the value and value caption for stacked in record option screen of graph view 
                    'only for volume graph when initialize the graph, kept inside the if because 
                    'stacked is for only volume


                    If graphData.GraphType = GraphType.RecordOption Then
                        ' The title is compared with the translated text, so it matches only when
                        ' both come from the same language set. Graph types other than
                        ' RecordOption leave the stacked labels as they were.
                        If (graphData.Title = Me.commonObject.LanguageSet.Translate("VTPlus", "20261::Volume")) Then
                            If Me.ucGraphView.StackedDisplay Then
                                Me.ucGraphView.lblStackedCaption.Visible = True
                                Me.ucGraphView.lblStackedValue.Visible = True
                                Me.ucGraphView.lblStackedCaption.BringToFront()
                                Me.ucGraphView.lblStackedValue.BringToFront()
                            Else
                                Me.ucGraphView.lblStackedCaption.Visible = False
                                Me.ucGraphView.lblStackedValue.Visible = False
                            End If
                        Else
                            'set visibility to false if the graph is not of type Volume
                            Me.ucGraphView.lblStackedCaption.Visible = False
                            Me.ucGraphView.lblStackedValue.Visible = False
                        End If
                    End If
                    If graphData.GraphType = GraphType.RecordOption Then
                        ' DisplayValue has to be set before Initialize for these labels to follow
                        ' it.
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

                    'This is done to hide the Record button on flow and volume graph screens.
                    Me.ucGraphView.ScaleButtonX.imgScale1.Visible = False
                    Me.ucGraphView.ScaleButtonX.imgScale3.Visible = False

                    With .Legend(0)
                        ' hasDetectLevel is set only by SetDetectLevel, so the legend shows here
                        ' only if that ran first. CInt(True) is -1 in VB, so True gives 1 and maps
                        ' back to True, while False gives 0 and stays False.
                        .Visible = Me.hasDetectLevel
                        .Value = CBool(CInt(graphData.Settings.ShowDetectLevel) * -1)
                    End With
                    With .Legend(3)
                        ' This stays hidden until SetLimit is given a limit.
                        .Visible = False
                        .Value = graphData.Settings.ShowLimits
                    End With

                    .Legend(1).Visible = False
                    .Legend(2).Visible = False
                    .Legend(4).Visible = False

                    If graphData.Title = Me.commonObject.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                        ' Limits are created only when none exist. Limit 1 is the detect level
                        ' band and limit 0 the user limits, which start hidden on the flow graph.
                        If Me.ucGraphView.PlotObject.LimitCount = 0 Then
                            Me.ucGraphView.InitLimit()
                        End If
                        Me.ucGraphView.PlotObject.Limit(1).Visible = graphData.Settings.ShowDetectLevel
                        With Me.ucGraphView.PlotObject
                            Me.ucGraphView.PlotObject.Limit(0).Visible = False
                            Me.ucGraphView.PlotObject.Annotation(1).Visible = False 'To hide the Horizontal line in the Flow graph
                            Me.ucGraphView.PlotObject.Annotation(2).Visible = False 'To hide the Horizontal line in the Flow graph
                        End With
                    Else
                        Me.ucGraphView.PlotObject.Limit(1).Visible = False
                    End If
                End With
            End If

            If graphData.Settings.ShowCursor Then
                Me.ipaCursor.Visible = True
                Me.ucGraphView.ShowCursor(graphData.Settings)
            End If

            'init the axes
            With graphData
                ' Both flags are forced True on the caller's settings object, overwriting stored
                ' values. As a result the manual branches of InitXAxis, InitXAxisAfter and
                ' InitYAxis are never taken from here.
                .Settings.AutoScaleX = True
                .Settings.AutoScaleY = True

                If RecordOptionPipeline.isRecordStartAfter Then
                    InitXAxisAfter(.Settings)
                Else
                    InitXAxis(.Settings)

                End If
                InitYAxis(.Settings)

                ' For example, a unit of l/min becomes "[l/min]".
                Me.ipxYAxis.Title = "[" & .Unit & "]"
            End With


            Me.ucGraphView.HandleEvents = True
        Catch g As GasFlowAnalyzerException
            LogError("Exception while Initialising RecordOptionPipeLine", g.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Initialising RecordOptionPipeLine", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Initialising RecordOptionPipeLine", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Choose True value to add a Legend
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub LegendChange(ByVal legendId As Integer, _
                            ByVal value As Boolean) Implements IGraphPipeline.LegendChange
        Try
            ' Only legends 0 and 3 are handled; other ids are ignored. Legend 0 works only after
            ' SetDetectLevel, and legend 3 only after SetLimit was given a limit.
            Select Case legendId
                Case 0 'detectlevel
                    If Me.hasDetectLevel Then
                        Me.ucGraphView.PlotObject.Limit(1).Visible = value
                    End If
                Case 3 'limits
                    If Not Me.iLimit Is Nothing Then
                        Me.ucGraphView.PlotObject.Limit(0).Visible = value
                        Me.showLimit = value
                    End If
            End Select

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Sets Detect level to show the value in the graph
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub SetDetectLevel(ByVal level As Single) Implements IGraphPipeline.SetDetectLevel
        Try
            Me.hasDetectLevel = True
            'set the value
            With Me.ucGraphView.PlotObject.Limit(1)
                ' For example, a level of 3 draws lines at 3 and -3.
                .Line1Position = level
                'set the other line to the same but negative so the zero line is always
                'at zero and in the middle
                .Line2Position = -level
            End With


            Me.ucGraphView.Legend(0).Visible = True


        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Sets Graph Settings
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub SetGraphSettings(ByVal startTime As Integer, _
                                ByVal length As Integer, _
                                ByVal interval As Integer) _
                                Implements IGraphPipeline.SetGraphSettings

    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Set Limits
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub SetLimit(ByVal limit As ILimit) Implements IGraphPipeline.SetLimit
        Try
            Me.iLimit = limit
            ' A Nothing limit leaves the previous limit lines in place, but LegendChange then
            ' ignores legend 3.
            If Not Me.iLimit Is Nothing Then
                With Me.ucGraphView.PlotObject.Limit(0)
                    Dim hasLow As Boolean = False
                    Dim hasHigh As Boolean = False
                    ' A low limit alone draws one line at low, and a high limit alone draws one
                    ' line at high. When both are present a band is drawn from low to high.
                    If Me.iLimit.Defined(ELimitValueType.lvLow) Then
                        .Line1Position = Me.iLimit(ELimitValueType.lvLow)
                        hasLow = True
                    End If
                    If Me.iLimit.Defined(ELimitValueType.lvHigh) Then
                        If hasLow Then
                            .Style = TxiPlotLimitStyle.iplsBandY
                            .Line2Position = Me.iLimit(ELimitValueType.lvHigh)
                        Else
                            .Line1Position = Me.iLimit(ELimitValueType.lvHigh)
                            .Style = TxiPlotLimitStyle.iplsLineY
                        End If
                        hasHigh = True
                    End If
                    If Not hasHigh Then
                        .Style = TxiPlotLimitStyle.iplsLineY
                    End If
                End With
                Me.ucGraphView.Legend(3).Visible = True
            End If


        Catch ex As Exception
            Throw
        End Try

    End Sub
#Region "Autoscale Functions"
    ''' <summary>
    ''' Set the minimum value and the desired span for the Yaxis
    ''' </summary>
    ''' <param name="min">Minimum value of the axis when zoomed in </param>
    ''' <param name="span">Desired size of the axis when zoomed in </param>
    ''' <remarks></remarks>
    Public Sub SetScaleBoundaries(ByVal min As Single, ByVal span As Single) Implements IGraphPipeline.SetScaleBoundaries
        ' These bounds are read only by UpdateAutoScale.
        Me.scaleBoundMin = min
        Me.scaleBoundSpan = span
        Me.hasScaleBounds = True
    End Sub

#End Region

    Dim iOldSpan As Integer
    Dim prevSpan As Integer

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Sets XAxis
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub SetXScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetXScale
        Try
            AutoScaleTrue = autoScale
            If RecordOptionPipeline.isRecordStartAfter Then
                'adjust the window properly when scale buttons clicked
                maxSpan = RecordOptionPipeline.RecordEndTime - RecordOptionPipeline.RecordStartTime
                With ipxXAxis
                    If (autoScale) Then
                        ' Auto scale shows the whole recording and opens the manual range to 0
                        ' through its length.
                        min = RecordOptionPipeline.RecordStartTime
                        span = (RecordOptionPipeline.RecordEndTime - RecordOptionPipeline.RecordStartTime)
                        minSpan = 0
                        maxSpan = CInt(span)
                    Else
                        ' minSpan is 0 until an auto scale call sets it, so the lower clamp is 0.
                        If (span < minSpan) Then
                            span = minSpan

                        ElseIf (span > maxSpan) Then
                            span = maxSpan

                        ElseIf (prevSpan = span) And (span <= maxSpan) And (span > 0) And ScaleXView.IsScaleMax = False Then
                            span = span - 1
                        ElseIf (prevSpan = span) And (span <= maxSpan) And (span > 0) And ScaleXView.IsScaleMax = True Then
                            span = span + 1

                            If (span = 0) Then span = span + 1
                            If (span > maxSpan) Then span = maxSpan
                        End If
                    End If

                    prevSpan = CInt(span)

                    ' A start before ScrollMin, or one that would push the window past ScrollMax,
                    ' goes back to ScrollMin.
                    If min < .ScrollMin Then
                        min = .ScrollMin
                    ElseIf min > (.ScrollMax - span) Then
                        min = .ScrollMin
                    End If

                    If .Span <> span Then
                        .Span = span
                    End If
                    If .Min <> min Then
                        .Min = min
                    End If


                End With
            Else
                'adjust the window properly when scale buttons clicked
                If (autoScale) Then
                    ' The live window holds 30 seconds under auto scale. A manual span is kept
                    ' between 1 and 60, and it only steps by 1 when it is 5 or less. For example,
                    ' prevSpan 3 and span 3 give 2.
                    span = PlugInConstants.WaveformDefaultScale

                ElseIf (span < PlugInConstants.WaveformMinimumScale) Then
                    span = PlugInConstants.WaveformMinimumScale
                ElseIf (span > PlugInConstants.WaveformMaximumScale) Then
                    span = PlugInConstants.WaveformMaximumScale
                ElseIf (prevSpan = span) And (span <= PlugInConstants.WaveformMinimumSpanScale) And (span > 0) And ScaleXView.IsScaleMax = False Then
                    span = span - 1
                ElseIf (prevSpan = span) And (span <= PlugInConstants.WaveformMinimumSpanScale) And (span > 0) And ScaleXView.IsScaleMax = True Then
                    span = span + 1
                End If
            End If

            ' A zero span becomes 1. This happens, for example, in replay when the start and end
            ' times are equal and maxSpan is 0.
            If (span = 0) Then span = span + 1


            With Me.ipxXAxis
                iOldSpan = CInt(.Span)
                .Span = span
            End With
            ' DrawValue wraps time using this value. CInt rounds to even, so a span of 2.5 gives
            ' 2.
            xSpan = CInt(span)
            prevSpan = CInt(span)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Sets YAxis parameters like min span and autoscale
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub SetYScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetYScale
        Try

            If autoScale Then
                AutoScaleTrue = True
                Me.ipxYAxis.TrackingEnabled = True

                With Me.ipcWaveform

                    ' The tracked range is seeded from existing data only when the first point is
                    ' not null.
                    If .Count > 0 Then
                        If Not .DataNull(0) Then
                            Me.autoScaleYMin = CSng(.GetYMin)
                            Me.autoScaleYMax = CSng(.GetYMax)
                        End If
                    End If

                End With
                Dim Axis As iPlotLibrary.iPlotAxisX = Me.ipxYAxis
                'If the span is too large or invalid set it to something which looks nice
                With Axis
                    ' A span of 10000000.0 or more, a span of exactly 1.0E-300, or a min of
                    ' exactly 1.0E+300 resets the axis to 0 through 1. The same checks appear in
                    ' InitYAxis and UpdateAutoScale.
                    If .Span >= 10000000.0 Then
                        .Min = 0
                        .Span = 1
                    End If
                    If .Span = 1.0E-300 Then
                        .Span = 1
                        .Min = 0
                    End If
                    If .Min = 1.0E+300 Then
                        .Min = 0
                        .Span = 1
                    End If
                End With
            Else
                AutoScaleTrue = False
                Me.ipxYAxis.TrackingEnabled = False
                ' A manual scale is applied as given, with no clamping.
                With Me.ipxYAxis
                    .Min = min
                    .Span = span
                End With


            End If


        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Stores settings of Graph, limits, status, cursor on the screen
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub StoreSettings(ByVal graphSettings As IGraphSettings) Implements IGraphPipeline.StoreSettings
        Try
            With graphSettings
                'store the axis settings
                .TstResultViewMinX = Me.ipxXAxis.Min
                .TstResultViewMaxX = Me.ipxXAxis.Max
                .TstResultViewMaxY = Me.ipxYAxis.Max
                .TstResultViewMinY = Me.ipxYAxis.Min
                .AutoScaleX = Me.ucGraphView.ScaleButtonX.AutoScale
                ' Only the width of the x range is stored, with MinX always 0. InitXAxis restores
                ' it as MaxX - MinX.
                .MinX = 0
                .MaxX = Me.ipxXAxis.Span
                .AutoScaleY = Me.ucGraphView.ScaleButtonY.AutoScale
                .MinY = Me.ipxYAxis.Min
                ' MaxY is stored as MinY + Span, so it matches the axis that was shown.
                .MaxY = .MinY + Me.ipxYAxis.Span

                'store the legend settings
                .ShowDetectLevel = Me.ucGraphView.Legend(0).Value
                .ShowLimits = Me.ucGraphView.Legend(3).Value
                .ShowStacked = Me.ucGraphView.lblStackedCaption.Visible
                .ShowLeakRate = Me.ucGraphView.lblLeakRate.Visible
                .ShowVolumeLost = Me.ucGraphView.lblVolumeLost.Visible
            End With

            ' Cursor positions are stored only while the cursor is visible; otherwise only
            ' ShowCursor = False is written.
            If Me.ucGraphView.CursorVisible Then
                'store the cursor settings in the result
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
        Catch g As GasFlowAnalyzerException
            LogError("Exception while Storing Settings", g.StackTrace)
            Throw
        Catch exCom As System.Runtime.InteropServices.COMException
            LogError("Exception while Storing Settings", exCom.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while Storing Settings", ex.StackTrace)
            Throw
        End Try
    End Sub

#End Region

#Region "Helper Methods"

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Set Initial Settings for X axis
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Private Sub InitXAxis(ByVal igsSettings As IGraphSettings)
        Try
            With Me.ipxXAxis
                .TrackingEnabled = False
                .Min = 0
                If igsSettings.AutoScaleX Then
                    ' This matches the 30 second auto scale window used by SetXScale.
                    .Span = PlugInConstants.WaveformDefaultScale
                    Me.ucGraphView.ScaleButtonX.AutoScale = True
                Else
                    .Span = igsSettings.MaxX - igsSettings.MinX
                    Me.ucGraphView.ScaleButtonX.AutoScale = False
                End If
                .DesiredIncrement = 1
                .DesiredStart = 0
                .Enabled = False
            End With
        Catch ex As Exception
            Throw
        End Try


    End Sub
    ''' <summary>
    ''' Init x axis for after screen
    ''' </summary>
    ''' <param name="igsSettings"></param>
    ''' <remarks></remarks>
    Private Sub InitXAxisAfter(ByVal igsSettings As IGraphSettings)
        Try
            With Me.ipxXAxis
                .TrackingEnabled = False
                ' Replay starts the axis at the record start.
                .Min = RecordOptionPipeline.RecordStartTime
                If igsSettings.AutoScaleX Then
                    If RecordOptionPipeline.RecordEndTime = RecordOptionPipeline.RecordStartTime Then
                        .Span = 1.0
                    Else
                        .Span = RecordOptionPipeline.RecordEndTime - RecordOptionPipeline.RecordStartTime
                    End If
                    Me.ucGraphView.ScaleButtonX.AutoScale = True
                Else
                    .Span = igsSettings.MaxX - igsSettings.MinX
                    Me.ucGraphView.ScaleButtonX.AutoScale = False
                End If
                .DesiredIncrement = 1
                .DesiredStart = 0
                .Enabled = False
                'To not complete grab whole data to start graph set Scroll min  and max properly
                .ScrollMin = RecordOptionPipeline.RecordStartTime
                ' ScrollMax holds the length of the recording, not its end time. For example, a
                ' start of 100 and an end of 160 give 60.
                .ScrollMax = RecordOptionPipeline.RecordEndTime - RecordOptionPipeline.RecordStartTime
            End With
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Set Initial Settings for Y axes
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Private Sub InitYAxis(ByVal igsSettings As IGraphSettings)
        Try
            If igsSettings.AutoScaleY Then
                AutoScaleTrue = True
                Me.ipxYAxis.TrackingEnabled = True
                Me.ucGraphView.ScaleButtonY.AutoScale = True

                Me.ipxYAxis.DesiredIncrement = 1
                With Me.ipxYAxis
                    'If the span is too large or invalid set it to something which looks nice
                    If .Span >= 10000000.0 Then
                        .Min = 0
                        .Span = 1
                    End If
                    If .Span = 1.0E-300 Then
                        .Span = 1
                        .Min = 0
                    End If
                    If .Min = 1.0E+300 Then
                        .Min = 0
                        .Span = 1
                    End If
                End With
            Else
                AutoScaleTrue = False
                Me.ipxYAxis.TrackingEnabled = False
                ' A range of -10 to 30 gives a pad of 2, so the axis runs from -12 to 32 with an
                ' increment of 0.4. CInt rounds half to even, so a range of 9 gives a pad of 0 and
                ' an increment of 0. The caller's MinY and MaxY are widened in place.
                Dim span As Integer = CInt(igsSettings.MaxY - igsSettings.MinY)
                'increase the values with 5% so there is space above and under the
                'created curve
                span = CInt(0.05 * (span))
                igsSettings.MaxY += span
                igsSettings.MinY -= span
                Me.ipxYAxis.Min = igsSettings.MinY
                Me.ipxYAxis.Span = igsSettings.MaxY - Me.ipxYAxis.Min

                Me.ipxYAxis.DesiredIncrement = span / 5
            End If

        Catch ex As Exception
            Throw
        End Try


    End Sub
    ''' <summary>
    '''  Method to initialize the auto scale and set the inital values for autoscaling
    ''' </summary>
    ''' <param name="Value">First value to add to the scaler</param>
    ''' <remarks></remarks>
    Private Sub InitAutoScale(ByVal Value As Single)
        Me.autoScaleYMin = Value
        Me.autoScaleYMax = Value
        Me.autoScaleInitialized = True
    End Sub

    ''' <summary>
    ''' Core Method to update the scale to a view 10 percent bigger
    ''' than the biggest element. The scale is shifted down to compensate
    ''' if required
    ''' </summary>
    ''' <param name="Value">new value which will be added to the axes</param>
    ''' <remarks></remarks>
    Private Sub UpdateAutoScale(ByVal Value As Single)
        Try
            With Me.ipxYAxis
                Dim Span, Min As Single
                ' Span and Min come from the shared CurrentYMinValue and CurrentYMaxValue, which
                ' the recording's data sets before it draws; autoScaleYMin and autoScaleYMax are only
                ' recorded here and do not feed the axis.
                If Value < CurrentYMinValue Then Me.autoScaleYMin = Value Else If Value > CurrentYMaxValue Then Me.autoScaleYMax = Value
                'Add 20 percent span padding
                Span = CSng(CurrentYMaxValue - CurrentYMinValue)
                ' The range grows by 20 percent and Min drops by 10 percent of the grown span. For
                ' example, a range of -5 to 15 gives span 24 and Min -7.4, so the axis shows -7.4
                ' to 16.6, with 2.4 below the data and 1.6 above.
                Span = CSng(Span * 1.2)
                'Substract and add 10 percent from both min and max values
                Min = CSng(CurrentYMinValue - Span * 0.1)
                'Keep the graph scale no smaller than requested
                If Me.hasScaleBounds Then
                    'If Requested scale is smaller than the POT scale
                    If (Min > Me.scaleBoundMin And (Min + Span) < (Me.scaleBoundMin + Me.scaleBoundSpan)) Then
                        'Make the scale equal to the scale the user desired
                        Min = Me.scaleBoundMin
                        Span = Me.scaleBoundSpan
                    ElseIf Span < Me.scaleBoundSpan Then
                        Span = Me.scaleBoundSpan
                        Min = CSng(Span - (CurrentYMaxValue - CurrentYMinValue))
                        Min = CSng(CurrentYMinValue - (Min / 2))
                    End If
                End If
                .Min = CDbl(Min)
                .Span = CDbl(Span)
                'If the span is too large or invalid set it to something
                'which looks nice
                If .Span >= 10000000.0 Then
                    .Min = 0
                    .Span = 1
                End If
                If .Span = 1.0E-300 Then
                    .Span = 1
                    .Min = 0
                End If
                If .Min = 1.0E+300 Then
                    .Min = 0
                    .Span = 1
                End If
            End With
        Catch ex As Exception
            Throw
        End Try


    End Sub
#End Region

#Region "Log Methods"

    ''' ----------------------------------------------------------------------------
    ''' <remarks>
    ''' Loggging Errors
    ''' </remarks>
    ''' ----------------------------------------------------------------------------
    Public Sub LogError(ByVal text As String, _
                        ByVal exception As String)
        Try
            ' VB string literals have no escape sequences, so "\n " is written as the characters
            ' backslash and n. The time directly follows the text with no separator.
            LogClass.LogMessages(Me, text + System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + exception, EnumMessageType.kMsgError)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

#End Region
    Public ReadOnly Property PipelineName() As String Implements IGraphPipeline.PipelineName
        Get
            Return "RecordOptionPipeline"
        End Get
    End Property

    Public Sub SetXSpan(ByVal span As Integer) Implements IGraphPipeline.SetXSpan

    End Sub


    Private counterXAxis As Integer
    Public Sub ShowParamUnit(ByVal unitname As String) Implements IGraphPipeline.ShowParamUnit

    End Sub
    Public Shared CurrentYMinValue As Double
    Public Shared CurrentYMaxValue As Double
    Private counter As Integer
    Private counterAxis As Integer
    Private previousCountervalue As Double

    Public Shared Started As Boolean

    ''' <summary>
    ''' DisplayValue is used to display leak rate, stacked and volume lost per minute values on Volume Record Option screen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    Public Property DisplayValue() As Boolean
        Get
            Return Me.valueDisplay
        End Get
        Set(ByVal value As Boolean)
            Me.valueDisplay = value
        End Set
    End Property

    Private xSpan As Integer
    Private previousXAxisTime As Double
    Private wrapXAxisOffset As Double
    ''' <summary>
    ''' This is per instance while isStarted is shared; see the notes in DrawValueAfter.
    ''' </summary>
    Private firstXAxisTime As Double = 0.0

End Class
