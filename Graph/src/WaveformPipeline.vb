' Drives a scrolling waveform plot. Initialize binds a plot view, makes channel 3 the live trace,
' and either restores a previous sweep from the stored settings or clears every channel. DrawValue
' then appends one sample per call at an X that wraps modulo the sweep span. On each wrap it moves
' the finished sweep from the cached X/Y lists onto channel 0, blanks the live channel and re-arms
' Y autoscaling. The scale setters supply the span and bounds that DrawValue and UpdateAutoScale
' read, SetLimit and SetDetectLevel place the limit lines that LegendChange toggles, and
' StoreSettings writes the axis range, caches and last point back for a later Initialize to resume
' from.
Imports AnsurLng
Imports AnsurTypeLib
Imports Common
Imports iPlotLibrary

Public Class WaveformPipeline
    Implements IGraphPipeline

#Region "Declarations"

    ''' <summary>
    ''' View supplied by Initialize; most members dereference it or its plot, so they can run only
    ''' after Initialize.
    ''' </summary>
    Private ucGraphView As Graph.GraphView
    ''' <summary>
    ''' Live trace; both branches of Initialize set it to channel 3, while channel 0 holds the
    ''' previous sweep and channels 9 and 10 hold flow-zero and O2-calibration samples.
    ''' </summary>
    Private ipcWaveform As iPlotChannelX
    Private ipaCursor As iPlotAnnotationX
    Dim ipxXAxis As iPlotAxisX
    Dim ipxYAxis As iPlotAxisX
    Private ghostLine As iPlotChannelX
    ''' <summary>
    ''' Limit passed to SetLimit; while it is Nothing, legend 3 cannot toggle the limit band.
    ''' </summary>
    Private iLimit As ILimit
    ''' <summary>
    ''' Wrapped X of the most recent sample, seeded with Initialize's startPos and exposed through
    ''' CurrentX.
    ''' </summary>
    Private currentXValue As Long
    ''' <summary>
    ''' Set by SetDetectLevel; until then legend 0 changes do nothing.
    ''' </summary>
    Private hasDetectLevel As Boolean
    Private showLimit As Boolean
    ''' <summary>
    ''' Becomes True once InitAutoScale has seeded the autoscale min and max with the first valid
    ''' sample.
    ''' </summary>
    Private autoScaleInitialized As Boolean
    ''' <summary>
    ''' Whether Y autoscaling applies to incoming samples; written by SetXScale, SetYScale,
    ''' InitXAxis and InitYAxis, and forced True on every sweep wrap.
    ''' </summary>
    Private autoScaleTrue As Boolean
    ''' <summary>
    ''' Set by SetScaleBoundaries; makes UpdateAutoScale fit the axis against scaleBoundMin and
    ''' scaleBoundSpan.
    ''' </summary>
    Private hasScaleBounds As Boolean
    ''' <summary>
    ''' Sweep length used as the modulus for X in DrawValue; zero is replaced by the default
    ''' waveform scale on the next sample.
    ''' </summary>
    Private xSpan As Integer
    Private autoScaleYMin As Single
    Private autoScaleYMax As Single
    Private scaleBoundMin As Single
    Private scaleBoundSpan As Single
    ''' <summary>
    ''' Samples of the sweep in progress, in step with cachedDataX; copied to channel 0 when the
    ''' sweep wraps and handed to the settings object by StoreSettings.
    ''' </summary>
    Public cachedDataY As New List(Of Single)
    Public cachedDataX As New List(Of Single)
    Private cachedDataZeroingY As New List(Of Single)
    Private cachedDataZeroingX As New List(Of Single)
    Private cachedDataOxygenZeroingY As New List(Of Single)
    Private cachedDataOxygenZeroingX As New List(Of Single)

    ''' <summary>
    ''' Shared by all instances; when True, Initialize restores the stored sweep instead of clearing
    ''' the plot.
    ''' </summary>
    Public Shared isSnaphotClicked As Boolean = False

    Private cachedData1(500) As Integer
    Private Shared showPreviousData As Boolean
    Dim commonObject As PlugInConstants = New Common.PlugInConstants()
    Private valueDisplay As Boolean
    Private isFlow As Boolean
    Private isOxygen As Boolean
#End Region

#Region "Events"
    Private counterXAxis As Integer

    ''' <summary>
    ''' Shared Y range that UpdateAutoScale reads to size the axis; this class only reads these two
    ''' fields.
    ''' </summary>
    Public Shared CurrentYMinValue As Double
    Public Shared CurrentYMaxValue As Double
    Private counter, counterAxis As Integer
    ''' <summary>
    ''' Wrapped X of the previous sample; a smaller new X marks a sweep wrap, and the value is
    ''' restored from settings by Initialize.
    ''' </summary>
    Private previousXAxisTime As Double
    Private Shared firstXaxisCounter As Double
    ''' <summary>
    ''' Incremented once per completed sweep.
    ''' </summary>
    Private previousCounterValue As Double
    Private Shared isStartedValue As Boolean

    Public Shared Property IsStarted() As Boolean
        Get
            Return isStartedValue
        End Get
        Set(ByVal value As Boolean)
            isStartedValue = value
        End Set
    End Property
    ''' <summary>
    ''' Axis span just before the last SetXScale change.
    ''' </summary>
    Private iOldSpan As Integer
    ''' <summary>
    ''' Last span applied by SetXScale, compared with the next request to detect a repeated request.
    ''' </summary>
    Private prevSpan As Integer
    ''' <summary>
    ''' Last showpreviousData argument given to DrawValue; StoreSettings saves it as
    ''' ShowPreviousData.
    ''' </summary>
    Private previousdata As Boolean

    Public ReadOnly Property CurrentX() As Integer Implements IGraphPipeline.CurrentX
        Get
            Return currentXValue
        End Get
    End Property

    ''' <summary>
    ''' When False, UpdateAutoScale is skipped and the first drawn sample is joined to the stored
    ''' last point; snapshot restore sets it False and each wrap sets it True.
    ''' </summary>
    Private isUpdateAutoscale As Boolean = True
    ''' <summary>
    ''' Y of the previous sample, used as the start of the joining segment in DrawValue and saved by
    ''' StoreSettings.
    ''' </summary>
    Private lastDrawnValue As Double
    Public Shared isDataCloneCalled As Boolean
    Public Enum EGraphScaleAction As Integer
        ''' <summary>
        ''' Increases scale (scaleX)
        ''' </summary>
        IncreaseScale = 0
        ''' <summary>
        ''' Shifts graph viewing axis up (scaleY)
        ''' </summary>
        ShiftViewPointUp = 1
        ''' <summary>
        ''' Toggles auto scale.
        ''' </summary>
        ToggleAutoScale = 2
        ''' <summary>
        ''' Shifts graph viewing axis down (scaleY)
        ''' </summary>
        ShiftViewPointDown = 3
        ''' <summary>
        ''' Decreases horizontal scale (scaleX)
        ''' </summary>
        DecreaseScale = 4
    End Enum

    ''' <summary>
    ''' Read by Initialize to choose whether the leak-rate and volume-lost labels appear, so it must
    ''' be set before Initialize to take effect there.
    ''' </summary>
    Public Property DisplayValue() As Boolean
        Get
            Return valueDisplay
        End Get
        Set(ByVal value As Boolean)
            valueDisplay = value
        End Set
    End Property


    ''' <summary>
    ''' Reads and writes only the leak-rate caption's visibility; the value label is left as it is.
    ''' </summary>
    Public Property LeakRateDisplay() As Boolean
        Get
            Return ucGraphView.lblLeakRate.Visible
        End Get
        Set(ByVal value As Boolean)
            ucGraphView.lblLeakRate.Visible = value
        End Set
    End Property
    Public Property StackedDisplay() As Boolean


        Get
            ' Reading this property also brings the caption to the front.
            ucGraphView.lblStackedCaption.BringToFront()
            Return ucGraphView.lblStackedCaption.Visible
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                ucGraphView.lblStackedCaption.BringToFront()
            End If
            ucGraphView.lblStackedCaption.Visible = value

        End Set
    End Property

    ''' <summary>
    ''' Forwards to the plot component's BeginUpdate; EndUpdate below is the matching call.
    ''' </summary>
    Public Sub BeginUpdate() Implements IGraphPipeline.BeginUpdate
        Try
            ucGraphView.PlotObject.BeginUpdate()
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the live channel; before Initialize there is no channel, and the call does
    ''' nothing.
    ''' </summary>
    Public Sub Clear() Implements IGraphPipeline.Clear
        Try
            If (Not ipcWaveform Is Nothing) Then
                ipcWaveform.Clear()
            End If
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Number of samples drawn on the live channel; only its zero state matters, for the joining
    ''' segment in DrawValue.
    ''' </summary>
    Dim c As Integer
    Private val As Integer
    ''' <summary>
    ''' Of the parameters, only value1, showpreviousData, flowZero, o2Calibration and xAxisTime are
    ''' read. A value1 equal to the error value skips the whole body, so nothing is drawn or cached
    ''' and the wrap state stays unchanged.
    ''' </summary>
    Public Sub DrawValue(ByVal value1 As Single, ByVal value2 As Single,
                         Optional showpreviousData As Boolean = False, Optional flowZero As Boolean = False,
                         Optional o2Calibration As Boolean = False, Optional xAxisTime As Double = 0,
                         Optional breathDetect As Boolean = False, Optional typeOfGraph As String = "",
                         Optional rMinDraw As Double = 0, Optional rMaxDraw As Double = 0, Optional rAvgDraw As Double = 0) Implements IGraphPipeline.DrawValue

        Try
            Me.previousdata = showpreviousData
            ' Check for error value

            If value1 <> 10000000.0 Then
                With ipcWaveform
                    ' A span of zero, for example after SetXSpan(0), falls back to the default
                    ' waveform scale so the Mod below never divides by zero.
                    If xSpan = 0 Then
                        xSpan = PlugInConstants.WaveformDefaultScale
                    End If
                    ' With xSpan 10, times 9.5 and 10.2 map to 9.5 and 0.2; since 9.5 > 0.2 the
                    ' block below starts a new sweep.
                    xAxisTime = xAxisTime Mod xSpan
                    If previousXAxisTime > xAxisTime Then
                        ' A new sweep turns Y autoscaling back on, both on the scale button and in
                        ' the pipeline state, so the range adapts to the new data.
                        ucGraphView.ScaleButtonY.AutoScale = True
                        isUpdateAutoscale = True
                        autoScaleTrue = True
                        ucGraphView.PlotObject.Channel(5).Clear()
                        ucGraphView.PlotObject.Channel(5).Visible = False
                        ' The live channel is emptied and padded with nulls across the span in
                        ' both branches; only the visibility of channel 0 depends on
                        ' showpreviousData.
                        If showpreviousData Then
                            ucGraphView.PlotObject.Channel(0).Visible = True
                            ucGraphView.PlotObject.Channel(3).Clear()

                            With ipcWaveform
                                ' One null point per integer X from 0 to Span-1, so the live trace
                                ' starts blank over the whole sweep.
                                For i As Integer = 0 To ipxXAxis.Span - 1
                                    .AddXNull(i)
                                Next i
                            End With
                        Else

                            ucGraphView.PlotObject.Channel(3).Clear()
                            For i As Integer = 0 To ipxXAxis.Span - 1
                                ipcWaveform.AddXNull(i)
                            Next i
                            ucGraphView.PlotObject.Channel(0).Visible = False
                        End If
                        ucGraphView.PlotObject.Channel(10).Visible = False
                        ucGraphView.PlotObject.Channel(9).Visible = False
                        ' Channel 0 is refilled with the finished sweep in a distinct colour; this
                        ' must happen before the caches are cleared below, or the previous sweep
                        ' would be lost.
                        ucGraphView.PlotObject.Channel(0).Clear()
                        ucGraphView.PlotObject.Channel(0).Color = &H717D7D
                        ucGraphView.PlotObject.Channel(0).AddXYArrays(cachedDataX.ToArray(), cachedDataY.ToArray())
                        previousCounterValue += 1
                        cachedDataX.Clear()
                        cachedDataY.Clear()
                    End If

                    ' Flow-zero samples are also drawn on channel 9, in addition to the live
                    ' trace.
                    If flowZero = True Then
                        ucGraphView.PlotObject.Channel(9).Color = &HC0
                        ucGraphView.PlotObject.Channel(9).Visible = True
                        If value1 <> 10000000.0 Then
                            ucGraphView.PlotObject.Channel(9).AddXY(xAxisTime, value1)
                        End If
                        isFlow = True
                    End If
                    ' O2-calibration samples are also drawn on channel 10.
                    If o2Calibration = True Then
                        ucGraphView.PlotObject.Channel(10).Visible = True
                        If value1 <> 10000000.0 Then
                            ucGraphView.PlotObject.Channel(10).AddXY(xAxisTime, value1)
                        End If
                        ucGraphView.PlotObject.Channel(10).Color = &HFF0000
                        isOxygen = True
                    ElseIf o2Calibration = False And isOxygen = True Then
                    End If

                    ' An ordinary sample keeps the live channel at its base colour.
                    If flowZero = False And o2Calibration = False Then
                        ucGraphView.PlotObject.Channel(3).Color = &HFFFFFF
                    End If
                    If value1 <> 10000000.0 Then
                        ' The first valid sample seeds the autoscale range; each later sample
                        ' resizes the Y axis unless updating has been switched off by a snapshot
                        ' restore.
                        If autoScaleTrue = True Then
                            If autoScaleInitialized = False Then
                                InitAutoScale(value1)
                            End If

                            If Me.isUpdateAutoscale Then
                                UpdateAutoScale(value1)
                            End If
                        End If
                    End If
                    ' Counts calls up to four; see the reset below.
                    counterAxis = counterAxis + 1

                    ' Nothing is drawn while the live channel is hidden, but the sample is still
                    ' cached below.
                    If ucGraphView.PlotObject.Channel(3).Visible Then
                        If value1 <> 10000000.0 Then
                            ' After a snapshot restore, the first sample is drawn as a two-point
                            ' segment from the restored previous X and value, so the resumed trace
                            ' joins the old one without a gap.
                            If Not Me.isUpdateAutoscale And c = 0 Then
                                Dim xValuesArray As New List(Of Single)()
                                Dim yValuesArray As New List(Of Single)()
                                xValuesArray.Add(previousXAxisTime)
                                xValuesArray.Add(xAxisTime)
                                yValuesArray.Add(lastDrawnValue)
                                yValuesArray.Add(value1)
                                .AddXYArrays(xValuesArray.ToArray(), yValuesArray.ToArray())

                            Else
                                .AddXY(xAxisTime, value1)

                            End If
                            c = c + 1
                        End If
                    End If
                    ' Y is cached only for valid samples and X only inside this same block, so
                    ' both lists always grow together.
                    If value1 <> 10000000.0 Then
                        cachedDataY.Add(value1)
                    End If

                    cachedDataX.Add(xAxisTime)
                    ' Every fourth call stores the current X in counterXAxis and restarts the
                    ' count.
                    If counterAxis = 4 Then
                        counterXAxis = xAxisTime
                        counterAxis = 0
                    End If
                    currentXValue = xAxisTime

                    ' These two values drive wrap detection and the joining segment on the next
                    ' call, and StoreSettings saves them.
                    previousXAxisTime = xAxisTime
                    lastDrawnValue = value1
                End With
            End If
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while drawing value in waveform pipeline", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while drawing value in waveform pipeline", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while drawing value in waveform pipeline", ex.StackTrace)
            Throw
        End Try

    End Sub

    Public Sub ShowValue(value As Double()) Implements IGraphPipeline.ShowValue
        Try
            ucGraphView.ShowValueInGraph = value
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    Public Sub EndUpdate() Implements IGraphPipeline.EndUpdate
        Try
            ucGraphView.PlotObject.EndUpdate()
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    Public Function GetXLabel(ByVal value As Object) As String Implements IGraphPipeline.GetXLabel
        Try
            ' Integer-divides the axis value by the tick increment, then formats the result as
            ' seconds; for example, 100 with increment 50 gives 2 seconds.
            Return BaseConverter.SecondsToTimeString(CInt(value \ ipxXAxis.DesiredIncrement))
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Function

    ''' <summary>
    '''   Description	:	Initialise the graph and axis. 
    '''   Parameters	:	graph, GraphView
    '''                   igdData, Graph setting data 
    '''                   startPos, start of graph starts for sample, patient case and case review
    ''' </summary>
    Public Sub Initialize(ByVal graph As Graph.GraphView, ByVal graphData As IGraphData,
                          ByVal startPos As Integer, Optional ByRef previousData As Boolean = False,
                          Optional ByVal resultView As Boolean = False,
                          Optional ByVal limitsApplied As String = "") Implements IGraphPipeline.Initialize

        ' Rebuilds channel, axis and label state for a view. Either the stored sweep is restored
        ' (snapshot) or every channel is cleared, and the X and Y axes are then set from
        ' graphData's settings.
        Try
            Me.ucGraphView = graph

            ' Plot events are suppressed while channels and axes are rebuilt, and switched back on
            ' at the end.
            Me.ucGraphView.HandleEvents = False
            Me.commonObject = New Common.PlugInConstants()

            currentXValue = startPos
            showPreviousData = previousData
            With ucGraphView.PlotObject
                '*******************************************
                'showing the previous data
                '*******************************************
                If isSnaphotClicked = True Then
                    ' Snapshot restore clears channels 1, 2 and 4 onward but leaves channels 0 and
                    ' 3 untouched, so the stored traces stay on screen.
                    For chCount As Integer = 4 To .ChannelCount - 1
                        .Channel(chCount).Clear()
                        .Channel(chCount).Visible = False
                    Next
                    With .Channel(1)
                        .Clear()
                        .Visible = False
                    End With
                    With .Channel(2)
                        .Clear()
                        .Visible = False
                    End With

                    ipcWaveform = .Channel(3)
                    ipcWaveform.Visible = True
                    ipcWaveform.Color = &HFFFFFF
                    '*******************************************
                    'data collection of previous graph data
                    '*******************************************
                    With Me.ucGraphView.PlotObject.Channel(0)

                        .Visible = True
                    End With
                    ' The caches are taken from the settings (saved there by StoreSettings); a
                    ' missing list becomes an empty one, so DrawValue can always append.
                    If graphData.Settings.CahedDataX IsNot Nothing Then

                        cachedDataX = graphData.Settings.CahedDataX
                    Else

                        cachedDataX = New List(Of Single)

                    End If
                    If graphData.Settings.CahedDataY IsNot Nothing Then
                        cachedDataY = graphData.Settings.CahedDataY
                    Else

                        cachedDataY = New List(Of Single)
                    End If
                    ' Turns off autoscale updating so the restored view keeps its range, and makes
                    ' DrawValue join the first new sample to the stored last point.
                    isUpdateAutoscale = False
                Else
                    ' Non-snapshot start: empty caches and every channel cleared and hidden before
                    ' the live channel is set up.
                    cachedDataX = New List(Of Single)
                    cachedDataY = New List(Of Single)
                    '*******************************************
                    'clearing of data in channels
                    '*******************************************
                    For chCount As Integer = 0 To .ChannelCount - 1
                        .Channel(chCount).Clear()
                        .Channel(chCount).Visible = False
                    Next

                    '*******************************************
                    ' Waveform channel initialization
                    '*******************************************
                    ipcWaveform = .Channel(3)
                    ipcWaveform.TraceLineStyle = iPlotLibrary.TxiPlotLineStyle.tls_Solid
                    ipcWaveform.Clear()

                    ipcWaveform.Visible = True
                    ipcWaveform.Color = &HFFFFFF

                    With .Channel(0)
                        .Clear()
                        ' Channel 0 is shown only when previous data was requested.
                        If previousData Then
                            '*******************************************
                            'data collection of previous graph data
                            '*******************************************
                            .Visible = True
                        Else
                            .Visible = False
                        End If
                    End With

                End If

                '*******************************************
                ' X and Y Axis initialisation
                '*******************************************
                ipxXAxis = .XAxis(0)
                ipxYAxis = .YAxis(0)

                ' An infinite Y span is replaced by 5 before any further scaling.
                If Double.IsInfinity(ipxYAxis.Span) Then
                    ipxYAxis.Span = 5
                End If
                ' The flow-zero and O2-calibration channels are cleared and shown on each
                ' Initialize; DrawValue hides them again on the next wrap.
                With .Channel(9)
                    .Clear()
                    .Visible = True
                End With
                With .Channel(10)
                    .Clear()
                    .Visible = True
                End With

                ' Sets the plot's update frame rate to 10 and turns automatic frame rate on.
                .UpdateFrameRate = 10
                .AutoFrameRate = True
            End With

            '*******************************************
            'Annotation label initialisation
            '*******************************************
            With Me.ucGraphView

                'hide existing annotation
                If Not ipaCursor Is Nothing Then
                    ipaCursor.Visible = False
                End If

                ucGraphView.lblCurrentCaption.Visible = True
                ucGraphView.lblCurrentValue.Visible = True
                ucGraphView.lblMaxCaption.Visible = True
                ucGraphView.lblMaxValue.Visible = True
                ucGraphView.lblMinCaption.Visible = True
                ucGraphView.lblMinValue.Visible = True
                ucGraphView.lblMaxCaption.Visible = True
                ucGraphView.lblMaxValue.Visible = True
                ucGraphView.lblAvgCaption.Visible = True
                ucGraphView.lblAvgValue.Visible = True

                ucGraphView.ScaleButtonX.imgScale1.Visible = False
                ucGraphView.ScaleButtonX.imgScale3.Visible = False

                ' Stacked labels appear only on the waveform graph whose title is the translated
                ' Volume text, and only when the view has StackedDisplay on.
                If graphData.GraphType = GraphType.WaveformGraph Then
                    If graphData.Title = commonObject.LanguageSet.Translate("VTPlus", "20261::Volume") Then
                        If (ucGraphView.StackedDisplay) Then
                            ucGraphView.lblStackedCaption.BringToFront()
                            ucGraphView.lblStackedValue.BringToFront()

                            ucGraphView.lblStackedCaption.Visible = True
                            ucGraphView.lblStackedValue.Visible = True
                        Else
                            ucGraphView.lblStackedCaption.Visible = False
                            ucGraphView.lblStackedValue.Visible = False

                        End If
                    Else
                        ucGraphView.lblStackedCaption.Visible = False
                        ucGraphView.lblStackedValue.Visible = False
                    End If
                End If
                ' The leak-rate and volume-lost labels follow DisplayValue, so its value before
                ' this call decides them.
                If graphData.GraphType = GraphType.WaveformGraph Then
                    If (DisplayValue) Then
                        ucGraphView.lblLeakRate.Visible = True
                        ucGraphView.lblLeakRateValue.Visible = True
                        ucGraphView.lblLeakRate.BringToFront()
                        ucGraphView.lblLeakRateValue.BringToFront()
                        ucGraphView.lblVolumeLost.Visible = True
                        ucGraphView.lblVolumeLostValue.Visible = True
                    Else
                        ucGraphView.lblLeakRate.Visible = False
                        ucGraphView.lblLeakRateValue.Visible = False
                        ucGraphView.lblVolumeLost.Visible = False
                        ucGraphView.lblVolumeLostValue.Visible = False

                    End If

                End If

                '*******************************************
                'Legend label initialisation
                '*******************************************
                With ucGraphView(0)
                    .Visible = False
                    .Value = graphData.Settings.ShowDetectLevel
                End With
                With ucGraphView(3)
                    .Visible = False
                    .Value = graphData.Settings.ShowLimits
                End With

                ucGraphView(1).Visible = False
                ucGraphView(2).Visible = False
                ucGraphView(4).Visible = False

                ' The detect-level band is shown only on the graph titled with the translated Flow
                ' text, and only if the setting asks for it.
                If graphData.Title = commonObject.LanguageSet.Translate("VTPlus", "20260::Flow") Then
                    .PlotObject.Limit(1).Visible = graphData.Settings.ShowDetectLevel
                Else
                    .PlotObject.Limit(1).Visible = False
                End If

                With .PlotObject
                    .Limit(0).Visible = False
                    .Annotation(1).Visible = False
                    .Annotation(2).Visible = False
                End With

            End With

            With graphData
                '*******************************************
                'X and Y axis initial settings
                '*******************************************
                .Settings.AutoScaleX = True
                .Settings.AutoScaleY = True
                ' A Y range of 0 to 0, or a MaxY equal to the error value, is replaced by 0 to 1
                ' with an axis span of 1.
                If .Settings.MinY = 0 And .Settings.MaxY = 0 Then
                    .Settings.MinY = 0
                    .Settings.MaxY = 1
                    ipxYAxis.Span = 1

                End If
                If .Settings.MaxY = 10000000.0 Then
                    .Settings.MinY = 0
                    .Settings.MaxY = 1
                    ipxYAxis.Span = 1
                End If
                ' The stored last point is restored so the joining segment in DrawValue can
                ' continue from it.
                previousXAxisTime = graphData.Settings.PreviousXAxisTime
                lastDrawnValue = graphData.Settings.LastDrawnValue
                ' InitXAxis pads the live channel with nulls, so it must run after the channel has
                ' been selected above.
                InitXAxis(.Settings)
                InitYAxis(.Settings)
                previousData = previousData

                ipxYAxis.Title = "[" & graphData.Unit & "]"
                ipxXAxis.Title = "[hh:mm:ss]"

            End With
            'Handle events from plot object
            Me.ucGraphView.HandleEvents = True
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
        End Try
    End Sub

    ''' <summary>
    '''   Description	:	Store the legends status.
    '''   Parameters	:	legendId, Identifier of the legend.
    '''                   value, true for visible false for hide
    ''' </summary>
    ''' <param name="legendId"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub LegendChange(ByVal legendId As Integer, ByVal value As Boolean) Implements IGraphPipeline.LegendChange

        Try

            ' Legend 0 acts only after SetDetectLevel, and legend 3 only after SetLimit with a
            ' limit; any other legend id is ignored.
            Select Case legendId
                Case 0
                    If Me.hasDetectLevel Then
                        Me.ucGraphView.PlotObject.Limit(1).Visible = value
                    End If

                Case 3
                    If Not Me.iLimit Is Nothing Then
                        Me.ucGraphView.PlotObject.Limit(0).Visible = value
                        Me.showLimit = value

                    End If
            End Select
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try

    End Sub

    ''' <summary>
    '''   Description	:	Set the detect level of the graphType, where run can start. Draws the value.
    '''   Parameters	:	level, the new value of the detect level.
    ''' </summary>
    Public Sub SetDetectLevel(ByVal level As Single) Implements IGraphPipeline.SetDetectLevel
        Try
            Me.hasDetectLevel = True
            ' The band is symmetric about zero; for example, level 2 gives lines at 2 and -2.
            With Me.ucGraphView.PlotObject.Limit(1)
                .Line1Position = level
                .Line2Position = -level
            End With

            ' Makes the detect-level legend visible so the user can toggle the band.
            Me.ucGraphView(0).Visible = True

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try

    End Sub

    Public Sub SetGraphSettings(ByVal startTime As Integer, ByVal length As Integer, ByVal interval As Integer) Implements IGraphPipeline.SetGraphSettings

    End Sub

    ''' <summary>
    '''   Description	:	Set the limit for the graph.
    '''   Parameters	:	limit, the limit object inserted to the graph.
    ''' </summary>
    Public Sub SetLimit(ByVal limit As ILimit) Implements IGraphPipeline.SetLimit
        Try

            Dim lowerLimit As Boolean
            Dim upperLimit As Boolean
            ' A Nothing limit is stored as is and leaves the plot untouched, which also disables
            ' legend 3 toggling.
            Me.iLimit = limit

            If Not Me.iLimit Is Nothing Then
                With Me.ucGraphView.PlotObject.Limit(0)
                    ' Only a low limit gives a horizontal line at the low value.
                    If Me.iLimit.Defined(ELimitValueType.ELMTLow) = True Then
                        .Line1Position = Me.iLimit.Value(ELimitValueType.ELMTLow)
                        lowerLimit = True
                    End If

                    If Me.iLimit.Defined(ELimitValueType.ELMTHigh) = True Then
                        ' Both limits give a reversed band from low to high; only a high limit
                        ' gives a horizontal line at the high value.
                        If lowerLimit Then
                            .Style = iPlotLibrary.TxiPlotLimitStyle.ls_BandReverse
                            .Line2Position = Me.iLimit.Value(ELimitValueType.ELMTHigh)
                        Else
                            .Line1Position = Me.iLimit.Value(ELimitValueType.ELMTHigh)
                            .Style = iPlotLibrary.TxiPlotLimitStyle.ls_HorizontalLine
                        End If

                        upperLimit = True
                    End If

                    ' When no high limit is defined the style is a horizontal line; if neither
                    ' limit is defined, the line positions are left as they were.
                    If Not upperLimit Then
                        .Style = iPlotLibrary.TxiPlotLimitStyle.ls_HorizontalLine
                    End If
                End With

                Me.ucGraphView(3).Visible = True
            End If

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try

    End Sub

    Public Sub SetScaleBoundaries(ByVal min As Single, ByVal span As Single) Implements IGraphPipeline.SetScaleBoundaries
        Try

            ' Only stored here; UpdateAutoScale applies these bounds on its next call.
            Me.hasScaleBounds = True
            Me.scaleBoundMin = min
            Me.scaleBoundSpan = span

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try

    End Sub

    ''' <summary>
    '''   Description	:	Set the horisontal scale and resets the vertical axis. 
    ''' </summary>
    ''' <param name="min"></param>
    ''' <param name="span"></param>
    ''' <param name="autoScale"></param>
    ''' <remarks></remarks>
    Public Sub SetXScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetXScale
        ' Sets the sweep length. Autoscale forces the default span; otherwise the span is clamped
        ' to the minimum and maximum, and a repeated request at or below the minimum span scale
        ' steps the span by one.
        Try
            autoScaleTrue = autoScale
            If autoScale Then
                span = PlugInConstants.WaveformDefaultScale
            ElseIf span < PlugInConstants.WaveformMinimumScale Then
                span = PlugInConstants.WaveformMinimumScale
            ElseIf span > PlugInConstants.WaveformMaximumScale Then
                span = PlugInConstants.WaveformMaximumScale
            ElseIf prevSpan = span And span <= PlugInConstants.WaveformMinimumSpanScale And span > 0 And ScaleXView.IsScaleMax = False Then
                span = span - 1
            ElseIf prevSpan = span And span <= PlugInConstants.WaveformMinimumSpanScale And span > 0 And ScaleXView.IsScaleMax = True Then
                span = span + 1
            End If
            ' Guarantees a nonzero span for the axis and for the Mod in DrawValue.
            If span = 0 Then
                span = span + 1
            End If
            With ipxXAxis
                iOldSpan = .Span
                .Span = span
            End With



            ' xSpan is an Integer, so a fractional span is rounded here before DrawValue uses it
            ' as the modulus.
            xSpan = span
            prevSpan = span
            ' Resets the shared flag after each call, so it affects only the next repeated
            ' request.
            ScaleXView.IsScaleMax = False

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    '''   Description	:	Set the vertical scale. If autoscale is selected the min argument is not taken into 
    '''                   account.
    '''   Parameters	:	min, minimum value
    '''                   span, the interval
    '''                   autoScale, boolean value whether the scale should be autoscaled 
    ''' </summary>
    Public Sub SetYScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetYScale

        Try
            With ipxYAxis
                ' Autoscale turns on axis tracking and, if the live channel's first point is not
                ' null, captures the channel's current min and max.
                If autoScale Then

                    autoScaleTrue = True
                    .TrackingEnabled = True
                    With ipcWaveform
                        If .Count > 0 Then
                            If Not .DataNull(0) Then
                                autoScaleYMin = .GetYMin()
                                autoScaleYMax = .GetYMax()
                            End If
                        End If
                    End With

                    With ipxYAxis
                        ' These checks reset an axis span of at least the error value, a span of
                        ' exactly 1.0E-300 or a min of exactly 1.0E+300 to the range 0 to 1; the
                        ' same checks appear in InitYAxis and UpdateAutoScale.
                        If .Span >= 10000000.0 Then

                            .Min = 0.0
                            .Span = 1.0

                        End If
                        If .Span = 1.0E-300 Then
                            .Span = 1.0
                            .Min = 0.0
                        End If
                        If .Min = 1.0E+300 Then
                            .Min = 0.0
                            .Span = 1.0

                        End If

                    End With
                Else
                    ' Manual scale sets the axis range directly and stops tracking; the min
                    ' argument is used only here.
                    autoScaleTrue = False
                    .TrackingEnabled = False
                    .Min = min
                    .Span = span
                End If
            End With


        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    '''   Description	:	Stores the values in a Graph setting object.
    '''   Parameters	:	graphSettings, object
    ''' </summary>
    Public Sub StoreSettings(ByVal graphSettings As IGraphSettings) Implements IGraphPipeline.StoreSettings
        Try
            ' Does nothing before Initialize has set up the axes.
            If Not Me.ipxXAxis Is Nothing Then
                With graphSettings

                    .AutoScaleX = Me.ucGraphView.ScaleButtonX.AutoScale
                    .MinX = 0
                    .MaxX = Me.ipxXAxis.Span
                    .AutoScaleY = Me.ucGraphView.ScaleButtonY.AutoScale
                    .MinY = Me.ipxYAxis.Min
                    ' MaxY is stored as MinY plus the axis span; for example, min -1.2 and span 12
                    ' store 10.8.
                    .MaxY = .MinY + Me.ipxYAxis.Span
                    .ShowPreviousData = Me.previousdata
                    .ShowDetectLevel = Me.ucGraphView(0).Value
                    .ShowLimits = Me.ucGraphView(3).Value
                    .ShowStacked = Me.ucGraphView.lblStackedCaption.Visible
                    .ShowLeakRate = Me.ucGraphView.lblLeakRate.Visible()
                    .ShowVolumeLost = Me.ucGraphView.lblVolumeLost.Visible()
                    ' The caches and last point stored here are what the snapshot branch of
                    ' Initialize reads back.
                    .CahedDataX = cachedDataX
                    .CahedDataY = cachedDataY
                    .PreviousXAxisTime = previousXAxisTime
                    .PreviousXAxisTime = previousXAxisTime
                    .LastDrawnValue = lastDrawnValue


                End With
            End If
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    Private Sub InitXAxis(ByVal igsSettings As IGraphSettings)
        Try
            With Me.ipxXAxis
                ' Autoscale gives the default span with a tick increment of 1; manual gives span 1
                ' with increment 50. Either way the axis starts at 0 and is disabled.
                .TrackingEnabled = False
                .Min = 0
                If igsSettings.AutoScaleX Then
                    autoScaleTrue = True
                    .TrackingEnabled = True
                    .Span = PlugInConstants.WaveformDefaultScale
                    Me.ucGraphView.ScaleButtonX.AutoScale = True
                    .DesiredIncrement = 1

                Else
                    autoScaleTrue = False
                    .TrackingEnabled = False
                    .Span = 1
                    Me.ucGraphView.ScaleButtonX.AutoScale = False
                    .DesiredIncrement = 50
                End If
                .DesiredStart = 0
                .Enabled = False
            End With

            ' Pads the live channel with one null per integer X across the new span, so it starts
            ' blank.
            With Me.ipcWaveform
                For n As Integer = 0 To ipxXAxis.Span - 1
                    .AddXNull(n)
                Next
            End With

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    Private Sub InitYAxis(ByVal igsSettings As IGraphSettings)
        Try
            With Me.ipxYAxis
                ' The autoscale branch only sets tracking and repairs out-of-range axis values;
                ' the actual range comes later from UpdateAutoScale.
                If igsSettings.AutoScaleY Then
                    autoScaleTrue = True
                    .TrackingEnabled = True
                    Me.ucGraphView.ScaleButtonY.AutoScale = True
                    .DesiredIncrement = 1

                    With ipxYAxis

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
                    autoScaleTrue = False
                    .TrackingEnabled = False

                    ' Adds a 5% margin each side and writes it back into the settings. Example:
                    ' MinY 0 and MaxY 100 give a margin of 5, so the axis runs from -5 with span
                    ' 110 and increment 1; ranges under 10 round to no margin.
                    Dim span As Integer = igsSettings.MaxY - igsSettings.MinY
                    span = CInt(span * 0.05)

                    With igsSettings
                        .MaxY += span
                        .MinY -= span
                    End With
                    .Min = igsSettings.MinY
                    .Span = igsSettings.MaxY - .Min
                    .DesiredIncrement = span / 5
                End If
            End With
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Seeds both autoscale extremes with the first valid sample.
    ''' </summary>
    Private Sub InitAutoScale(ByVal Value As Single)
        Try
            Me.autoScaleYMin = Value
            Me.autoScaleYMax = Value
            Me.autoScaleInitialized = True
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Extends the stored extremes with the sample, then sizes the Y axis from the shared
    ''' CurrentYMinValue and CurrentYMaxValue, adding 20% to the span and starting 10% of that span
    ''' below the minimum.
    ''' </summary>
    Private Sub UpdateAutoScale(ByVal Value As Single)

        Try
            If Value < CurrentYMinValue Then
                Me.autoScaleYMin = Value
            ElseIf Value > CurrentYMaxValue Then
                Me.autoScaleYMax = Value

            End If

            ' Example: CurrentYMinValue 0 and CurrentYMaxValue 10 give span 12 and min -1.2, so
            ' the axis covers -1.2 to 10.8.
            Dim span As Single = CurrentYMaxValue - CurrentYMinValue
            span *= 1.2
            Dim min As Single = CurrentYMinValue - span * 0.1

            ' With bounds set, a range that fits inside them shows the bounds themselves. A
            ' narrower span that does not fit is raised to the bounds' span, centred on the data.
            If Me.hasScaleBounds Then

                ' Bounds min -5 and span 20: -1.2 > -5 and 10.8 < 15, so the axis shows -5 to 15.
                If min > Me.scaleBoundMin And min + span < Me.scaleBoundMin + Me.scaleBoundSpan Then
                    min = Me.scaleBoundMin
                    span = Me.scaleBoundSpan
                ElseIf span < Me.scaleBoundSpan Then
                    span = Me.scaleBoundSpan

                    ' Bounds min 0 and span 20: the first test fails and 12 < 20, so span becomes
                    ' 20 and min is 0 - (20 - 10) / 2 = -5, giving -5 to 15 centred on data from 0
                    ' to 10.
                    min = span - (CurrentYMaxValue - CurrentYMinValue)
                    min = CurrentYMinValue - min / 2

                End If

            End If

            With Me.ipxYAxis
                .Min = min
                .Span = span

                ' Same reset of extreme axis values to the range 0 to 1 as in SetYScale, applied
                ' after the computed range.
                If .Span >= 10000000.0 Then

                    .Min = 0.0
                    .Span = 1.0

                End If

                If .Span = 1.0E-300 Then
                    .Span = 1.0
                    .Min = 0.0
                End If

                If .Min = 1.0E+300 Then
                    .Min = 0.0
                    .Span = 1.0
                End If

            End With

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while drawing waveform.", Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Logs the text followed by the current time in the current culture and the given stack trace;
    ''' if logging itself fails, the failure is written to Trace and rethrown.
    ''' </summary>
    Public Sub LogError(ByVal text As String, ByVal exception As String)

        Try
            LogClass.LogMessages(Me, text & (System.DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + exception), EnumMessageType.Exception)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Sets the sweep length directly, without the clamping in SetXScale and without changing the
    ''' axis.
    ''' </summary>
    Public Sub SetXSpan(ByVal span As Integer) Implements IGraphPipeline.SetXSpan
        xSpan = span
    End Sub
    Public Sub ShowParamUnit(ByVal unitname As String) Implements IGraphPipeline.ShowParamUnit

    End Sub

#End Region

    ReadOnly Property PipelineName As String Implements IGraphPipeline.PipelineName
        Get
            Return "WaveformPipeline"
        End Get
    End Property
End Class
