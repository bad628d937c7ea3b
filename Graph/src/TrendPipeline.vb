' Drives an iPlot trend chart hosted in a GraphView, drawing up to three traces (maximum, minimum
' and average) against a time axis in seconds. Initialize must run first: it binds the trace, axis
' and cursor fields to fixed channel and axis indexes of the plot, hides the other channels, sets
' legends and labels, and builds both axes from the stored settings. DrawValue then adds one point
' per call, widens the X scroll range and, with Y auto-scale on, refits the Y axis through
' UpdateAutoScale. SetXScale, SetYScale, SetLimit and LegendChange change scaling, limits and
' trace visibility, and StoreSettings writes axes, cursor and show flags back into a settings
' object. CurrentXMaxValue and TestGuideResultObj are Shared, so every instance reads the same
' values, and nothing in this class assigns them.
Imports System.Text
Imports System.Runtime.InteropServices
Imports Common
Imports iPlotLibrary
''' <summary>
''' This is a Pipeline For Drawing Trend Graphs. It contains 5 channels 1 cursor and 2 axis
''' User can draw two values on the graph Minimum Value and Maximum Value
''' </summary>
''' <remarks></remarks>
Public Class TrendPipeline
    Implements IGraphPipeline

    ''' <summary>
    ''' Host view that owns the plot object, legends, labels and scale buttons; assigned in
    ''' Initialize, and every other public method dereferences it.
    ''' </summary>
    Private ucGraphView As GraphView
    ''' <summary>
    ''' Maximum trace, bound to Channel(1) and drawn in red; Initialize binds ipcMin to Channel(2)
    ''' in blue and ipcAvg to Channel(3) in white dashes.
    ''' </summary>
    Private ipcMax As iPlotChannelX
    Private ipcMin As iPlotChannelX
    Private ipcAvg As iPlotChannelX
    Private ipcHigh As iPlotChannelX
    ''' <summary>
    ''' Bound to Channel(0), which Initialize clears and hides and DrawValue hides again on every
    ''' call.
    ''' </summary>
    Private ipcLow As iPlotChannelX
    ''' <summary>
    ''' Cursor annotation, Annotation(0); while this is Nothing, Initialize first asks the view to
    ''' create its cursor.
    ''' </summary>
    Private ipaCursor As iPlotAnnotationX
    ''' <summary>
    ''' Time axis XAxis(0), in seconds; its Min starts at trendStartTime, and ScrollMin is pinned
    ''' there by InitXAxis.
    ''' </summary>
    Private ipxXAxis As iPlotAxisX
    Private ipxYAxis As iPlotAxisX
    ''' <summary>
    ''' Limit passed to SetLimit; LegendChange toggles limits and UpdateAutoScale widens the Y range
    ''' for them only while this is not Nothing.
    ''' </summary>
    Private limitObject As AnsurTypeLib.ILimit
    ''' <summary>
    ''' Trend interval read from the parent BETrendData in Initialize or passed to SetGraphSettings;
    ''' with X auto-scale on, InitXAxis uses it as the starting X span.
    ''' </summary>
    Private trendInterval As Integer
    ''' <summary>
    ''' Set by SetGraphSettings to length times interval, e.g. 600 samples at interval 2 give 1200,
    ''' and used to widen the X scroll range.
    ''' </summary>
    Private iTrendLength As Integer
    ''' <summary>
    ''' Origin of the time axis; SetXScale and StoreSettings measure the data width as
    ''' CurrentXMaxValue minus this value.
    ''' </summary>
    Private trendStartTime As Integer
    ''' <summary>
    ''' Shared by all instances; SetXScale and StoreSettings read it as the latest X position
    ''' reached by the trend.
    ''' </summary>
    Public Shared CurrentXMaxValue As Integer
    Private currentXValue As Integer
    ''' <summary>
    ''' Whether the limit band is shown; LegendChange case 3 sets it, and UpdateAutoScale takes its
    ''' limit-aware path only while it is True.
    ''' </summary>
    Private showLimit As Boolean
    Private limCapHigh As String = "20854::High"
    Private limCapLow As String = "20856::Low"
    ''' <summary>
    ''' True while the X window follows the data, so DrawValue resets Min and Span on each accepted
    ''' point.
    ''' </summary>
    Private autoScaleX As Boolean
    ''' <summary>
    ''' True while the Y axis is refit by UpdateAutoScale after each drawn point and after each
    ''' limit toggle.
    ''' </summary>
    Private autoScaleY As Boolean
    Private countX As Integer
    Public Shared CurrentYMaxValue As Double
    Private currentMin As Single
    Private currentMax As Single
    Private testResultView As Boolean
    ''' <summary>
    ''' Kept from Initialize so StoreSettings can choose the same trace selection in live view.
    ''' </summary>
    Private limitsAppliedTo As String
    ''' <summary>
    ''' Declared As Object, so the member chain read in LegendChange is resolved at run time, and a
    ''' missing member fails only when that code runs.
    ''' </summary>
    Public Shared TestGuideResultObj As Object
    Private temptrendStartTime As Integer = -1
    Private IsStartedTrendPlotting As Boolean
    ''' <summary>
    ''' Backing store for BrDetect; because it is Shared, one value covers every instance.
    ''' </summary>
    Private Shared brDetectValue As Boolean
    Private intervalTrend As Integer
    ''' <summary>
    ''' Trace visibility flags, kept in step with the channel Visible properties by Initialize,
    ''' LegendChange and StoreSettings.
    ''' </summary>
    Dim showMin As Boolean
    Dim showMax As Boolean
    Dim showAvg As Boolean
    ''' <summary>
    ''' The graph data cast to BETrendParameter; its Key selects limits in LegendChange, and its
    ''' HighValue and LowValue place Limit(0).
    ''' </summary>
    Dim Igdata As BETrendParameter
    ''' <summary>
    ''' Y Min and Span captured the first time UpdateAutoScale runs with limits shown; each later
    ''' run resets the axis to this snapshot before widening it, so repeated calls do not keep
    ''' adding to the widening. A span of 0 counts as not yet captured.
    ''' </summary>
    Private minAfterLimits As Single
    Private spanAfterLimits As Single
    ''' <summary>
    ''' Span applied by the previous SetXScale call; when the same small span arrives again,
    ''' SetXScale keeps stepping it.
    ''' </summary>
    Private prevSpan As Integer
    ''' <summary>
    ''' Supplies LanguageSet.Translate, whose result is compared against limitsApplied to pick the
    ''' average-only display.
    ''' </summary>
    Private commonClassObject As New Common.PlugInConstants
    ''' <summary>
    ''' Shared flag readable and writable by any caller; one value applies to all instances.
    ''' </summary>
    Public Shared Property BrDetect() As Boolean
        Get
            Return brDetectValue
        End Get
        Set(ByVal value As Boolean)
            brDetectValue = value
        End Set
    End Property

    ''' <summary>
    ''' Concatenates text and the exception detail with no separator and passes the result to
    ''' LogClass. If logging itself throws, the failure is written to the diagnostics trace and
    ''' rethrown.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String, _
    Optional ByVal messageType As EnumMessageType = EnumMessageType.EventMsg)
        Try
            Dim stringBuilder As New StringBuilder
            stringBuilder.Append(text)
            stringBuilder.Append(exception)
            LogClass.LogMessages(Me, stringBuilder.ToString, messageType)
        Catch exp As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exp.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Opens a batched update on the plot; callers pair it with EndUpdate. Each catch logs the
    ''' stack trace and rethrows, so the caller still gets the original exception.
    ''' </summary>
    Public Sub BeginUpdate() Implements IGraphPipeline.BeginUpdate
        Try
            ucGraphView.PlotObject.BeginUpdate()
        Catch gfaexcp As GasFlowAnalyzerException
            LogError("Exception while BeginUpdate", gfaexcp.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception while BeginUpdate", ex.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while BeginUpdate", exp.StackTrace)
            Throw
        End Try
    End Sub

    Public Sub Clear() Implements IGraphPipeline.Clear


    End Sub

    Public Sub New()


    End Sub
    ''' <summary>
    ''' Read only property For getting the X Position Of The Trend Graph
    ''' </summary>
    ''' <value></value>
    ''' <returns>Current Value Of X Integer</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CurrentX() As Integer Implements IGraphPipeline.CurrentX
        Get
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Draws the Current Values in the Trend Graphs Using Parameters Like Cursor State And Result View State
    ''' </summary>
    ''' <param name="value1">Value 1 To Be Drawn On The Trend Graph</param>
    ''' <param name="value2">Value 2 To Be Drawn On The Trend Graph</param>
    ''' <param name="showpreviousData">Whether Previous Values must be shown </param>
    ''' <param name="flowZero">Whether Flow Is Zero Or Not</param>
    ''' <param name="o2Calibration">Whether Calibration Of Graph Is Required</param>
    ''' <param name="xAxisTime">Length of X axis In Seconds</param>
    ''' <param name="breathDetect">Whether Breath Is Detected Or Not</param>
    ''' <remarks></remarks>
    Public Sub DrawValue(ByVal value1 As Single, ByVal value2 As Single, Optional ByVal showpreviousData As Boolean = False, _
                          Optional ByVal flowZero As Boolean = False, Optional ByVal o2Calibration As Boolean = False, _
                          Optional ByVal xAxisTime As Double = 0, Optional ByVal breathDetect As Boolean = False, Optional ByVal typeOfGraph As String = "", _
                          Optional ByVal rMinDraw As Double = 0.0, Optional ByVal rMaxDraw As Double = 0.0, Optional ByVal rAvgDraw As Double = 0.0) Implements IGraphPipeline.DrawValue

        ' Each accepted call adds one point at xAxisTime to all three trace channels, hidden or
        ' not, so a trace that is shown later already has its history.
        Try

            ' The default channel is hidden on every call, not only in Initialize.
            ucGraphView.PlotObject.Channel(0).Visible = False


            ' If either value equals exactly 10000000, the whole call does nothing: no point is
            ' added and no scaling changes.
            If value2 <> 10000000 And value1 <> 10000000 Then
                IsStartedTrendPlotting = True
                'Show either average value or min and max value of the graph
                If showAvg Then

                    ipcAvg.Visible = True
                    ipcAvg.Color = RGB(255, 255, 255)

                Else
                    ' The colour is reset even while hidden, so the trace appears white when
                    ' LegendChange shows it again.
                    ipcAvg.Color = RGB(255, 255, 255)
                    ipcAvg.Visible = False
                End If

                'Min
                If showMin = True Then
                    ' While the minimum trace is shown, value1 replaces the caller's rMinDraw.
                    ' Example: value1 = 3.2 with rMinDraw = 0 plots (xAxisTime, 3.2). While it is
                    ' hidden, rMinDraw is plotted as passed.
                    rMinDraw = value1

                    ipcMin.Visible = True

                Else
                    ipcMin.Visible = False
                End If

                'Max
                If showMax = True Then
                    ' Same rule for the maximum trace: while it is shown, value2 is plotted in
                    ' place of rMaxDraw.
                    rMaxDraw = value2


                    ipcMax.Visible = True
                Else
                    ipcMax.Visible = False
                End If

                ' These tests repeat the outer condition, so inside this block they are always
                ' true and each channel receives its point.
                If value2 <> 10000000 Then

                    ipcMax.TraceLineStyle = TxiPlotLineStyle.trlsDot
                    ipcMax.AddXY(xAxisTime, rMaxDraw)


                End If
                If value2 <> 10000000 And value1 <> 10000000 Then

                    ipcAvg.TraceLineStyle = TxiPlotLineStyle.trlsDash
                    ' The average trace always plots rAvgDraw as passed; a caller that omits it
                    ' plots its default of 0.
                    ipcAvg.AddXY(xAxisTime, rAvgDraw)


                End If


                If value1 <> 10000000 Then
                    ipcMin.TraceLineStyle = TxiPlotLineStyle.trlsSolid
                    ipcMin.AddXY(xAxisTime, rMinDraw)

                End If

                'Get CurrentMin and CurrentMax
                If value2 < currentMin Then currentMin = value2
                ' Both running extremes follow value2 only.
                If value2 > currentMax Then currentMax = value2

                With ipxXAxis

                    ' Auto-scaled X shows everything from the trend start to the newest time.
                    ' Example: trendStartTime 100 and xAxisTime 460 give Min 100, Span 360 and
                    ' ScrollMax 460.
                    If autoScaleX = True Then

                        .Min = trendStartTime
                        .ScrollMin = .Min
                        .Span = xAxisTime - trendStartTime
                        .ScrollMax = trendStartTime + .Span
                    End If

                    ' Outside auto-scale the view stays put, but the scroll range still grows so
                    ' the newest point can be scrolled to.
                    If xAxisTime > .ScrollMax Then

                        .ScrollMax = xAxisTime

                    End If

                End With

                If autoScaleY = True Then

                    ' Refits Y after the new point, so RunningYMin and RunningYMax already include
                    ' it.
                    UpdateAutoScale()

                End If
            End If


        Catch gfaexcp As GasFlowAnalyzerException
            LogError("Exception while drawing value in Trendpipeline", gfaexcp.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception while drawing value in Trendpipeline", ex.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while drawing value in Trendpipeline", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Closes the batch opened by BeginUpdate so the plot can repaint; failures are logged and
    ''' rethrown.
    ''' </summary>
    Public Sub EndUpdate() Implements IGraphPipeline.EndUpdate
        Try

            ucGraphView.PlotObject.EndUpdate()

        Catch gfaexcp As GasFlowAnalyzerException
            LogError("Exception while EndUpdate", gfaexcp.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception while EndUpdate", ex.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while EndUpdate", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Converts the axis value with CInt, which rounds halves to even (12.5 becomes 12), and
    ''' formats the seconds through BaseConverter.SecondsToTimeString. A value that cannot convert
    ''' throws.
    ''' </summary>
    Public Function GetXLabel(ByVal value As Object) As String Implements IGraphPipeline.GetXLabel
        Try
            Dim tmpTime As Integer = CInt(value)

            Return (BaseConverter.SecondsToTimeString(tmpTime))

        Catch exp As Exception

            Throw
        End Try
    End Function

    ''' <summary>
    ''' Initialize The PipeLine For The Trend Graph And Set The Default Values
    ''' </summary>
    ''' <param name="graph">Main User Control Graph</param>
    ''' <param name="graphData">The Data Of Trend Graph Type Of Graph</param>
    ''' <param name="startPos">All Horizontal Values Are Relative To This Value</param>
    ''' <param name="previousData">Boolean value To check if ther is any previous Stored Value</param>
    ''' <param name="resultView">Whether Result View Is On Or Not</param>
    ''' <param name="limitsApplied">The Limits To Be Applied On The Graph</param>
    ''' <remarks></remarks>
    Public Sub Initialize(ByVal graph As GraphView, ByVal graphData As IGraphData, ByVal startPos As Integer, _
                          Optional ByRef previousData As Boolean = False, Optional ByVal resultView As Boolean = False, Optional ByVal limitsApplied As String = "") Implements IGraphPipeline.Initialize
        ' Order matters: the show flags are decided first, then channels, limits and legends are
        ' set up, and the axes are built only after trendStartTime and trendInterval are read from
        ' the parent data.
        Try

            ' Throws InvalidCastException unless graphData is a BETrendParameter; all limit
            ' handling later reads this field.
            Igdata = CType(graphData, BETrendParameter)
            limitsAppliedTo = limitsApplied

            ucGraphView = graph
            ' View events are suppressed during setup and turned back on only at the end of a
            ' successful run.
            ucGraphView.HandleEvents = False

            testResultView = resultView
            ' The cursor is created only while ipaCursor is still Nothing, which is on the first
            ' Initialize of this instance.
            If ipaCursor Is Nothing Then ucGraphView.InitCursor()

            With ucGraphView.PlotObject

                ' In live view the trace choice depends only on limitsApplied: the translated
                ' average caption selects average only, and any other text selects minimum and
                ' maximum.
                If testResultView = False Then
                    ' The comparison is against translated text, so it matches only when
                    ' limitsApplied was produced in the same language.
                    If limitsApplied = commonClassObject.LanguageSet.Translate("VTPlus", "20565::Average Value") Then
                        graphData.Settings.ShowAvg = True
                        showAvg = True
                        showMin = False
                        showMax = False
                        graphData.Settings.ShowMin = False
                        graphData.Settings.ShowMax = False
                    Else
                        showAvg = False
                        showMin = True
                        showMax = True
                        graphData.Settings.ShowAvg = False
                        graphData.Settings.ShowMin = True
                        graphData.Settings.ShowMax = True
                    End If
                Else
                    ' In result view the same choice applies only until StoreSettings has set
                    ' IsStoreSettingsCalled; after that the stored Show flags are used unchanged.
                    If limitsApplied = commonClassObject.LanguageSet.Translate("VTPlus", "20565::Average Value") And graphData.Settings.IsStoreSettingsCalled = False Then
                        graphData.Settings.ShowAvg = True
                        showAvg = True
                        showMin = False
                        showMax = False
                        graphData.Settings.ShowMin = False
                        graphData.Settings.ShowMax = False
                    ElseIf graphData.Settings.IsStoreSettingsCalled = False Then
                        showAvg = False
                        showMin = True
                        showMax = True
                        graphData.Settings.ShowAvg = False
                        graphData.Settings.ShowMin = True
                        graphData.Settings.ShowMax = True

                    Else
                        showAvg = graphData.Settings.ShowAvg
                        showMin = graphData.Settings.ShowMin
                        showMax = graphData.Settings.ShowMax
                    End If
                End If

                ipcAvg = New iPlotChannelXClass
                ' Channel(3) carries the average trace; DrawValue and LegendChange case 4 address
                ' it through this field.
                ipcAvg = .Channel(3)
                ipcAvg.Clear()
                ipcAvg.Color = RGB(255, 255, 255)
                ipcAvg.TraceLineStyle = TxiPlotLineStyle.trlsDash
                ipcAvg.Visible = graphData.Settings.ShowAvg

                ipcMin = New iPlotChannelXClass
                ipcMin = .Channel(2)
                ipcMin.Clear()
                ipcMin.Color = RGB(0, 0, 255)
                ipcMin.Visible = graphData.Settings.ShowMin

                ipcMax = New iPlotChannelXClass
                ' Channel(1) carries the maximum trace, legend 1.
                ipcMax = .Channel(1)
                ipcMax.Clear()

                ipcMax.Color = RGB(192, 0, 0)

                ipcMax.Visible = graphData.Settings.ShowMax

                'Hide the default Channel created by the graph control

                ipcLow = .Channel(0)
                ' Channel(0) is cleared and hidden, leaving indexes 1 to 3 for the three traces.
                ipcLow.Clear()
                ipcLow.Color = RGB(255, 255, 255)
                ipcLow.Visible = False

                ipxXAxis = .XAxis(0)
                ipxYAxis = .YAxis(0)
                ' The cursor annotation starts hidden; ShowCursor further down shows it again when
                ' the settings ask for it.
                ipaCursor = .Annotation(0)
                ipaCursor.Visible = False

                ' Channels 5 through 10 are cleared and hidden so no earlier graph's data remains;
                ' Channel(4) is not touched here.
                With .Channel(5)
                    .Clear()
                    .Visible = False
                End With

                With .Channel(6)
                    .Clear()
                    .Visible = False
                End With

                'Hide the default Channel created by the graph control
                With .Channel(7)
                    .Clear()
                    .Visible = False
                End With

                With .Channel(8)
                    .Clear()
                    .Visible = False
                End With

                'Hide the default Channel created by the graph control
                With .Channel(9)
                    .Clear()
                    .Visible = False
                End With

                With .Channel(10)
                    .Clear()
                    .Visible = False
                End With

                .UpdateFrameRate = 2
                .AutoFrameRate = True


                ' On a plot with no limits yet, an annotation is added and the view creates its
                ' limits, so Limit(0) exists by the time its positions are set.
                If .LimitCount = 0 Then
                    .AddAnnotation()

                    ucGraphView.InitLimit()

                End If
                ' Both limits are hidden only when more than one exists; with exactly one, its
                ' visibility is left as it was.
                If .LimitCount > 1 Then
                    .Limit(1).Visible = False
                    .Limit(0).Visible = False
                End If
                showLimit = graphData.Settings.ShowLimits

                ' High goes to Line1 and Low to Line2, the same order LegendChange uses when it
                ' reapplies parsed limits.
                .Limit(0).Line1Position = Igdata.HighValue
                .Limit(0).Line2Position = Igdata.LowValue

            End With

            With ucGraphView
                ' Legend indexes follow LegendChange: 1 maximum, 2 minimum, 3 limits, 4 average;
                ' legend 0 is hidden.
                .Legend(0).Visible = False

                ' The later Legend(3) block sets Visible to True, so its final visibility does not
                ' depend on ShowLimits.
                With .Legend(3)
                    .Visible = graphData.Settings.ShowLimits
                    .Value = False
                End With

                With .Legend(1)
                    .Visible = True
                    ' In live view the legend check marks mirror the trace choice made above; in
                    ' result view they come from the stored settings.
                    If testResultView = False Then
                        If limitsApplied = commonClassObject.LanguageSet.Translate("VTPlus", "20565::Average Value") Then
                            .Value = False
                        Else
                            .Value = True

                        End If

                    Else
                        .Value = graphData.Settings.ShowMax
                    End If
                End With

                With .Legend(2)
                    .Visible = True
                    If testResultView = False Then
                        If limitsApplied = commonClassObject.LanguageSet.Translate("VTPlus", "20565::Average Value") Then
                            .Value = False
                        Else
                            .Value = True

                        End If

                    Else
                        .Value = graphData.Settings.ShowMin
                    End If

                End With

                With .Legend(4)
                    .Visible = True
                    If testResultView = False Then
                        If limitsApplied = commonClassObject.LanguageSet.Translate("VTPlus", "20565::Average Value") Then
                            .Value = True
                        Else
                            .Value = False
                        End If
                    Else
                        .Value = graphData.Settings.ShowAvg
                    End If
                End With

                With .Legend(3)
                    .Visible = True
                    .Value = False
                End With




                ' Trend graphs show minimum, maximum and average readouts and hide the
                ' current-value readout.
                .lblCurrentCaption.Visible = False
                .lblCurrentValue.Visible = False
                .lblMaxCaption.Visible = True
                .lblMaxValue.Visible = True
                .lblMinCaption.Visible = True
                .lblMinValue.Visible = True
                .lblMaxCaption.Visible = True
                .lblMaxValue.Visible = True
                .lblAvgCaption.Visible = True
                .lblAvgValue.Visible = True
                .ScaleButtonX.imgScale1.Visible = False
                .ScaleButtonX.imgScale3.Visible = False
                ' The stacked caption and value are shown only for keys MV, TVi and TVe in stacked
                ' display; other keys hide them, and a non-stacked display leaves them as they
                ' were.
                If graphData.GraphType = GraphType.TrendGraph Then

                    If .StackedDisplay Then

                        If TypeOf graphData Is BETrendParameter Then

                            With CType(graphData, BETrendParameter)
                                If .Key = "MV" Then
                                    ucGraphView.lblStackedCaption.Visible = True
                                    ucGraphView.lblStackedValue.Visible = True
                                    ucGraphView.lblStackedCaption.BringToFront()
                                    ucGraphView.lblStackedValue.BringToFront()
                                ElseIf .Key = "TVi" Then
                                    ucGraphView.lblStackedCaption.Visible = True
                                    ucGraphView.lblStackedValue.Visible = True
                                    ucGraphView.lblStackedCaption.BringToFront()
                                    ucGraphView.lblStackedValue.BringToFront()
                                ElseIf .Key = "TVe" Then
                                    ucGraphView.lblStackedCaption.Visible = True
                                    ucGraphView.lblStackedValue.Visible = True
                                    ucGraphView.lblStackedCaption.BringToFront()
                                    ucGraphView.lblStackedValue.BringToFront()

                                Else
                                    ucGraphView.lblStackedCaption.Visible = False
                                    ucGraphView.lblStackedValue.Visible = False
                                End If
                            End With

                        End If
                    End If


                End If

            End With

            ' ShowCursor receives the whole settings object, so any stored cursor positions can be
            ' restored.
            If graphData.Settings.ShowCursor = True Then
                ucGraphView.ShowCursor(graphData.Settings)
            End If
            ' Throws unless graphData.Parent is a BETrendData; the X axis setup below relies on
            ' these two values.
            trendStartTime = CType(graphData.Parent, BETrendData).StartTime
            Me.trendInterval = CType(graphData.Parent, BETrendData).Interval
            With graphData

                ' InitXAxis and InitYAxis need ipxXAxis and ipxYAxis, which were assigned above.
                InitXAxis(.Settings)

                InitYAxis(.Settings)

                ipxYAxis.Title = "[" & .Unit & "]"

                ipxXAxis.Title = "[hh:mm:ss]"

            End With

            ' Events come back on only after the axes are in place, so handlers do not see a
            ' half-built graph.
            ucGraphView.HandleEvents = True
        Catch gfaexcp As GasFlowAnalyzerException
            LogError("Exception while Initialising TrendPipeLine", gfaexcp.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception while Initialising TrendPipeLine", ex.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while Initialising TrendPipeLine", exp.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Members take the values 0 through 4 in the declared order.
    ''' </summary>
    Public Enum EGraphScaleAction
        IncreaseScale
        ShiftViewPointUp
        ToggleAutoScale
        ShiftViewPointDown
        DecreaseScale
    End Enum

    ''' <summary>
    ''' Responsible for Showing Or Hiding Items On The General Graph
    ''' </summary>
    ''' <param name="legendId">The Index Of Legend(Navigation Item) To Be Chnaged Visibilty Or Not</param>
    ''' <param name="value">To Show Or Hide The Legend</param>
    ''' <remarks></remarks>
    Public Sub LegendChange(ByVal legendId As Integer, ByVal value As Boolean) Implements IGraphPipeline.LegendChange
        Try

            ' legendId uses the legend indexes set in Initialize; any other id leaves everything
            ' unchanged.
            Select Case legendId

                Case 1
                    'max
                    ipcMax.Visible = value
                    ' The flag follows the channel so StoreSettings records the user's choice in
                    ' result view.
                    showMax = value
                Case 2
                    'min
                    ipcMin.Visible = value
                    showMin = value


                ' Hiding the average trace does not clear it; DrawValue keeps adding points, so
                ' showing it again shows its full history.
                Case 4
                    'avg
                    ipcAvg.Visible = value
                    ipcAvg.Color = RGB(255, 255, 255)

                    showAvg = value

                ' The limit legend acts only after SetLimit received a non-Nothing limit;
                ' otherwise the toggle does nothing and showLimit keeps its value.
                Case 3

                    If limitObject IsNot Nothing Then
                        showLimit = value

                        With ucGraphView.PlotObject
                            Dim i As Integer
                            ' Looks through the first LImitValuesListdefault entry for keys whose
                            ' KeyName equals Igdata.Key; each match overwrites LowValue and
                            ' HighValue, so the last match wins.
                            If Not TestGuideResultObj Is Nothing Then


                                For i = 0 To TestGuideResultObj.LImitValuesListdefault.item(0).Key.count - 1

                                    If TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).KeyName = Igdata.Key Then
                                        ' An empty or null low string leaves LowValue as it was.
                                        If Not String.IsNullOrEmpty(TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).low) Then
                                            ' A "1:" or "-1:" form keeps the part after the colon,
                                            ' without a '-'. It is then formatted to two
                                            ' decimals. Example:
                                            ' "1:2.5" becomes "2.50"; "-1:2.5" becomes "2.50" and
                                            ' is then negated to -2.5.
                                            If TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).low.Contains("1:") Then
                                                Dim isNegativeLow As Boolean = False
                                                If TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).low.Contains("-") Then
                                                    isNegativeLow = True
                                                End If
                                                Igdata.LowValue = FormatNumber(TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).low.Split(":"c)(1).Trim("-"c), 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
                                                If isNegativeLow = True Then
                                                    Igdata.LowValue = -Igdata.LowValue
                                                End If
                                            Else
                                                ' A ":1" form keeps the part before the colon and
                                                ' is not formatted or negated. Example: "2.5:1" becomes
                                                ' "2.5".
                                                If TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).low.Contains(":1") Then

                                                    Igdata.LowValue = TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).low.Split(":"c)(0)
                                                Else
                                                    ' Text with neither form is assigned as it stands
                                                    ' and converted by the property's type.
                                                    Igdata.LowValue = TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).low

                                                End If
                                            End If
                                        End If

                                        ' High follows the same rules as low. Example: "-1:3"
                                        ' keeps "3", formats it to "3.00" and negates it to -3;
                                        ' "4:1" keeps "4".
                                        If Not String.IsNullOrEmpty(TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).[high]) Then
                                            If TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).High.Contains("1:") Then
                                                Dim isNegativeHigh As Boolean = False
                                                If TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).High.Contains("-") Then
                                                    isNegativeHigh = True
                                                End If
                                                Igdata.HighValue = FormatNumber(TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).High.Split(":"c)(1).Trim("-"c), 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
                                                If isNegativeHigh = True Then
                                                    Igdata.HighValue = -Igdata.HighValue
                                                End If

                                            Else
                                                If TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).High.Contains(":1") Then

                                                    Igdata.HighValue = TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).High.Split(":"c)(0)
                                                Else
                                                    Igdata.HighValue = TestGuideResultObj.LImitValuesListdefault.item(0).Key.item(i).High

                                                End If

                                            End If

                                        End If

                                    End If

                                Next

                            End If

                            ' These positions are applied even when TestGuideResultObj is Nothing,
                            ' using the values Igdata already holds.
                            .Limit(0).Line1Position = Igdata.HighValue
                            .Limit(0).Line2Position = Igdata.LowValue
                            .Limit(0).Visible = showLimit
                        End With

                        ' Showing or hiding limits changes the Y range UpdateAutoScale computes,
                        ' so the axis is refit right away.
                        If autoScaleY = True Then

                            UpdateAutoScale()

                        End If

                    End If

            End Select

        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub SetDetectLevel(ByVal level As Single) Implements IGraphPipeline.SetDetectLevel

    End Sub

    ''' <summary>
    ''' Responsible For Setting The Values Of The Various Graph Settings Set Into The Graph
    ''' </summary>
    ''' <param name="startTime">Offsetted Start Time Of The Trend</param>
    ''' <param name="length">Length Of The Trend In Seconds</param>
    ''' <param name="interval">Interval Between Two Values</param>
    ''' <remarks></remarks>
    Public Sub SetGraphSettings(ByVal startTime As Integer, ByVal length As Integer, ByVal interval As Integer) Implements IGraphPipeline.SetGraphSettings

        ' Only grows the X scroll range; a smaller length never shrinks ScrollMax.
        Try
            Me.trendInterval = interval
            Me.trendStartTime = startTime
            ' Example: length 300 and interval 5 give 1500, which becomes ScrollMax if larger than
            ' the current one.
            Me.iTrendLength = length * interval
            With ipxXAxis

                If iTrendLength > .ScrollMax Then
                    .ScrollMax = iTrendLength
                End If

            End With
        Catch exp As Exception
            Throw
        End Try
    End Sub


    Public Sub SetLimit(ByVal limit As AnsurTypeLib.ILimit) Implements IGraphPipeline.SetLimit
        Try

            ' Stored even when Nothing, which turns off limit handling in LegendChange and
            ' UpdateAutoScale.
            limitObject = limit
            Dim doesHaveLow As Boolean
            Dim doesHaveHigh As Boolean
            Dim lowVal As Single
            Dim highVal As Single


            If Not limit Is Nothing Then
                With limit

                    ' The Defined flags decide which values are used; the value of a bound that is
                    ' not defined is read but not placed.
                    doesHaveLow = .Defined(AnsurTypeLib.ELimitValueType.eLowerLimit)
                    lowVal = .value(AnsurTypeLib.ELimitValueType.eLowerLimit)

                    doesHaveHigh = .Defined(AnsurTypeLib.ELimitValueType.eUpperLimit)
                    highVal = .value(AnsurTypeLib.ELimitValueType.eUpperLimit)

                End With

                With ucGraphView.PlotObject.Limit(0)
                    ' Style 1 by default and style 3 when both bounds exist. Example: low 2 and
                    ' high 8 give Line1 2, Line2 8, style 3; high 8 alone gives Line1 8, style 1.
                    .Style = CType(1, TxiPlotLimitStyle)
                    If doesHaveLow Then

                        .Line1Position = lowVal
                    End If

                    If doesHaveHigh Then

                        If doesHaveLow Then
                            .Style = CType(3, TxiPlotLimitStyle)
                            .Line2Position = highVal
                        Else
                            .Line1Position = highVal

                        End If

                    End If

                    ' Stays hidden unless limits are switched on and at least one bound is
                    ' defined.
                    .Visible = (showLimit And (doesHaveHigh Or doesHaveLow))

                End With

            End If
            ' Annotations 1 and 2 mark the low and high values; when limit is Nothing both sit at
            ' Y = 0, the Single default.
            With ucGraphView.PlotObject

                With .Annotation(1)
                    .Y = lowVal


                    .Visible = showLimit


                End With
                With .Annotation(2)
                    .Y = highVal


                    .Visible = showLimit


                End With

            End With

            ' The call to LegendChange(3, False) clears the legend check, sets showLimit False and
            ' hides Limit(0) whenever a limit object is set; it also rewrites Limit(0) positions
            ' from Igdata, replacing those just taken from the limit object.
            With ucGraphView.Legend(3)
                .Visible = (doesHaveHigh Or doesHaveLow)
                .Value = False
                LegendChange(3, False)
            End With

        Catch ex As Exception
            Throw
        End Try
    End Sub


    Public Sub ShowValue(ByVal value() As Double) Implements IGraphPipeline.ShowValue
        Try

            ' Hands the array straight to the view, which displays it; this pipeline keeps no
            ' copy.
            ucGraphView.ShowValueInGraph = value

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Public Sub ShowParamUnit(ByVal unitname As String) Implements IGraphPipeline.ShowParamUnit
        ucGraphView.ShowUnit = unitname
    End Sub

    Public Sub SetScaleBoundaries(ByVal min As Single, ByVal span As Single) Implements IGraphPipeline.SetScaleBoundaries


    End Sub

    ''' <summary>
    ''' Responsible For Setting The X Scale Boundaries
    ''' </summary>
    ''' <param name="min">Lower Value For The Boundry</param>
    ''' <param name="span">Length Of The Scale</param>
    ''' <param name="autoScale">To Set AutoScale True  If User Does Not Knows The MinMax  Of The Scale</param>
    ''' <remarks></remarks>
    Public Sub SetXScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetXScale
        ' In auto-scale, the window runs from trendStartTime to CurrentXMaxValue. Otherwise span
        ' is stepped by one second toward the requested direction given by ScaleXView.IsScaleMax,
        ' and Min is pinned to trendStartTime.
        Try

            autoScaleX = autoScale

            With ipxXAxis
                If autoScaleX Then

                    min = trendStartTime
                    span = CurrentXMaxValue - trendStartTime
                Else

                    ' W = CurrentXMaxValue − trendStartTime is the full data width; the scroll
                    ' range is set to it before the span is adjusted.
                    .ScrollMax = CurrentXMaxValue - trendStartTime

                    ' Example with W = 300: span 120 becomes 119 when IsScaleMax is False and 121
                    ' when True; span 400 with IsScaleMax True is capped at 300.
                    If span < CurrentXMaxValue - trendStartTime And span <> 1 And ScaleXView.IsScaleMax = False Then
                        span = span - 1
                    ElseIf span < CurrentXMaxValue - trendStartTime And span <> 1 And ScaleXView.IsScaleMax = True Then
                        span = span + 1
                    ElseIf span >= CurrentXMaxValue - trendStartTime And ScaleXView.IsScaleMax = True Then
                        span = CurrentXMaxValue - trendStartTime
                    ElseIf prevSpan = span And span <= 5 And span > 0 And ScaleXView.IsScaleMax = False Then
                        span = span - 1
                    ElseIf prevSpan = span And span <= 5 And span > 0 And ScaleXView.IsScaleMax = True Then
                        span = span + 1
                    End If

                    ' A span that reaches 0 is raised to 1, so a one-second step cannot collapse
                    ' the axis to zero width.
                    If span = 0 Then
                        span = span + 1
                    End If
                    min = trendStartTime

                End If
                ' Each property is written only when it differs from the new value.
                If .Span <> span Then .Span = span
                If .Min <> min Then .Min = min
                prevSpan = span
                ' Label spacing is recomputed from the new span; see GetXAxisLabelFrequency for
                ' the bands.
                .DesiredIncrement = GetXAxisLabelFrequency(span)

            End With
            ucGraphView.PlotObject.EndUpdate()
        Catch exp As Exception
            Throw
        End Try
    End Sub

    Public Sub SetYScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetYScale
        ' Auto-scale turns on axis tracking and refits at once through UpdateAutoScale; manual
        ' scaling applies min and span directly and turns tracking off.
        Try

            autoScaleY = autoScale
            With ipxYAxis
                If autoScale Then
                    autoScaleY = True

                    .TrackingEnabled = True
                    UpdateAutoScale()

                Else
                    autoScaleY = False
                    .TrackingEnabled = False
                    .Min = min
                    .Span = span
                End If

            End With
            ' Flushes the plot so the new Y range is drawn at once.
            ucGraphView.PlotObject.EndUpdate()
        Catch exp As Exception
            Throw
        End Try
    End Sub

    Public Sub StoreSettings(ByVal graphSettings As IGraphSettings) Implements IGraphPipeline.StoreSettings
        ' Writes the current view back into graphSettings; setting IsStoreSettingsCalled at the
        ' end makes the next result-view Initialize reuse the stored Show flags.
        Try

            With graphSettings
                ' The TstResultView fields always take the live axis extents, in both views.
                .TstResultViewMinX = ipxXAxis.Min
                .TstResultViewMaxX = ipxXAxis.Max

                .TstResultViewMaxY = ipxYAxis.Max
                .TstResultViewMinY = ipxYAxis.Min

                .AutoScaleX = ucGraphView.ScaleButtonX.AutoScale

                ' In result view the X range is stored as the whole trend, e.g. trendStartTime 100
                ' and CurrentXMaxValue 500 store MinX 100, MaxX 600; in live view the visible axis
                ' range is stored.
                If testResultView Then
                    .MinX = trendStartTime
                    .MaxX = trendStartTime + CurrentXMaxValue

                    .High = Igdata.HighValue
                    .Low = Igdata.LowValue


                Else
                    .High = Igdata.HighValue
                    .Low = Igdata.LowValue
                    .MinX = ipxXAxis.Min
                    .MaxX = ipxXAxis.Max

                End If

                .AutoScaleY = ucGraphView.ScaleButtonY.AutoScale

                If testResultView Then
                    .MinY = ipxYAxis.Min
                    ' In result view MaxY is rebuilt as Min plus Span; in live view it is read
                    ' from the axis Max.
                    .MaxY = .MinY + ipxYAxis.Span
                Else

                    .MinY = ipxYAxis.Min

                    .MaxY = ipxYAxis.Max
                End If
                ' Cursor positions, percentages and differences are stored only while the cursor
                ' is visible; otherwise only ShowCursor = False is written.
                If ucGraphView.CursorVisible Then

                    graphSettings.ShowCursor = True
                    graphSettings.CursorHorizontalPoint1 = ucGraphView.GetCursorHorizontalPosition1
                    graphSettings.CursorHorizontalPoint2 = ucGraphView.GetCursorHorizontalPosition2
                    graphSettings.CursorHorizontalPercentPoint1 = ucGraphView.GetCursorHorizontalPercentPosition1
                    graphSettings.CursorHorizontalPercentPoint2 = ucGraphView.GetCursorHorizontalPercentPosition2
                    graphSettings.HorizontalDifference = ucGraphView.GetCursorHorizontalDifference

                    graphSettings.CursorVerticalPoint1 = ucGraphView.GetCursorVerticalPosition1
                    graphSettings.CursorVerticalPoint2 = ucGraphView.GetCursorVerticalPosition2
                    graphSettings.CursorVerticalPercentPoint1 = ucGraphView.GetCursorVerticalPercentPosition1
                    graphSettings.CursorVerticalPercentPoint2 = ucGraphView.GetCursorVerticalPercentPosition2
                    graphSettings.VerticalDifference = ucGraphView.GetCursorVerticalDifference
                Else
                    graphSettings.ShowCursor = False
                End If

                ' In result view the user's legend toggles are stored; in live view the flags are
                ' reset from limitsAppliedTo, so toggles made during live view are not kept.
                If testResultView Then
                    .ShowMax = showMax
                    .ShowMin = showMin
                    .ShowAvg = showAvg
                    .ShowLimits = showLimit
                Else
                    If limitsAppliedTo = commonClassObject.LanguageSet.Translate("20001::VTPlus", "20565::Average Value") Then
                        graphSettings.ShowAvg = True
                        showAvg = True
                        showMin = False
                        showMax = False
                        graphSettings.ShowMin = False
                        graphSettings.ShowMax = False

                    Else
                        showAvg = False
                        showMin = True
                        showMax = True
                        graphSettings.ShowAvg = False
                        graphSettings.ShowMin = True
                        graphSettings.ShowMax = True

                    End If
                End If
                .IsStoreSettingsCalled = True
            End With
        Catch exp As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Initialise The X Axis For The Trend Graph
    ''' </summary>
    ''' <param name="igsSettings">The Various Setting Values Of X Axis Like Min,Max, Autoscale Etc</param>
    ''' <remarks></remarks>
    Private Sub InitXAxis(ByVal igsSettings As IGraphSettings)
        ' In auto-scale, the first window is one interval wide from trendStartTime, e.g. start 0
        ' and interval 60 show 0 to 60. Otherwise the window comes from MinX and MaxX, e.g. 100
        ' and 700 give Span 600.
        Try

            With ipxXAxis
                .TrackingEnabled = False

                If igsSettings.AutoScaleX Then

                    autoScaleX = True

                    .Span = trendInterval
                    .ScrollMax = .Span
                    ucGraphView.ScaleButtonX.AutoScale = True
                    .Min = trendStartTime
                Else
                    autoScaleX = False
                    .Min = igsSettings.MinX
                    .Span = igsSettings.MaxX - .Min
                    ucGraphView.ScaleButtonX.AutoScale = False
                End If
                ' Labels are laid out from the trend start whichever branch ran.
                .DesiredStart = trendStartTime

                ' Example: a span of 600 gives a label every 90 seconds, since 600 is above 400
                ' but not above 600.
                .DesiredIncrement = GetXAxisLabelFrequency(.Span)
                .LabelSeparation = 0
                .Enabled = True
                ' Scrolling cannot go left of the trend start.
                .ScrollMin = trendStartTime
                .ScrollMinMaxEnabled = True


            End With

        Catch exp As Exception

            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Initialise The Y Axis For The Trend Graph
    ''' </summary>
    ''' <param name="igsSettings">The Various Setting Values Of Y Axis Like Min,Max, Autoscale Etc</param>
    ''' <remarks></remarks>
    Private Sub InitYAxis(ByVal igsSettings As IGraphSettings)
        ' Auto-scale turns on tracking and sets a label step of 5; manual mode applies MinY and
        ' Span = MaxY − MinY from the settings.
        Try

            With ipxYAxis
                If igsSettings.AutoScaleY Then

                    .TrackingEnabled = True
                    ucGraphView.ScaleButtonY.AutoScale = True
                    .DesiredIncrement = 5
                    With ipxYAxis
                        ' In auto-scale, a span of at least 10000000, a span of exactly 1e-300 or
                        ' a Min of exactly 1e+300 is replaced by a 0 to 1 range.
                        If .Span >= 10000000 Then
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
                    .TrackingEnabled = False
                    .Min = igsSettings.MinY
                    .Span = igsSettings.MaxY - .Min
                    ucGraphView.ScaleButtonY.AutoScale = False
                End If


            End With

        Catch exp As Exception
            Throw
        End Try
    End Sub

    Private Function GetXAxisLabelFrequency(ByVal rSpan As Double) As Long
        ' Picks the X label step in seconds from the visible span; every test is strictly
        ' greater-than and the first match wins. Examples: 3600 gives 600, 11 gives 10, and 10,
        ' zero or negative gives 1.
        Try

            Select Case rSpan

                Case Is > 56600
                    GetXAxisLabelFrequency = 18000
                Case Is > 28800
                    GetXAxisLabelFrequency = 7200
                Case Is > 14400
                    GetXAxisLabelFrequency = 3600
                Case Is > 7200
                    GetXAxisLabelFrequency = 1800
                Case Is > 3600
                    GetXAxisLabelFrequency = 1200
                Case Is > 2400
                    GetXAxisLabelFrequency = 600
                Case Is > 1200
                    GetXAxisLabelFrequency = 300
                Case Is > 900
                    GetXAxisLabelFrequency = 150
                Case Is > 600
                    GetXAxisLabelFrequency = 120
                Case Is > 400
                    GetXAxisLabelFrequency = 90
                Case Is > 240
                    GetXAxisLabelFrequency = 60
                Case Is > 120
                    GetXAxisLabelFrequency = 30
                Case Is > 60
                    GetXAxisLabelFrequency = 20
                Case Is > 10
                    GetXAxisLabelFrequency = 10
                Case Else
                    GetXAxisLabelFrequency = 1
            End Select
        Catch exp As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Update AutoScale For The Graph
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateAutoScale()
        ' Refits the Y axis to the data, or to the data plus limits while limits are shown, adds
        ' margin, and writes Min and Span at the end.
        Try

            Dim oldMin As Single
            Dim oldSpan As Single
            Dim oldMax As Single
            Dim changed As Boolean
            Dim limitVal As Single
            ' Static, so the flag lasts for the lifetime of the instance; while set, nested calls
            ' caused by the axis changes below return without doing anything.
            Static endevent As Boolean

            If Not endevent Then
                endevent = True

                With ipxYAxis
                    ' With limits shown, the range starts from the stored snapshot and is widened
                    ' to include each defined limit.
                    If showLimit Then

                        ' The first limit-aware run saves the current axis as the base for all
                        ' later runs.
                        If (spanAfterLimits = 0) Then
                            spanAfterLimits = .Span
                            minAfterLimits = .Min
                        End If

                        If spanAfterLimits <> 0 Then
                            .Min = minAfterLimits
                            .Span = spanAfterLimits
                        End If

                        oldMin = .Min
                        oldMax = .Max
                        If Not limitObject Is Nothing Then

                            ' Because of the ElseIf, each limit widens at most one side. Example:
                            ' axis 0 to 10 with upper limit 15 raises oldMax to 15.
                            If limitObject.Defined(AnsurTypeLib.ELimitValueType.eUpperLimit) Then

                                limitVal = limitObject.value(AnsurTypeLib.ELimitValueType.eUpperLimit)
                                If oldMin > limitVal Then
                                    oldMin = limitVal
                                    changed = True
                                ElseIf oldMax < limitVal Then
                                    oldMax = limitVal
                                    changed = True
                                End If

                            End If


                            ' The lower limit uses the same rule, testing the top first: a lower
                            ' limit above oldMax raises oldMax.
                            If limitObject.Defined(AnsurTypeLib.ELimitValueType.eLowerLimit) Then

                                limitVal = limitObject.value(AnsurTypeLib.ELimitValueType.eLowerLimit)
                                If oldMax < limitVal Then
                                    oldMax = limitVal
                                    changed = True
                                ElseIf oldMin > limitVal Then
                                    oldMin = limitVal
                                    changed = True
                                End If

                            End If

                        End If

                        ' Adds 20% to the span and moves Min down by a tenth of the new span.
                        ' Example: 0 to 15 gives span 18 and min −1.8, so the axis ends at Min
                        ' −2.3, Span 18.5.
                        oldSpan = (oldMax - oldMin) * 1.2
                        oldMin = oldMin - (oldSpan * 0.1)

                    Else

                        ' Without limits the range runs from the minimum channel's running low to
                        ' the maximum channel's running high. Example: 2 and 12 give span 12 and
                        ' min 0.8, ending at Min 0.3, Span 12.5.
                        oldMin = ipcMin.RunningYMin
                        oldSpan = ipcMax.RunningYMax - oldMin
                        oldSpan = oldSpan * 1.2
                        oldMin = oldMin - (oldSpan * 0.1)
                        changed = True

                    End If

                    ' changed gates only the corrections below; oldMin and oldSpan are applied
                    ' further down either way.
                    If changed Then
                        ' A flat range is opened to width 2 below the value. Example: running low
                        ' and high both 5 give span 2 and min 4, ending at Min 3.5, Span 2.5.
                        If oldSpan = 0 Then

                            oldSpan = 2
                            oldMin = oldMin - 1

                        End If

                        ' Infinite bounds, from running extremes with no data, fall back to 0.
                        If Single.IsInfinity(oldMin) Then
                            oldMin = 0

                        End If

                        If Single.IsInfinity(oldSpan) Then
                            oldSpan = 0

                        End If


                    End If

                End With
                With ipxYAxis
                    If .Span >= 10000000 Then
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

                    ' The result gets a further half-unit margin: Min drops by 0.5 and Span grows
                    ' by 0.5.
                    .Min = oldMin - 0.5
                    .Span = oldSpan + 0.5
                End With
                ' Cleared only after the axis is written, so the next call from DrawValue or a
                ' scale change refits again.
                endevent = False
            End If
        Catch exp As Exception
            Throw
        End Try
    End Sub

    Public Sub SetXSpan(ByVal span As Integer) Implements IGraphPipeline.SetXSpan
    End Sub
    Public ReadOnly Property PipelineName() As String Implements IGraphPipeline.PipelineName

        Get
            ' Constant name identifying this pipeline to callers of IGraphPipeline.
            PipelineName = "TrendPipeline"
        End Get

    End Property


End Class
