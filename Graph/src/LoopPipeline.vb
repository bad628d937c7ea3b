' Plots each incoming pair of values as one XY point and rotates successive breaths across plot
' channels 5 to 8, so that up to four loops stay on screen while the oldest channel is cleared for
' the next one. Initialize must run first: it binds the GraphView, caches channel 3, the first
' axes and annotation 0, and clears and shows or hides the channels. DrawValue then handles each
' sample: it picks a channel from a breath counter modulo four, closes the previous loop when a
' breath is detected, and widens the axes through UpdateAutoScaleFV. SetXScale, SetYScale,
' InitXAxis, InitYAxis and StoreSettings move scale values between the axes and the settings
' objects. Drawing state persists across calls; GraphType is shared by every instance.
Imports System.Text

Imports Common
Imports AnsurTypeLib
Imports iPlotLibrary
Imports System.Collections.Generic

''' <summary>
''' Many fields persist from one DrawValue call to the next: the breath counter, the stored first
''' points and the running extremes. The result therefore depends on the order in which samples
''' arrive.
''' </summary>
Public Class LoopPipeline
    Implements IGraphPipeline


    '************************************ Declarations *********************************************************

    'Custom class GraphView control declared.
    Private ucGraphView As GraphView

    'iPlot global variables for Plot Channel, X Axis, Y Axis, Annotation declared.
    Private ipcPlot As iPlotChannelX
    ''' <summary>
    ''' Set by Initialize from the plot's first X axis, first Y axis and annotation 0. Every scale
    ''' method reads them, so calling any of those methods before Initialize dereferences Nothing.
    ''' </summary>
    Private ipxXAxis As iPlotAxisX
    Private ipxYAxis As iPlotAxisX
    Private ipaCursor As iPlotAnnotationX

    ''' <summary>
    ''' Chosen by InitXAxis/InitYAxis and by SetXScale/SetYScale; UpdateAutoScaleFV reads them to
    ''' choose between recomputing Min/Span and only widening the scroll limits.
    ''' </summary>
    Private autoScaleX As Boolean
    Private autoScaleY As Boolean
    ''' <summary>
    ''' Used as the X span in InitXAxis when autoscaling, as the width per point and as the lower
    ''' bound for span in SetXScale.
    ''' </summary>
    Private xLength As Integer              'Length of X-Plot value to be displayed.
    ''' <summary>
    ''' Set by SetScaleBoundaries.
    ''' </summary>
    Private scaleBoundMin As Single
    Private scaleBoundSpan As Single
    Private autoScaleYMin As Single
    Private autoScaleYMax As Single

    Private hasScaleBounds As Boolean
    ''' <summary>
    ''' Running extremes of every X (value2) and Y (value1) passed to UpdateAutoScaleFV. They start
    ''' at zero and can only widen, so the autoscaled range always includes zero and never shrinks.
    ''' Initialize does not reset them.
    ''' </summary>
    Private XMin As Single
    Private XMax As Single
    Private YMin As Single
    Private YMax As Single

    ''' <summary>
    ''' after COLT is started the first data set arrived can not be null and should contain some value
    ''' </summary>
    ''' <remarks></remarks>

    Private cachedDataY As New List(Of Single)
    Private cachedDataOldY As New List(Of Single)
    Private cachedDataNextY() As Single = New Single(2000) {}
    Private cachedDataX As New List(Of Single)
    Private cachedDataBreathDetect() As Single = New Single(2000) {}
    Private cachedDataOldX As New List(Of Single)
    Private cachedDataNextX() As Single = New Single(2000) {}
    Private i As Integer
    ''' <summary>
    ''' Shared, so setting GraphType from one instance changes it for all of them.
    ''' </summary>
    Private Shared typeOfGraph As String
    Private LoopData As KeyValuePair(Of Integer, List(Of Single())) = New KeyValuePair(Of Integer, List(Of Single()))()

    Private cachedDataTempX As New List(Of Single)
    Private cachedDataTempY As New List(Of Single)
    Private countBreathOccuredFV As Integer
    Private countBreathOccuredVP As Integer
    Private cachedDataXPrev0 As New List(Of Single)
    Private cachedDataYPrev0 As New List(Of Single)
    Private cachedDataXPrev1 As New List(Of Single)
    Private cachedDataYPrev1 As New List(Of Single)
    Private cachedDataXPrev2 As New List(Of Single)
    Private cachedDataYPrev2 As New List(Of Single)
    Private cachedDataXPrev3 As New List(Of Single)
    Private cachedDataYPrev3 As New List(Of Single)
    Private countBreathDetect As Integer
    Private value2FV As Single
    Private value1FV As Single
    Private value2VP As Single
    Private value1VP As Single
    Private holdFirstDataFV As Boolean = True
    Private holdFirstDataVP As Boolean = True
    Private fvOccuredCount As Integer = 0
    Private vpOccuredCount As Integer = 0
    Private brdetectglbl As Boolean
    Private tmpcount As Long = 0

    Private volAirwayBreathCount As Double = 0

    '************************************ Public Properties ****************************************************

    Public Shared Property GraphType() As String
        Get
            ' Returns the shared field; Initialize sets it to "LoopGraph".
            Return typeOfGraph
        End Get
        Set(ByVal value As String)
            typeOfGraph = value
        End Set
    End Property
    Private modCounter As Double = 4
    Private channel5Counter As Double = 0

    ''' <summary>
    ''' 11aug16 added begin update
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub BeginUpdate() Implements IGraphPipeline.BeginUpdate
        ' Pairs with EndUpdate, which SetXScale also calls after changing the X axis.
        ucGraphView.PlotObject.BeginUpdate()
    End Sub

    '************************************ Public Method: Clear *************************************************
    ''' <summary>
    ''' Clear the current data from the channel.
    ''' </summary>
    ''' <remarks>The caller should be careful about which channel to clear.  Currently this channel is use to keep
    ''' only ONE cycle of data before been updated.</remarks>
    ''' <history>
    ''' 03-Apr-09  Initial version.
    ''' </history>
    Public Sub Clear() Implements IGraphPipeline.Clear
        Try
            ' Clears only channel 3 (ipcPlot); the loop channels 5 to 8 are untouched. Throws if
            ' Initialize has not cached the channel.
            ipcPlot.Clear()

        Catch ex As Exception
            Throw

        End Try
    End Sub

    Public ReadOnly Property CurrentX() As Integer Implements IGraphPipeline.CurrentX
        Get
            ' This pipeline does not track an X position, so it always reports 0.
            Return 0
        End Get
    End Property


    ''' <summary>
    ''' Joins text and exception with no separator between them, so callers' messages run straight
    ''' into the stack trace. A failure while logging is written to trace output and rethrown.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String,
                    Optional ByVal messageType As EnumMessageType = EnumMessageType.ApplicationError)
        Try
            ' Log error in log file. 
            Dim msg As StringBuilder = New StringBuilder()
            msg.Append(text)
            msg.Append(exception)
            LogClass.LogMessages(Me, msg.ToString, messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Routes one sample to one of channels 5 to 8. Which one depends on tempCounter Mod 4, the
    ''' number of breaths detected so far. A detection closes the loop on the channel one slot back,
    ''' wrapping from 5 to 8. It then advances the counter and clears the channel about to be
    ''' reused. value1 is plotted as Y and value2 as X. The optional parameters after breathDetect
    ''' are not read here.
    ''' </summary>
    Public Sub DrawValue(ByVal value1 As Single, ByVal value2 As Single, Optional ByVal showpreviousData As Boolean = False,
Optional ByVal flowZero As Boolean = False, Optional ByVal o2Calibration As Boolean = False,
Optional ByVal xAxixTime As Double = 0.0, Optional ByVal breathDetect As Boolean = False,
Optional ByVal typeOfGraph As String = "", Optional ByVal rMinDraw As Double = 0.0, Optional ByVal rMaxDraw As Double = 0.0, Optional ByVal rAvgDraw As Double = 0.0) Implements IGraphPipeline.DrawValue


        Try

            ' FormatNumber yields a string rounded to two decimals, which is implicitly converted
            ' back to Single; for example 1.23456 becomes "1.23" and then 1.23.
            value1 = FormatNumber(value1, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
            value2 = FormatNumber(value2, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)

            If (Not breathDetect) Then
                tempValue1 = value1
                tempValue2 = value2
            End If

            ' Only the most recent flag is kept; earlier detections are not retained here.
            brdetectglbl = breathDetect


            ' Only detection calls advance these counters; SetScaleBoundaries resets
            ' countBreathOccuredVP.
            If (breathDetect) Then
                volAirwayBreathCount += 1
                countBreathOccuredVP += 1
            End If

            ' Slot for this sample: for example tempCounter 6 gives 2, so points go to channel 7
            ' via DrawSecondLastChannel. The counter is only bumped after drawing, so a detection
            ' sample still lands in the old slot.
            Dim bDetect As Double = tempCounter Mod 4

            'bDetect is for last drawn point
            Select Case bDetect
                ' Slot k draws into channel 5+k and stores its first point in one breathValue
                ' pair. On detection it also adds the sample to the channel of slot k-1 (slot 0
                ' wraps to channel 8), then that channel's stored first point, and zeroes the
                ' pair.
                Case 0
                    'LastChannel is getting drawn
                    If breathDetect Then
                        ' Closing sequence for channel 8: the detected sample, then the first
                        ' point stored while slot 3 was active. Drawing that point joins the
                        ' loop's end back to its start.
                        DrawLastChannel(value1, value2, tmpcount)

                        DrawLastChannel(breathValue7, breathValue8, 0)
                        breathValue7 = 0
                        breathValue8 = 0
                    End If
                    ' (0,0) doubles as "not yet stored", so a genuine first point of exactly (0,0)
                    ' is not kept. Recording continues until a non-zero pair arrives or the slot
                    ' is closed and zeroed again.
                    If breathValue1 = 0 And breathValue2 = 0 Then
                        breathValue1 = value1
                        breathValue2 = value2
                    End If
                    DrawCurrentChannel(value1, value2, tmpcount)
                Case 1
                    If breathDetect Then
                        DrawCurrentChannel(value1, value2, tmpcount)

                        DrawCurrentChannel(breathValue1, breathValue2, 0)
                        breathValue1 = 0
                        breathValue2 = 0
                    End If

                    If breathValue3 = 0 And breathValue4 = 0 Then
                        breathValue3 = value1
                        breathValue4 = value2

                    End If
                    DrawPreviousChannel(value1, value2, tmpcount)
                Case 2
                    If breathDetect Then
                        DrawPreviousChannel(value1, value2, tmpcount)

                        DrawPreviousChannel(breathValue3, breathValue4, 0)
                        breathValue3 = 0
                        breathValue4 = 0
                    End If

                    If breathValue5 = 0 And breathValue6 = 0 Then
                        breathValue5 = value1
                        breathValue6 = value2

                    End If
                    DrawSecondLastChannel(value1, value2, tmpcount)
                Case 3
                    If breathDetect Then
                        DrawSecondLastChannel(value1, value2, tmpcount)

                        DrawSecondLastChannel(breathValue5, breathValue6, 0)
                        breathValue5 = 0
                        breathValue6 = 0
                    End If

                    If breathValue7 = 0 And breathValue8 = 0 Then
                        breathValue7 = value1
                        breathValue8 = value2

                    End If
                    DrawLastChannel(value1, value2, tmpcount)

            End Select

            If (breathDetect) Then
                ' Incremented after drawing, so the next sample goes to the following slot; for
                ' example detection in slot 3 moves later samples to slot 0 (channel 5).
                tempCounter = tempCounter + 1
                'If it is first channel - clearing other channels
                If tempCounter = 1 Then
                    ' On the first detection all four loop channels are emptied, including the
                    ' points just drawn into channels 8 and 5, so plotting starts clean from the
                    ' second breath.
                    ucGraphView.PlotObject.Channel(5).Clear()
                    ucGraphView.PlotObject.Channel(6).Clear()
                    ucGraphView.PlotObject.Channel(7).Clear()
                    ucGraphView.PlotObject.Channel(8).Clear()
                End If
            End If

            ' Visibility is reasserted on every sample, whatever other code changed it.
            ucGraphView.PlotObject.Channel(5).Visible = True
            ucGraphView.PlotObject.Channel(6).Visible = True
            ucGraphView.PlotObject.Channel(7).Visible = True
            ucGraphView.PlotObject.Channel(8).Visible = True

            'After 4 sets of channels are drawn on Plot object...
            If (breathDetect) Then
                ' From the fourth detection on, only the channel for the new slot is emptied; for
                ' example tempCounter 4 gives 0, clearing channel 5 before it receives the new
                ' breath, so three earlier loops remain.
                If tempCounter >= 4 Then
                    Dim cm As Double = tempCounter Mod 4
                    If cm = 0 Then
                        ucGraphView.PlotObject.Channel(5).Clear()
                    ElseIf cm = 1 Then
                        ucGraphView.PlotObject.Channel(6).Clear()
                    ElseIf cm = 2 Then
                        ucGraphView.PlotObject.Channel(7).Clear()
                    ElseIf cm = 3 Then
                        ucGraphView.PlotObject.Channel(8).Clear()
                    End If
                End If
            End If
            ' Counts every sample, not just detections.
            countBreathDetect = countBreathDetect + 1

            ' Arguments are passed as X then Y, matching the AddXY order used by the Draw methods.
            UpdateAutoScaleFV(value2, value1)
            If tempCounter = Double.MaxValue Then
                tempCounter = 0
            End If

        Catch ex As GasFlowAnalyzerException
            ' All three handlers log the stack trace with the same text and rethrow the original
            ' exception.
            LogError("Exception while Drawing the value in LoopPipeLine", ex.StackTrace)
            Throw

        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while Drawing the value in LoopPipeLine", ex.StackTrace)
            Throw

        Catch ex As Exception
            LogError("Exception while Drawing the value in LoopPipeLine", ex.StackTrace)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Number of breath detections since the instance was created; Initialize does not reset it.
    ''' Its value modulo 4 selects the channel slot.
    ''' </summary>
    Dim tempCounter As Double

    Dim tempValue1, tempValue2 As Double

    ''' <summary>
    ''' First point of each slot's loop as Y/X pairs: 1/2 for channel 5, 3/4 for 6, 5/6 for 7, 7/8
    ''' for 8. Zero means nothing stored.
    ''' </summary>
    Dim breathValue1, breathValue2, breathValue3, breathValue4, breathValue5, breathValue6, breathValue7, breathValue8 As Double


    ''' <summary>
    ''' Adds the point to channel 5. When lTmpCount is 0 it gives channel 5 one colour value and
    ''' channels 6 to 8 a shared second value. The plot is refreshed after every single point.
    ''' </summary>
    Private Sub DrawCurrentChannel(ByVal value1 As Single, ByVal value2 As Single, ByVal lTmpCount As Long)
        If lTmpCount = 0 Then
            ucGraphView.PlotObject.Channel(5).Color = &HC0
            ucGraphView.PlotObject.Channel(6).Color = &H717D7D
            ucGraphView.PlotObject.Channel(7).Color = &H717D7D
            ucGraphView.PlotObject.Channel(8).Color = &H717D7D
        End If

        ucGraphView.PlotObject.Channel(5).AddXY(value2, value1)
        ucGraphView.PlotObject.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern as DrawCurrentChannel for channel 6: it takes the distinct colour when
    ''' lTmpCount is 0.
    ''' </summary>
    Private Sub DrawPreviousChannel(ByVal value1 As Single, ByVal value2 As Single, ByVal lTmpCount As Long)
        If lTmpCount = 0 Then
            ucGraphView.PlotObject.Channel(6).Color = &HC0
            ucGraphView.PlotObject.Channel(5).Color = &H717D7D
            ucGraphView.PlotObject.Channel(7).Color = &H717D7D
            ucGraphView.PlotObject.Channel(8).Color = &H717D7D
        End If

        ucGraphView.PlotObject.Channel(6).AddXY(value2, value1)
        ucGraphView.PlotObject.Refresh()
    End Sub

    ''' <summary>
    ''' Same pattern for channel 7.
    ''' </summary>
    Private Sub DrawSecondLastChannel(ByVal value1 As Single, ByVal value2 As Single, ByVal lTmpCount As Long)
        If lTmpCount = 0 Then
            ucGraphView.PlotObject.Channel(7).Color = &HC0
            ucGraphView.PlotObject.Channel(5).Color = &H717D7D
            ucGraphView.PlotObject.Channel(6).Color = &H717D7D
            ucGraphView.PlotObject.Channel(8).Color = &H717D7D
        End If

        ucGraphView.PlotObject.Channel(7).AddXY(value2, value1)
        ucGraphView.PlotObject.Refresh()
    End Sub

    ''' <summary>
    ''' Description: Draws the plot of Fv or Vp against time
    ''' </summary>
    ''' <param name="value1">Input value1 of Y axes</param>
    ''' <param name="value2">Input value2 of X axes</param>
    ''' <remarks></remarks>
    Private Sub DrawLastChannel(ByVal value1 As Single, ByVal value2 As Single, ByVal lTmpCount As Long)
        ' Same pattern for channel 8.
        If lTmpCount = 0 Then
            ucGraphView.PlotObject.Channel(8).Color = &HC0
            ucGraphView.PlotObject.Channel(5).Color = &H717D7D
            ucGraphView.PlotObject.Channel(6).Color = &H717D7D
            ucGraphView.PlotObject.Channel(7).Color = &H717D7D
        End If

        ucGraphView.PlotObject.Channel(8).AddXY(value2, value1)
        ucGraphView.PlotObject.Refresh()
    End Sub

    Public Sub EndUpdate() Implements IGraphPipeline.EndUpdate
        Try
            ' Flushes updates started by BeginUpdate; any failure is rethrown unchanged.
            ucGraphView.PlotObject.EndUpdate()

        Catch ex As Exception

            Throw
        End Try

    End Sub

    Public Function GetXLabel(ByVal value As Object) As String Implements IGraphPipeline.GetXLabel
        ' No X labels are produced for this view.
        Return ""
    End Function

    ''' <summary>
    ''' Reconfigures the bound GraphView for loop display. If graph is Nothing, the previously bound
    ''' view is reused; if none was bound, only the breath count and GraphType are reset.
    ''' </summary>
    Public Sub Initialize(ByVal graph As GraphView, ByVal graphData As IGraphData, ByVal startPos As Integer,
        Optional ByRef previousData As Boolean = False, Optional ByVal resultView As Boolean = False,
        Optional ByVal limitsApplied As String = "") Implements IGraphPipeline.Initialize
        Try

            If (Not graph Is Nothing) Then
                ucGraphView = graph
            End If

            If (Not ucGraphView Is Nothing) Then

                ' Events are switched off during setup and switched back on at the end; if an
                ' exception occurs in between, the handlers rethrow without re-enabling them.
                ucGraphView.HandleEvents = False

                ' Store references to iPlot  objects used regularly.  This accelerates the code (given that iPlot is a OCX)

                Dim plot As AxiPlotLibrary.AxiPlotX = ucGraphView.PlotObject
                ' Channel 3 becomes ipcPlot, the channel that Clear and SetXScale's autoscale span
                ' refer to.
                ipcPlot = plot.Channel(3)

                ipcPlot.Clear()
                ipcPlot.Color = &HFFFFFF
                ipxXAxis = plot.XAxis(0)
                ipxYAxis = plot.YAxis(0)
                ipaCursor = plot.Annotation(0)

                ipaCursor.Visible = False
                'clear all other plot
                Dim iplibChannel As iPlotChannelX
                ' Channels 0 to 2, 9 and 10 are cleared and hidden; channels 5 to 8, the four loop
                ' slots used by DrawValue, are cleared and shown.
                iplibChannel = plot.Channel(2)
                iplibChannel.Clear()
                iplibChannel.Visible = False
                iplibChannel = Nothing

                iplibChannel = plot.Channel(1)
                iplibChannel.Clear()
                iplibChannel.Visible = False
                iplibChannel = Nothing

                iplibChannel = plot.Channel(0)
                iplibChannel.Clear()
                iplibChannel.Visible = False
                iplibChannel = Nothing

                iplibChannel = plot.Channel(5)
                iplibChannel.Clear()
                iplibChannel.Visible = True
                iplibChannel = Nothing

                iplibChannel = plot.Channel(6)
                iplibChannel.Clear()
                iplibChannel.Visible = True
                iplibChannel = Nothing

                iplibChannel = plot.Channel(7)
                iplibChannel.Clear()
                iplibChannel.Visible = True
                iplibChannel = Nothing

                iplibChannel = plot.Channel(8)
                iplibChannel.Clear()
                iplibChannel.Visible = True
                iplibChannel = Nothing

                iplibChannel = plot.Channel(9)
                iplibChannel.Clear()
                iplibChannel.Visible = False
                iplibChannel = Nothing

                iplibChannel = plot.Channel(10)
                iplibChannel.Clear()
                iplibChannel.Visible = False
                iplibChannel = Nothing

                ' Tell iPlot to check the data every 100mS for 'iPlot has been told it has new data'
                plot.UpdateFrameRate = 10
                ' Lets iPlot adjust the frame rate on top of the base rate.
                plot.AutoFrameRate = True
                plot = Nothing

                'reset control back to normal
                With ucGraphView
                    .ScaleButtonX(ScaleXView.EGraphScaleAction.ShiftViewPointDown) = False
                    .ScaleButtonX(ScaleXView.EGraphScaleAction.ShiftViewPointUp) = False
                    ' Items 0 to 4 of the view's indexer are hidden along with the limits, extra
                    ' annotations and the value labels.
                    ucGraphView(0).Visible = False
                    ucGraphView(1).Visible = False
                    ucGraphView(2).Visible = False
                    ucGraphView(4).Visible = False
                    ucGraphView(3).Visible = False
                    .PlotObject.Limit(1).Visible = False

                    With .PlotObject
                        .Limit(0).Visible = False
                        .Annotation(1).Visible = False
                        .Annotation(2).Visible = False
                    End With

                    ucGraphView.lblCurrentCaption.Visible = False
                    ucGraphView.lblCurrentValue.Visible = False
                    ucGraphView.lblMaxCaption.Visible = False
                    ucGraphView.lblMaxValue.Visible = False
                    ucGraphView.lblMinCaption.Visible = False
                    ucGraphView.lblMinValue.Visible = False
                    ucGraphView.lblMaxCaption.Visible = False
                    ucGraphView.lblMaxValue.Visible = False
                    ucGraphView.lblAvgCaption.Visible = False
                    ucGraphView.lblAvgValue.Visible = False
                    ucGraphView.lblStackedCaption.Visible = False
                    ucGraphView.lblStackedValue.Visible = False
                End With

                ' Initialize X and Y axes settings.
                Dim igsSettings As IGraphData
                igsSettings = graphData
                ' This writes into the caller's settings object, so the forced X autoscale
                ' outlives this call; InitXAxis therefore always takes its autoscale branch from
                ' here.
                igsSettings.Settings.AutoScaleX = True
                InitXAxis(igsSettings.Settings)
                ipxXAxis.Title = ""

                InitYAxis(igsSettings.Settings)
                ' The unit is shown in square brackets, so a unit U becomes "[U]".
                ipxYAxis.Title = "[" & igsSettings.Unit & "]"

                igsSettings = Nothing

                ucGraphView.HandleEvents = True

            End If
            ' Only this counter is reset; tempCounter, the stored first points and the extremes
            ' keep their values.
            volAirwayBreathCount = 0

            GraphType = "LoopGraph"

        Catch ex As GasFlowAnalyzerException
            LogError("Exception while Initialising LoopPipeLine", ex.StackTrace)
            Throw

        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while Initialising LoopPipeLine", ex.StackTrace)
            Throw

        Catch ex As Exception
            LogError("Exception while Initialising LoopPipeLine", ex.StackTrace)
            Throw

        End Try

    End Sub



    ''' <summary>
    ''' Has no effect in this pipeline.
    ''' </summary>
    Public Sub LegendChange(ByVal legendId As Integer, ByVal value As Boolean) Implements IGraphPipeline.LegendChange
    End Sub


    ''' <summary>
    ''' Has no effect in this pipeline.
    ''' </summary>
    Public Sub SetDetectLevel(ByVal level As Single) Implements IGraphPipeline.SetDetectLevel

    End Sub

    ''' <summary>
    ''' Has no effect in this pipeline.
    ''' </summary>
    Public Sub SetGraphSettings(ByVal startTime As Integer, ByVal length As Integer, ByVal interval As Integer) Implements IGraphPipeline.SetGraphSettings
    End Sub

    ''' <summary>
    ''' Has no effect in this pipeline.
    ''' </summary>
    Public Sub SetLimit(ByVal limit As ILimit) Implements IGraphPipeline.SetLimit

    End Sub

    ''' <summary>
    ''' Stores the bounds, raises hasScaleBounds and zeroes both breath counters.
    ''' </summary>
    Public Sub SetScaleBoundaries(ByVal min As Single, ByVal span As Single) Implements IGraphPipeline.SetScaleBoundaries
        countBreathOccuredFV = 0
        countBreathOccuredVP = 0
        scaleBoundMin = min
        scaleBoundSpan = span
        hasScaleBounds = True
    End Sub


    ''' <summary>
    ''' Set the X scale of the plot.
    ''' </summary>
    ''' <param name="min">The X minimum value.</param>
    ''' <param name="span">The X span width.</param>
    ''' <history>
    ''' 03-Apr-09  Initial version.
    ''' 12-Mar-14  slider moves to the end when an amount is entered into set value
    ''' </history>

    Public Sub SetXScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetXScale
        Try

            ' The flag is stored and pushed to the X scale button before the axis is changed, so
            ' UpdateAutoScaleFV picks up the new mode on the next sample.
            autoScaleX = autoScale
            ucGraphView.ScaleButtonX.AutoScale = autoScale

            With ipxXAxis

                If (autoScaleX) Then

                    min = 0
                    ' With autoscale on, the axis starts at 0 and its span is the number of points
                    ' in channel 3 times xLength.
                    span = ipcPlot.Count * xLength

                Else
                    ' Span is never allowed below xLength.
                    If span < xLength Then 'Changes for Wrong Y-Axis Min. and Max.
                        span = xLength 'Changes for Wrong Y-Axis Min. and Max.
                    Else

                        ' 1.0E-300 is treated as "ScrollMax not yet set", and the current Span is
                        ' copied in on first use.
                        If (.ScrollMax = 1.0E-300) Then
                            'When ScrollMax is going to be applied first time
                            .ScrollMax = .Span
                        End If

                    End If

                    ' One unit is added or removed depending on the scale direction; for example
                    ' span 10 with Min 0 becomes 11 if IsScaleMax is set, or 9 otherwise.
                    ' Subtraction happens only when span-1 still exceeds Min.
                    If ((span > .Min) And (ScaleXView.IsScaleMax = True)) Then
                        'Case.1: 
                        'When ScrollMax is increased; add 1 sec to span because .SCROLLMIN gets changed automatically when ScrollMax is not at end.
                        span = span + 1

                    ElseIf ((span > .Min) And (ScaleXView.IsScaleMax = False) And (span - 1 > .Min)) Then
                        'Case.2: 
                        'When ScrollMax is decreased; remove 1 sec to span because .SCROLLMIN gets changed automatically.
                        span = span - 1

                    End If

                    ' The adjusted span becomes the scroll limit before min is checked against it.
                    .ScrollMax = span

                    ' min is clamped into the scroll range first, but the following assignment
                    ' replaces it with the axis's current Min, so in manual mode Min is left
                    ' unchanged.
                    If (min < .ScrollMin) Then
                        'When value of ScrollMin is entered manually for Min
                        min = .ScrollMin
                    ElseIf (min > (.ScrollMax - .Span)) Then
                        'When value of ScrollMax is entered manually for Max
                        min = .ScrollMax - .Span
                    End If

                    'When Graph is Refreshed
                    min = .Min

                End If

                'For LoopGraph.
                If (.Span <> span) Then
                    ' Writes happen only on change, which avoids needless updates to the axis.
                    .Span = span
                End If

                If (.Min <> min) Then
                    .Min = min
                End If

            End With

            ' Flushes plot updates, pairing with any earlier BeginUpdate.
            ucGraphView.PlotObject.EndUpdate()

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Public Sub SetYScale(ByVal min As Double, ByVal span As Double, ByVal autoScale As Boolean) Implements IGraphPipeline.SetYScale
        Try

            With ipxYAxis

                autoScaleY = autoScale

                ' Autoscale hands Y to iPlot tracking; manual mode sets fixed Min and Span.
                ' UpdateAutoScaleFV also rewrites Y Min/Span when autoscale is on.
                If (autoScale = True) Then
                    .TrackingEnabled = True

                Else
                    .TrackingEnabled = False
                    .Min = min
                    .Span = span

                End If

            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub


    Public Sub StoreSettings(ByVal graphSettings As IGraphSettings) Implements IGraphPipeline.StoreSettings
        Try

            With graphSettings
                ' X autoscale is forced on both on the button and in the saved settings, whatever
                ' the user last selected. The min and max come from the live axes.
                ucGraphView.ScaleButtonX.AutoScale = True
                .AutoScaleX = ucGraphView.ScaleButtonX.AutoScale
                .MinX = ipxXAxis.Min
                .MaxX = ipxXAxis.Max
                .AutoScaleY = ucGraphView.ScaleButtonY.AutoScale
                .MinY = ipxYAxis.Min
                .MaxY = ipxYAxis.Max
                ' Max, min, average and limit display are always stored as off for this graph
                ' type.
                .ShowMax = False
                .ShowMin = False
                .ShowAvg = False
                .ShowLimits = False

            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub InitXAxis(ByVal igsSettings As IGraphSettings)
        Try
            ' Tracking is off for X, so X range changes come only from this method, SetXScale and
            ' UpdateAutoScaleFV.
            With ipxXAxis
                .TrackingEnabled = False
                If igsSettings.AutoScaleX Then
                    autoScaleX = True
                    ' In autoscale mode the span starts at xLength and ScrollMax matches it;
                    ' otherwise Min is MinX, Span is MaxX-MinX and ScrollMax is MaxX.
                    .Span = xLength
                    .ScrollMax = .Span
                    ucGraphView.ScaleButtonX.AutoScale = True
                Else
                    autoScaleX = False
                    .Min = igsSettings.MinX
                    .Span = igsSettings.MaxX - .Min
                    .ScrollMax = igsSettings.MaxX
                    ucGraphView.ScaleButtonX.AutoScale = False
                End If

                .DesiredStart = 0
                .LabelSeparation = 0
                .Enabled = True

                'Scroll Min Change
                .ScrollMin = 0.0

                .ScrollMinMaxEnabled = True

            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub InitYAxis(ByVal igsSettings As IGraphSettings)
        Try
            With ipxYAxis
                ' With autoscale the Y range is left to iPlot tracking; otherwise it is fixed at
                ' MinY to MaxY.
                If igsSettings.AutoScaleY Then
                    .TrackingEnabled = True
                    autoScaleY = True
                    ucGraphView.ScaleButtonY.AutoScale = True
                Else
                    autoScaleY = False
                    .TrackingEnabled = False
                    .Min = igsSettings.MinY
                    .Span = igsSettings.MaxY - .Min
                    ucGraphView.ScaleButtonY.AutoScale = False
                End If
            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Has no effect in this pipeline.
    ''' </summary>
    Public Sub ShowValue(ByVal value() As Double) Implements IGraphPipeline.ShowValue

    End Sub

    ''' <history>
    ''' 04-Sep-2013  flowning X axis when auto scale is enabled
    ''' </history>
    'adding X axis moves by clicking the auto scale button for data passed more than 4.5 sec
    Private Sub UpdateAutoScaleFV(ByVal value2 As Single, ByVal value1 As Single)
        Try
            ucGraphView.ScaleButtonX.AutoScale = autoScaleX
            ' Comparisons are against the zero-initialised extremes, so a first sample of (5, 3)
            ' widens X to 0..5 and Y to 0..3.
            If (value2 > XMax) Then
                XMax = value2
            End If

            If (value2 < XMin) Then
                XMin = value2
            End If

            If (value1 > YMax) Then
                YMax = value1
            End If

            If (value1 < YMin) Then
                YMin = value1
            End If
            With ipxXAxis
                If (autoScaleX = True) Then

                    'When span is infinity then minimum value of x axis is reset as 0.Therefore x axis min does not become infinity (-∞). If it is -∞ , no problem : Added below "If" condition
                    If Single.IsInfinity(XMin) Then XMin = 0.0
                    .Min = XMin
                    .Span = XMax - XMin

                    .Span = .Span * 1.2
                Else
                    ' In manual mode Min and Span are untouched; only ScrollMax/ScrollMin grow to
                    ' include the sample, so it stays reachable by scrolling.
                    If (value2 > .ScrollMax) Then
                        'When ScrollMax is going to be applied first time
                        .ScrollMax = value2
                    End If
                    If (value2 < .ScrollMin) Then
                        .ScrollMin = value2
                    End If
                End If
            End With
            ' The Y axis follows the same rule as X, with value1 as the sample.
            With ipxYAxis
                If (autoScaleY = True) Then
                    .Min = YMin
                    .Span = YMax - YMin

                    .Span = .Span * 1.2
                Else
                    If (value1 > .ScrollMax) Then
                        'When ScrollMax is going to be applied first time
                        .ScrollMax = value1
                    End If
                    If (value1 < .ScrollMin) Then
                        .ScrollMin = value1
                    End If
                End If
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same update as UpdateAutoScaleFV but with no 1.2 headroom and no infinity guard, so the
    ''' autoscaled axes end exactly at the extremes; typeofGraph is not read.
    ''' </summary>
    Private Sub UpdateAutoScaleVP(ByVal value2 As Single, ByVal value1 As Single, Optional ByVal typeofGraph As String = "")

        Try
            ucGraphView.ScaleButtonX.AutoScale = autoScaleX

            If (value2 > XMax) Then
                XMax = value2
            End If

            If (value2 < XMin) Then
                XMin = value2

            End If

            If (value1 > YMax) Then
                YMax = value1
            End If

            If (value1 < YMin) Then
                YMin = value1
            End If

            With ipxXAxis
                If (autoScaleX = True) Then

                    .Min = XMin
                    .Span = XMax - XMin

                Else
                    If (value2 > .ScrollMax) Then
                        'When ScrollMax is going to be applied first time
                        .ScrollMax = value2
                    End If
                    If (value2 < .ScrollMin) Then
                        .ScrollMin = value2
                    End If
                End If
            End With
            With ipxYAxis
                If (autoScaleY = True) Then
                    .Min = YMin
                    .Span = YMax - YMin
                Else
                    If (value1 > .ScrollMax) Then
                        'When ScrollMax is going to be applied first time
                        .ScrollMax = value1
                    End If
                    If (value1 < .ScrollMin) Then
                        .ScrollMin = value1
                    End If
                End If
            End With
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' set x span 
    ''' </summary>
    ''' <param name="span"></param>
    ''' <remarks></remarks>
    Public Sub SetXSpan(ByVal span As Integer) Implements IGraphPipeline.SetXSpan

    End Sub

    ''' <summary>
    ''' set the parameter(axes) unit
    ''' </summary>
    ''' <param name="unitname"></param>
    ''' <remarks></remarks>
    Public Sub ShowParamUnit(ByVal unitname As String) Implements IGraphPipeline.ShowParamUnit

    End Sub

    Public ReadOnly Property PipelineName() As String Implements IGraphPipeline.PipelineName
        Get
            ' Fixed identifier for this pipeline.
            Return "LoopPipeline"
        End Get
    End Property
End Class
