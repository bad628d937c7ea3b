' Draws one trend parameter's graph onto a report page: a shaded frame with a heading and legends,
' a time axis, a value axis, and the max, min and average curves, with optional cursor and limit
' lines. PrintParameter is the entry point. It stores the report, parameter, title and times in
' fields, reads the data series and adjusts the graph settings' ranges. It then calls
' PrintWaveformArea, which lays out the frame and returns the inner plotting rectangle kept in
' printArea. That rectangle and the value ranges set up a PrinterCoordinates object that maps data
' to page positions for the axis and curve routines, which clamp against printArea, so it must be
' assigned before they run.
Imports System
Imports System.Text

''' <summary>
''' Per-print state lives in fields that each PrintParameter call overwrites, so the private drawing
''' routines only work after PrintParameter has assigned them.
''' </summary>
Public Class TrendPrinter

    ' Class for printing trend data
    Private Enum PenStyle
        ''' <summary>
        ''' These values are assigned to the report's PenStyle: Line for the max curve and axes,
        ''' Stroked for the min curve and limits, Dashed for the average curve and cursors.
        ''' </summary>
        Line = 0
        Dashed = 2
        Stroked = 4
    End Enum

    ''' <summary>
    ''' Every drawing call goes through this report object. PrintParameter assigns it first, and the
    ''' helpers read it without checking it.
    ''' </summary>
    Private ansurReport2 As AnsurTypeLib.IAnsurReport2
    ''' <summary>
    ''' Set by PrintParameter. PrintWaveformArea reads it for the heading and timing line, and
    ''' PrintYAxisUnit reads it for the unit label.
    ''' </summary>
    Private trendParameter As BETrendParameter
    ''' <summary>
    ''' Shown in square brackets after the translated word for trend on the second heading line.
    ''' </summary>
    Private trendTitle As String
    ''' <summary>
    ''' Minimum and maximum of the elapsed-time series, in seconds, rounded with CInt. They are
    ''' printed in the timing line under the graph.
    ''' </summary>
    Private startTime As Integer
    Private endTime As Integer
    ''' <summary>
    ''' Sampling interval in seconds. It is printed, multiplied by the point count to give the
    ''' elapsed time, and passed to every CalcGraphRange call.
    ''' </summary>
    Private interval As Integer
    ''' <summary>
    ''' Inner plotting rectangle returned by PrintWaveformArea. Every curve routine clamps y to its
    ''' Top and Bottom and x to its Left.
    ''' </summary>
    Private printArea As AnsurTypeLib.RECT
    ''' <summary>
    ''' Created in the constructor, so Translate has a language set to use.
    ''' </summary>
    Private commonObject As Common.PlugInConstants
    Private eachPointLength As Integer


    'Specify X Value and Y Value
    Private lowValueArray As Single()
    ''' <summary>
    ''' Lower and upper limit series, filled by PrintParameter. Their first elements are passed to
    ''' CalculateCoords when limits are shown, so both must then hold at least one value.
    ''' </summary>
    Private highValueArray As Single()

    Private Const TICKS_LENGTH As Short = 60
    Private Const XPOINTS_PER_SECOND As Short = 1  'Depends on printer maximum resolution
    Private status As String

    ''' <summary>
    ''' Joins the caller's text and the exception detail with no separator and logs the result with
    ''' this instance as the source. If logging itself fails, the failure goes to the trace output
    ''' and is rethrown, not swallowed.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = Common.EnumMessageType.Errors)
        Try
            Dim exceptionMessage As New StringBuilder()
            exceptionMessage.Append(text)
            exceptionMessage.Append(exception)
            Common.LogClass.LogMessages(Me, exceptionMessage.ToString, messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    'Language Translation
    Private Function Translate(ByVal text As String) As String
        ' Returns Nothing when no constants object exists. Otherwise it looks the text up in the
        ' language set, logging and rethrowing any failure.
        Try
            If commonObject IsNot Nothing Then
                Return commonObject.LanguageSet.Translate("VTPlus", text)
            End If
            Return Nothing
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comException.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Function

    'Get the Print Out area for the Trend graph on the report
    Private Function PrintWaveformArea(ByVal trendAreaParameter As BETrendParameter) As AnsurTypeLib.RECT

        ' Lays out the graph frame in report units and returns the smaller rectangle used for
        ' plotting. Example with CurrentY 1000, PageLeft 0 and PageRight 10000: the frame spans x
        ' 560..8880 and y 1280..4640. After the 140 shift of the left edge, the result is Left
        ' 1540, Top 1840, Right 8320 and Bottom 3940.
        Dim stringPrinted As String = ""
        Dim repPrint As AnsurTypeLib.IAnsurReport '*preferred report
        Dim lIntOffsetShade As Integer          'displacement for drop shadow and box lines
        Dim printData1 As String
        Dim lIntPageLeft As Integer
        Dim lIntPageRight As Integer
        Dim lIntPageTop As Integer
        Dim lIntPageBottom As Integer
        ' Reads the field, so PrintParameter must assign the report before calling here.
        repPrint = ansurReport2
        ' The heading has two lines: the translated parameter title, then the bracketed trend
        ' title.
        stringPrinted = repPrint.Translate("VTPlus", trendParameter.Title) & vbCrLf
        stringPrinted = stringPrinted & "[" & repPrint.Translate("VTPlus", "20830::Trend") & ": " & trendTitle & "]"
        '-----------------------------------------------------------------------
        'Check to see if room on the report
        '    (Based on height of the graph, and height of the heading text)
        '-----------------------------------------------------------------------
        With repPrint
            ' Needs 3920 units below CurrentY, which covers the 280 gap plus the 3360-high frame
            ' and its shadow. With less room it starts a new page before the frame position is
            ' taken from CurrentY.
            If .CurrentY + 70 * 56 > .PageBottom Then
                .NewPage()
            End If
            'define rectangle
            lIntPageLeft = (.PageLeft + 2 * 280)
            lIntPageRight = (.PageRight - 1 * 280 * 4)
            lIntPageTop = .CurrentY + 2 * 140
            lIntPageBottom = lIntPageTop + (60 * 56)
        End With
        '-----------------------------------------------------------------------
        'Create a Rectangle for the Graph with Shading at Left/Top corner
        '-----------------------------------------------------------------------
        With ansurReport2
            ' The gray rectangle is drawn 70 units right and down first. The white rectangle drawn
            ' over it at the true position leaves only an offset strip of gray, which forms the
            ' drop shadow, so this order matters.
            .BrushStyle = 0
            .BrushColor = Convert.ToUInt32(RGB(192, 192, 192))
            'specify the offset of shadow from outline rectangle
            lIntOffsetShade = 10 * 7
            'draw gray shading rectangle
            .DrawRectangle(lIntPageLeft + lIntOffsetShade, lIntPageTop + lIntOffsetShade, lIntPageRight + lIntOffsetShade, lIntPageBottom + lIntOffsetShade)

            .BrushColor = Convert.ToUInt32(System.Drawing.ColorTranslator.ToOle(Color.White))
            'draw outline rectangle
            .DrawRectangle(lIntPageLeft, lIntPageTop, lIntPageRight, lIntPageBottom)
            'draw the heading text
            Dim stdFont As stdole.StdFont
            ' Sets name, weight, style and size on the object returned by the report's Font. This
            ' styles the small italic timing line written under the graph.
            stdFont = repPrint.Font
            stdFont.Name = "Arial"
            stdFont.Bold = False
            stdFont.Italic = True
            stdFont.Size() = 6
            stdFont = Nothing
            repPrint.TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignCenter
            ' When a breath is selected, the line shows the start time and endTime labelled as
            ' elapsed. Otherwise it shows the start time, the interval, and the point count times
            ' the interval; for example, 120 points at 5 s give 600 s, printed as 00:10:00.
            If Not trendParameter.Parent Is Nothing Then
                With CType(trendParameter.Parent, BETrendData)
                    If .BreathSelected Then
                        printData1 = repPrint.Translate("VTPlus", "20807::Start Time:") & ": " + SecondsToTimeString(startTime) + "      " + repPrint.Translate("VTPlus", "20872::Elapsed Time: ") + ": " + SecondsToTimeString(endTime)
                    Else
                        printData1 = repPrint.Translate("VTPlus", "20807::Start Time:") & ": " + SecondsToTimeString(startTime) + "      " + repPrint.Translate("VTPlus", "20809::Sampling Interval") + ": " + SecondsToTimeString(interval) + "      " + repPrint.Translate("VTPlus", "20872::Elapsed Time: ") + ": " + SecondsToTimeString(trendParameter.Count * interval)
                    End If
                End With
            End If
            'draw in text using text boxes
            ansurReport2.TextBox(printData1, lIntPageLeft, lIntPageBottom - 280, lIntPageRight - lIntPageLeft, 1120, True, False)
            ' Draws a vertical rule at the page's right edge. It runs from 560 above the frame top
            ' to 140 below the bottom of the shadow.
            ansurReport2.DrawLine(repPrint.PageRight, lIntPageTop - 560, repPrint.PageRight, lIntPageBottom + lIntOffsetShade + 140)
            ' Switches to bold 8-point Arial for the heading text drawn next.
            stdFont = repPrint.Font
            stdFont.Name = "Arial"
            stdFont.Bold = True
            stdFont.Italic = False
            stdFont.Size() = 8
            stdFont = Nothing
            repPrint.TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignCenter
            ' This 140 shift also moves the heading box, both legends and the returned left edge.
            lIntPageLeft += 140

            ansurReport2.TextBox(stringPrinted, lIntPageLeft, lIntPageTop + 140, lIntPageRight - lIntPageLeft, lIntPageTop + 560, True)


            'Move to the bottom of the graph waveform and legend area
            ansurReport2.CurrentY = lIntPageBottom + 140


            'Draw Top Legend for Ax axis
            DrawLegend(lIntPageLeft, lIntPageTop, lIntPageRight, lIntPageBottom, trendAreaParameter)
            'Draw Top Legend for Ay axis
            DrawLegendValue(lIntPageLeft, lIntPageTop, lIntPageRight, lIntPageBottom, trendAreaParameter)

            '-----------------------------------------------------------------------
            'End of autodraw Rectangle
            '-----------------------------------------------------------------------
        End With
        'Define the Waveform Rectangle to make it clear of the page background
        PrintWaveformArea.Left = lIntPageLeft + 6 * 140
        ' The plotting area is inset from the shifted frame: 840 on the left, 560 on the top and
        ' right, and 700 at the bottom. This leaves room for the legends, the axis labels and the
        ' min and max tick text.
        PrintWaveformArea.Top = lIntPageTop + 4 * 140
        PrintWaveformArea.Right = lIntPageRight - 4 * 140
        'Added for spacing min and max value from graph area
        PrintWaveformArea.Bottom = lIntPageBottom - 5 * 140

        '-----------------------------------------------------------------------
        'End of print waveform area
        '-----------------------------------------------------------------------

    End Function

    ''' <summary>
    ''' Formats seconds as HH:MM:SS by building the string right to left in three passes of Mod 60
    ''' and integer division. Example: 3725 gives "05", then "02:05", then "01:02:05". The sign is
    ''' dropped through Math.Abs, and the hour field is also taken Mod 60.
    ''' </summary>
    Private Function SecondsToTimeString(ByVal secondValue As Integer) As String
        Try
            Dim tempNum As Integer = 0
            Dim tempValue As String = ""
            Dim nextITem As Integer = 0
            tempNum = Math.Abs(secondValue)
            nextITem = 1
            Do While nextITem <= 3
                ' Each pass prepends two digits, and the first two passes also prepend a colon, so
                ' the result always has exactly three fields.
                tempValue = Format((tempNum Mod 60), "00") & tempValue
                If nextITem < 3 Then
                    tempValue = ":" & tempValue
                End If
                tempNum = tempNum \ 60
                nextITem = nextITem + 1
            Loop
            Return tempValue
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", comException.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Plots a value series against its matching time series, which must be at least as long.
    ''' Points equal to 10000000.0 are skipped without clearing the previous point, so the line
    ''' joins across them. A segment is drawn only when a previous point exists, the new point is
    ''' left of the area's right edge, and the move is not along a clamped edge. Because an Integer
    ''' compared with Nothing tests for zero, a previous coordinate of 0 counts as no previous
    ''' point, so the first valid point only becomes the starting point.
    ''' </summary>
    Private Sub PrintWaveformCurve(ByVal printCoordinated As PrinterCoordinates, ByRef waveFormValue() As Single, ByRef timeValue() As Single)

        Dim new_x As Integer
        Dim new_y As Integer
        Dim prior_x As Integer
        Dim prior_y As Integer
        Dim firstPoint As Boolean = True
        Dim index As Integer
        Dim BaseIndex As Integer = 0

        For index = BaseIndex To (waveFormValue.Length - 1)

            If waveFormValue(index) <> 10000000.0 Then
                If index > UBound(waveFormValue) Then
                    Return
                End If
                ' XPos and YPos convert time and value into report units using the range and area
                ' set on the coordinates object.
                new_x = printCoordinated.XPos(timeValue(index))
                new_y = printCoordinated.YPos(waveFormValue(index))

                ' Values above or below the plot are pinned to its Top or Bottom edge. If the
                ' previous point was pinned to the same edge, the segment is suppressed. For
                ' example, with Top 1840, a run of points mapping to 1500 draws nothing after the
                ' first pin.
                If new_y < printArea.Top Then
                    new_y = printArea.Top
                    firstPoint = Not prior_y = printArea.Top
                ElseIf new_y > printArea.Bottom Then
                    new_y = printArea.Bottom
                    firstPoint = Not prior_y = printArea.Bottom
                Else
                    ' For a point inside the vertical range, the segment is drawn only if there is
                    ' a previous x.
                    firstPoint = Not prior_x = Nothing
                End If

                ' Points left of the area are pulled onto its left edge so a segment never starts
                ' outside the frame.
                If new_x < printArea.Left Then new_x = printArea.Left

                ' A point at or beyond the right edge is not connected, but it still becomes the
                ' previous point for the next one.
                If firstPoint And Not prior_x = Nothing And Not prior_y = Nothing And new_x < printArea.Right Then
                    ansurReport2.DrawLine(prior_x, prior_y, new_x, new_y)
                End If

                prior_x = new_x
                prior_y = new_y
            End If
        Next

    End Sub


    ''' <summary>
    ''' Draws a vertical cursor line. Every element holds the same time (see GetVerticalArrayValue),
    ''' and the y value starts at setting.MinY and rises by 1 per element. Only y values inside
    ''' GraphYMin..GraphYMax are plotted, and consecutive plotted points are joined. Example: MinY 0
    ''' and MaxY 5 give five copies of the cursor time, plotted at y 0, 1, 2, 3 and 4.
    ''' </summary>
    Private Sub PrintWaveformVertical(ByVal printCoordinated As PrinterCoordinates, ByRef waveFormValue() As Single, ByVal setting As GraphSettings)
        Dim firstPoint As Boolean
        Dim new_x As Integer
        Dim new_y As Integer
        Dim prior_x As Integer
        Dim prior_y As Integer
        Dim index As Integer

        Try

            ''To draw only horizontal line of Low limit
            index = setting.MinY
            For y As Integer = LBound(waveFormValue) To UBound(waveFormValue)
                new_y = index
                ' The range test is done in data units before YPos converts to report units. Steps
                ' outside the graph are neither drawn nor remembered.
                If new_y >= printCoordinated.GraphYMin And new_y <= printCoordinated.GraphYMax Then
                    new_y = printCoordinated.YPos(new_y)
                    new_x = printCoordinated.XPos(waveFormValue(y))

                    ' Uses the same edge-pinning and zero-means-no-previous-point rules as
                    ' PrintWaveformCurve. Unlike that method, x is not pulled to the left edge.
                    If new_y < printArea.Top Then
                        new_y = printArea.Top
                        firstPoint = Not prior_y = printArea.Top
                    ElseIf new_y > printArea.Bottom Then
                        new_y = printArea.Bottom
                        firstPoint = Not prior_y = printArea.Bottom
                    Else
                        firstPoint = Not prior_x = Nothing
                    End If
                    If firstPoint And Not prior_y = Nothing And Not prior_x = Nothing Then
                        ansurReport2.DrawLine(prior_x, prior_y, new_x, new_y)
                    End If
                    prior_y = new_y
                    prior_x = new_x
                End If
                ' The y value advances on every element, including ones outside the graph range,
                ' so it stays tied to the element's position.
                index = index + 1
            Next

        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", comException.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Draws a vertical line whose x comes from ModifiedXPos with eachPointLength. The first point
    ''' is at setting.MinY. After the first pass, the y becomes MinY plus 1, clamped to the graph
    ''' range, and all later passes reuse it. A closing point at setting.MaxY is added when MinY
    ''' plus 1 is still below MaxY. Example: with MinY 0, MaxY 10 and a graph range of 0..10, the
    ''' points are at y 0, then 1 repeated, then 10, all at the same x.
    ''' </summary>
    Private Sub PrintWaveformVertical1(ByVal printCoordinated As PrinterCoordinates, ByRef waveFormValue() As Single, ByVal setting As GraphSettings)
        Dim firstPoint As Boolean
        Dim connectPoint As Boolean
        Dim new_x As Single
        Dim new_y As Single
        Dim prior_x As Single
        Dim prior_y As Single

        Dim x As Integer
        Dim xLimit As Integer
        Dim GraphMinY As Single
        Dim drawHorizontal As Boolean

        Try
            drawHorizontal = True
            GraphMinY = setting.MinY

            ' A single-element array gets one extra pass, so two points exist and a segment can be
            ' drawn. The extra pass reads the last element because its index equals the length.
            If UBound(waveFormValue) = LBound(waveFormValue) Then
                firstPoint = True
                xLimit = UBound(waveFormValue) + 1
            Else
                xLimit = UBound(waveFormValue)
            End If

            'To draw only horizontal line of Low limit
            For x = LBound(waveFormValue) To xLimit
                new_y = GraphMinY
                If new_y >= printCoordinated.GraphYMin And new_y <= printCoordinated.GraphYMax Then
                    new_y = printCoordinated.YPos(new_y)

                    If firstPoint Then
                        If x >= waveFormValue.Length Then
                            new_x = printCoordinated.ModifiedXPos(waveFormValue(waveFormValue.Length - 1), eachPointLength)
                        Else
                            new_x = printCoordinated.ModifiedXPos(waveFormValue(x), eachPointLength)
                        End If
                    Else
                        new_x = printCoordinated.ModifiedXPos(waveFormValue(x), eachPointLength)
                    End If

                    If new_y < printArea.Top Then
                        new_y = printArea.Top
                        connectPoint = Not prior_y = printArea.Top
                    ElseIf new_y > printArea.Bottom Then
                        new_y = printArea.Bottom
                        connectPoint = Not prior_y = printArea.Bottom
                    Else
                        connectPoint = Not prior_x = Nothing
                    End If
                    If connectPoint And Not prior_y = Nothing And Not prior_x = Nothing Then
                        ansurReport2.DrawLine(prior_x, prior_y, new_x, new_y)
                    End If
                    prior_y = new_y
                    prior_x = new_x
                End If

                ' The y value is raised only once because drawHorizontal is cleared at the end of
                ' the first pass.
                If drawHorizontal Then
                    GraphMinY = GraphMinY + 1
                    If GraphMinY < printCoordinated.GraphYMin Then GraphMinY = printCoordinated.GraphYMin
                    If GraphMinY > printCoordinated.GraphYMax Then GraphMinY = printCoordinated.GraphYMax
                End If

                drawHorizontal = False
            Next

            ' After the loop, x is one past xLimit, so the closing point's x comes from the last
            ' element in both branches.
            If GraphMinY < setting.MaxY Then
                new_y = setting.MaxY
                If new_y >= printCoordinated.GraphYMin And new_y <= printCoordinated.GraphYMax Then
                    new_y = printCoordinated.YPos(new_y)

                    If firstPoint Then
                        If x >= waveFormValue.Length Then
                            new_x = printCoordinated.ModifiedXPos(waveFormValue(waveFormValue.Length - 1), eachPointLength)
                        Else
                            new_x = printCoordinated.ModifiedXPos(waveFormValue(x), eachPointLength)
                        End If
                    Else
                        new_x = printCoordinated.ModifiedXPos(waveFormValue(waveFormValue.Length - 1), eachPointLength)
                    End If

                    If new_y < printArea.Top Then
                        new_y = printArea.Top
                        connectPoint = Not prior_y = printArea.Top
                    ElseIf new_y > printArea.Bottom Then
                        new_y = printArea.Bottom
                        connectPoint = Not prior_y = printArea.Bottom
                    Else
                        ' Inside the vertical range the closing point always connects, as long as
                        ' a previous nonzero point exists.
                        connectPoint = True
                    End If
                    If connectPoint And Not prior_y = Nothing And Not prior_x = Nothing Then
                        ansurReport2.DrawLine(prior_x, prior_y, new_x, new_y)
                    End If
                    prior_y = new_y
                    prior_x = new_x
                End If
            End If

        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", comException.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Draws the time axis along the bottom of the axis rectangle with HH:MM:SS labels. The span is
    ''' lastTick when firstTick is 0, otherwise lastTick minus firstTick. The label step is 1 s for
    ''' spans up to 5, 5 s for spans up to 20, and half the span above that. Example: a 6780-wide
    ''' axis over 0..60 s gives 113 units per second and a 30 s step, so labels sit at Left,
    ''' Left+3390 and Left+6780, reading 00:00:00, 00:00:30 and 00:01:00 when the first tick is 0
    ''' and the resolution is 1.
    ''' </summary>
    Private Sub PrintWaveformXAxis(ByVal iarReport As AnsurTypeLib.IAnsurReport, ByVal cpc As PrinterCoordinates, _
                                   ByVal firstTick As Single, ByVal lastTick As Single, ByVal trendSettings As GraphSettings, _
                                   ByVal verticalArray1() As Single, ByVal verticalArray2() As Single)
        'Define the X and Y axes
        Dim tkxFraction As Single
        Dim tickPath As String
        Dim xMax As Integer
        Dim prevX As Integer
        Dim xBase As Integer
        Dim yBase As Integer
        Dim stringWidth As Integer
        Dim axisLeft As Integer
        Dim secondsCounter As Integer
        Dim xTicks As Integer
        Dim skipTicks As Integer
        Dim tickNum As Integer
        Dim tickStep As Integer
        Dim tick As Integer
        Dim lastTickValue As String

        'xAxis looping Variables
        Dim xTickStep As Integer
        Dim loopLastTick As Integer
        Dim loopFirstTick As Integer
        Dim loopTickStep As Integer


        With iarReport
            '-----------------------------------------------------------------------
            'Define font for X axis values 
            '-----------------------------------------------------------------------
            With .Font
                .Name = "Arial"
                .Size() = 7
                .Bold = False
            End With
            .TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignCenter
            'Calculate standard space for a tick value (assume numeric)
            stringWidth = .TextWidth(("00:00:00"))

            'Draw the X axis
            xBase = cpc.XAxis.Position.Left
            ' The baseline is drawn at the bottom of the axis rectangle, across its full width.
            yBase = cpc.XAxis.Position.Bottom
            ansurReport2.DrawLine(xBase, yBase, cpc.XAxis.Position.Right, yBase)
            'Draw tick marks and values
            'Define some shorthand and calculation constants (between tick unit and modified time x values)

            'ticks in seconds
            If cpc.XAxis.TickStep = 0! Then : tickNum = 1 : Else : tickNum = cpc.XAxis.TickStep : End If
            'get first tick in seconds
            cpc.FindOptimalXTicks(firstTick, lastTick, 1)
            tickStep = cpc.XAxis.FirstTick
            tick = cpc.XAxis.TickStep
            xMax = cpc.XAxis.Position.Right - cpc.XAxis.Position.Left
            'number of pixels per second
            If lastTick <> 0 Then
                If firstTick = 0 Then
                    ' Report units per second of span, rounded down. For example, width 6780 over
                    ' 60 s gives 113. It stays 0 when the span is zero, which collapses every
                    ' later position onto the left edge.
                    xTicks = Math.Floor(xMax / lastTick)
                Else
                    If lastTick - firstTick <> 0 Then
                        xTicks = Math.Floor(xMax / (lastTick - firstTick))
                    End If
                End If
            Else
                xTicks = 0
            End If

            'number of skipped ticks (until first tick is reached)
            skipTicks = 0
            ' skipTicks counts how many label positions to visit; the drawing loop then runs
            ' skipTicks + 1 times.
            If firstTick = 0 Then
                'find out how many seconds to skip

                If lastTick <= 5 Then
                    'skip a second at a time
                    xTickStep = 1
                    ' For short spans every second gets a position, so a 4 s span yields 4 steps.
                    skipTicks = lastTick
                ElseIf lastTick > 5 Then
                    'length of period greater than 5 seconds
                    If lastTick > 20 Then
                        'long period => skip every other second
                        xTickStep = Math.Floor(lastTick / 2)
                    Else
                        'shorter time period => skip by 5 seconds
                        xTickStep = 5
                    End If
                    'skipping in seconds!
                    loopLastTick = lastTick - (lastTick Mod xTickStep)
                    ' When the span is not a whole number of steps, the last usable position is
                    ' the largest whole step. For example, a 47 s span with a 23 s step gives 46
                    ' s, at Left+46 times the units per second. The label width is then replaced
                    ' by the per-second width.
                    If loopLastTick <> lastTick Then
                        loopFirstTick = xTicks * loopLastTick + cpc.XAxis.Position.Left
                        stringWidth = xTicks
                    Else
                        loopFirstTick = cpc.XAxis.Position.Right
                    End If
                    axisLeft = cpc.XAxis.Position.Left
                    loopTickStep = xTickStep
                    ' Counts the step positions that fall at or before the last usable position.
                    ' In the 0..60 example these are Left, Left+3390 and Left+6780, so 3.
                    For tick = firstTick To lastTick Step loopTickStep
                        If axisLeft <= loopFirstTick Then
                            skipTicks = skipTicks + 1
                        End If
                        axisLeft = axisLeft + (xTicks * xTickStep)
                    Next
                End If
            ElseIf firstTick > 0 Then
                'find out how many seconds to skip
                If lastTick - firstTick <= 5 Then
                    'skip a second at a time
                    xTickStep = 1
                    skipTicks = lastTick - firstTick
                ElseIf lastTick - firstTick > 5 Then
                    'length of period greater than 5 seconds
                    If lastTick - firstTick > 20 Then
                        'long period => skip every other second
                        xTickStep = Math.Floor((lastTick - firstTick) / 2)
                    Else
                        'shorter time period => skip by 5 seconds
                        xTickStep = 5
                    End If
                    'skipping in seconds!
                    loopLastTick = (lastTick - firstTick) - ((lastTick - firstTick) Mod xTickStep)
                    ' Same position and counting rules as above, applied to the span measured from
                    ' a nonzero first tick.
                    If loopLastTick <> (lastTick - firstTick) Then
                        loopFirstTick = xTicks * loopLastTick + cpc.XAxis.Position.Left
                        stringWidth = xTicks
                    Else
                        loopFirstTick = cpc.XAxis.Position.Right
                    End If
                    axisLeft = cpc.XAxis.Position.Left
                    loopTickStep = xTickStep
                    For tick = firstTick To lastTick Step loopTickStep
                        If axisLeft <= loopFirstTick Then
                            skipTicks = skipTicks + 1
                        End If
                        axisLeft = axisLeft + (xTicks * xTickStep)
                    Next
                End If
            End If

            'start from the closest preceding tick to actual first time
            tickStep = CInt(cpc.XAxis.FirstTick)
            'number of seconds between ticks, considering skipped ticks
            tickNum = xTickStep
            ' For short spans the axis width is split evenly. For example, 6780 over 4 steps gives
            ' 1695 units between positions.
            If skipTicks <> 0 Then
                xMax = CInt(xMax / skipTicks)
            End If
            For secondsCounter = 0 To skipTicks
                If secondsCounter = 0 Then
                    axisLeft = cpc.XAxis.Position.Left
                ElseIf lastTick > 5 Then
                    axisLeft = axisLeft + (xTicks * xTickStep)
                Else
                    axisLeft = axisLeft + xMax
                End If

                If firstTick > 0 Then
                    tkxFraction = lastTick - firstTick
                Else
                    tkxFraction = lastTick
                End If

                ' Spans above 5 s label only positions up to the last usable one, and skip a label
                ' identical to the previous one. Shorter spans label a position only when it lies
                ' more than one label width right of the last label, so texts do not overlap.
                If tkxFraction > 5 Then
                    'change second into formatted time and if <> previous value, print and draw an axis tick mark
                    If axisLeft <= loopFirstTick Then
                        'calculate time value (HH:MM::SS) for first tick
                        If secondsCounter = 0 Then
                            ' The label is the tick value divided by the axis resolution with
                            ' integer division, then formatted as HH:MM:SS.
                            tickPath = SecondsToTimeString(tickStep \ cpc.XAxis.Resolution)
                        ElseIf tickStep <= lastTick And SecondsToTimeString(tickStep \ cpc.XAxis.Resolution) <> tickPath Then
                            tickPath = SecondsToTimeString(tickStep \ cpc.XAxis.Resolution)
                        End If

                        'Check for duplication of Print

                        If Not (lastTickValue = tickPath) Then
                            'print the tick value
                            ansurReport2.TextBox(tickPath, axisLeft - stringWidth, yBase + 150, 1000, 200, True, False)

                            'Draw the appropriate tick mark (based on seconds and frames)
                            ansurReport2.DrawLine(axisLeft, yBase - 60, axisLeft, yBase + 60)

                        End If
                        ' Remembering the last text lets repeated positions at the end of the span
                        ' reuse the final label without printing it twice.
                        lastTickValue = tickPath
                        'remember pixel number where last tick was printed
                        prevX = axisLeft
                    End If
                Else
                    'draw a tick only every few (skipped) seconds
                    If axisLeft > prevX + stringWidth Then

                        'change second into formatted time and if <> previous value, print and draw an axis tick mark
                        'first, get time value (HH:MM::SS) for tick
                        If secondsCounter = 0 Then
                            tickPath = SecondsToTimeString(tickStep \ cpc.XAxis.Resolution)
                        ElseIf (tickStep <= lastTick) And SecondsToTimeString(tickStep \ cpc.XAxis.Resolution) <> tickPath Then
                            tickPath = SecondsToTimeString(tickStep \ cpc.XAxis.Resolution)
                        End If
                        'print the tick value
                        ansurReport2.TextBox(tickPath, axisLeft - stringWidth, yBase + 150, 2 * stringWidth, 200, True, False)
                        'Draw the appropriate tick mark (based on seconds and frames)
                        ansurReport2.DrawLine(axisLeft, yBase - 60, axisLeft, yBase + 60)
                        'remember pixel number where last tick was printed
                        prevX = axisLeft
                    End If
                End If

                'scroll through the time position, skipping the appropriate number of ticks
                If tickStep + tickNum <= lastTick Then
                    ' The tick value advances by the step only while it stays within lastTick. Any
                    ' extra positions keep the final value.
                    tickStep = tickStep + tickNum
                End If
            Next
        End With

    End Sub


    'Get the value to be traced on graph for limits
    Public Function GetVerticalArrayValue(ByVal value As Single, ByVal setting As GraphSettings) As Single()

        ' Builds one element per unit from MinY to MaxY, each holding the cursor's time. For
        ' example, MinY 0 and MaxY 5 give five copies. When MaxY equals MinY the upper bound is
        ' -1, so the array starts empty and is replaced by a single element.
        Dim verticalArrayValue(setting.MaxY - setting.MinY - 1) As Single

        For index As Integer = 0 To setting.MaxY - setting.MinY - 1
            verticalArrayValue(index) = value
        Next

        If verticalArrayValue.Length = 0 Then
            ReDim verticalArrayValue(0)
            verticalArrayValue(0) = value
        End If
        Return verticalArrayValue

    End Function

    '	Print the data to be displayed in the waveform area including labels and legend
    Friend Sub PrintParameter(ByRef trendPrintParameter As BETrendParameter, _
                                            ByVal trendPrintTitle As String, _
                                            ByVal startTrendTime As Integer, _
                                            ByVal endTrendTime As Integer, _
                                            ByVal printInterval As Integer, _
                                            ByRef ansurReport As AnsurTypeLib.IAnsurReport)

        ' Order matters. The fields and setting ranges are prepared, then PrintWaveformArea
        ' assigns printArea, then the coordinates object gets the area, range and scale, then the
        ' axes are drawn, then the curves. The curves are max, min and average, followed by
        ' cursors and limits, each with its own pen style.
        Try

            Dim avgValueArray() As Single
            Dim trendData As IGraphData
            Dim setting As IGraphSettings

            Dim maxValueArray() As Single
            Dim minValueArray() As Single

            Dim horizontalArray1() As Single
            Dim horizontalArray2() As Single
            Dim verticalArray1() As Single
            Dim verticalArray2() As Single
            Dim waveFormTime() As Single


            ' Stored before anything else because the layout, legend, axis and curve routines all
            ' draw through the field.
            ansurReport2 = ansurReport

            trendParameter = trendPrintParameter
            maxValueArray = trendParameter.Values(MinMax.sMaxDraw, True)
            minValueArray = trendParameter.Values(MinMax.sMinDraw, True)
            lowValueArray = trendParameter.Values(MinMax.low, True)
            highValueArray = trendParameter.Values(MinMax.high, True)
            avgValueArray = trendParameter.Values(MinMax.sAvgDraw, True)

            waveFormTime = trendParameter.Values(MinMax.elapsedTime, True)

            trendData = trendParameter
            setting = trendData.Settings

            ' With both axes auto-scaled, the x range follows the elapsed times. The y range gets
            ' 1% headroom above the maximum, and the minimum is lowered by 1.2% of the maximum.
            ' Example: max 50 and min 10 give MaxY 50.5 and MinY 9.4.
            If setting.AutoScaleX And setting.AutoScaleY Then
                setting.MinX = GetMinValue(waveFormTime)
                setting.MaxX = GetMaxValue(waveFormTime)

                '\AutoScale
                '@14: Calculates and applies the optimal graph range (minX, minY, maxX, maxY)
                '@10: The rectangular area which will be scaled are all waveforms that
                '    currently are defined on the graph.
                '\EndAutoScale
                setting.MaxY = GetMaxValue(maxValueArray) * 1.01
                setting.MinY = GetMinValue(minValueArray) - GetMaxValue(maxValueArray) * 1.2 * 0.01
            End If

            ' Limits that fall outside the data widen the range by the same rules. For example, a
            ' top high limit of 60 above a data max of 50 sets MaxY to 60.6.
            If setting.ShowLimits Then
                If GetMaxValue(highValueArray) > GetMaxValue(maxValueArray) Then
                    setting.MaxY = GetMaxValue(highValueArray) * 1.01
                End If
                If GetMinValue(lowValueArray) < GetMinValue(minValueArray) Then
                    setting.MinY = GetMinValue(lowValueArray) - GetMaxValue(lowValueArray) * 1.2 * 0.01
                End If
            End If
            'Get the value to be printed in the form of array for both cursor
            horizontalArray1 = trendParameter.GetArrayValue(CType(setting.CursorHorizontalPoint1, Single))
            horizontalArray2 = trendParameter.GetArrayValue(CType(setting.CursorHorizontalPoint2, Single))

            ' Vertical cursors become repeated time values spanning MinY to MaxY, as drawn by
            ' PrintWaveformVertical.
            verticalArray1 = GetVerticalArrayValue(setting.CursorVerticalPoint1, setting)
            verticalArray2 = GetVerticalArrayValue(setting.CursorVerticalPoint2, setting)

            trendTitle = trendPrintTitle
            ' CInt rounds the Double result to the nearest integer, and exact halves go to the
            ' even integer.
            startTime = CInt(GetMinValue(waveFormTime))
            endTime = CInt(GetMaxValue(waveFormTime))
            interval = printInterval

            ' Without a report nothing is drawn, but the settings above have already been changed.
            If Not ansurReport2 Is Nothing Then
                'Print the data to be displayed and define print coordinates for the graph (returns dataArea)
                printArea = PrintWaveformArea(trendParameter)

                Dim printCoordinate As New PrinterCoordinates
                With printCoordinate

                    ' The area must be set before the range and coordinate calculations that map
                    ' values into it.
                    .SetPrintArea(printArea)
                    ' And binds tighter than Or, so the stored view range is used unless its
                    ' minimum and maximum x are both zero.
                    If setting.TstResultViewMinX <> 0 And setting.TstResultViewMaxX <> 0 Or setting.TstResultViewMinX <> setting.TstResultViewMaxX Then
                        .SetGraphRange(setting.TstResultViewMinX, CSng(setting.TstResultViewMinY), setting.TstResultViewMaxX, setting.TstResultViewMaxY)
                    Else
                        ' The explicit range is set before the CalcGraphRange calls and again
                        ' after them, so it is applied last whenever MinY differs from MaxY.
                        If setting.MinY <> setting.MaxY Then
                            .SetGraphRange(GetMinValue(waveFormTime), CSng(setting.MinY), GetMaxValue(waveFormTime), setting.MaxY)
                        End If
                        ' calculate the waveform for the appropriate range, based on min, max, and average data
                        .CalcGraphRange(maxValueArray, interval)
                        .CalcGraphRange(minValueArray, interval)
                        .CalcGraphRange(lowValueArray, interval)
                        .CalcGraphRange(highValueArray, interval)
                        .CalcGraphRange(avgValueArray, interval)

                        ' calculate the waveform for the appropriate range, based on cursor data
                        .CalcGraphRange(horizontalArray1, interval)
                        .CalcGraphRange(horizontalArray2, interval)

                        .CalcVerticalGraphRange(verticalArray1, interval)
                        .CalcVerticalGraphRange(verticalArray2, interval)

                        If setting.MinY <> setting.MaxY Then
                            .SetGraphRange(GetMinValue(waveFormTime), CSng(setting.MinY), GetMaxValue(waveFormTime), setting.MaxY)
                        End If
                    End If

                    If trendParameter.Settings.ShowLimits Then
                        ' The first low and high limit values go to the coordinate calculation
                        ' only when limits are shown. Otherwise zeros are passed.
                        .CalculateCoords(1, lowValueArray(0), highValueArray(0))
                    Else
                        .CalculateCoords(1, 0, 0)
                    End If
                End With
                'Draw Print Waveform X and Y Axis
                ansurReport2.PenStyle = PenStyle.Line
                ' Uses the same view-range test as the range setup, so the time axis and the
                ' curves share one x range.
                If setting.TstResultViewMinX <> 0 And setting.TstResultViewMaxX <> 0 Or setting.TstResultViewMinX <> setting.TstResultViewMaxX Then
                    PrintWaveformXAxis(ansurReport2, printCoordinate, setting.TstResultViewMinX, setting.TstResultViewMaxX, setting, verticalArray1, verticalArray2)
                Else
                    PrintWaveformXAxis(ansurReport2, printCoordinate, GetMinValue(waveFormTime), GetMaxValue(waveFormTime), trendData.Settings, verticalArray1, verticalArray2)
                End If
                PrintWaveformYAxis(printCoordinate)
              
                'Draw Waveform and value for (max,min,avg)
                If BETrendData.LimitsApplied = "20565::Average Value" And Not setting.IsStoreSettingsCalled Then
                    setting.ShowMax = False
                    setting.ShowAvg = True
                    setting.ShowMin = False
                ElseIf Not setting.IsStoreSettingsCalled Then
                    setting.ShowMax = True
                    setting.ShowAvg = False
                    setting.ShowMin = True
                End If

                ' Each curve sets its pen style just before drawing, matching the legend samples
                ' drawn by DrawLegend.
                If setting.ShowMax Then
                    ansurReport2.PenStyle = PenStyle.Line
                    PrintWaveformCurve(printCoordinate, maxValueArray, waveFormTime)
                End If

                If setting.ShowMin Then
                    ansurReport2.PenStyle = PenStyle.Stroked
                    PrintWaveformCurve(printCoordinate, minValueArray, waveFormTime)
                End If

                If setting.ShowAvg Then
                    ansurReport2.PenStyle = PenStyle.Dashed
                    PrintWaveformCurve(printCoordinate, avgValueArray, waveFormTime)
                End If
                '\Annotation-Status
                '@1132: Graph: Displaying Cursors
                '\EndAnnotation
                If setting.ShowCursor Then
                    ' Horizontal cursors are drawn as series over time. Their rounded difference
                    ' is written at the left of the area, halfway between the two cursor values.
                    ' Vertical cursors are then drawn, with their difference written at the
                    ' bottom, halfway between the two cursor times.
                    ansurReport2.PenStyle = PenStyle.Dashed
                    PrintWaveformCurve(printCoordinate, horizontalArray1, waveFormTime)
                    ansurReport2.PenStyle = PenStyle.Dashed
                    PrintWaveformCurve(printCoordinate, horizontalArray2, waveFormTime)
                    ' Math.Round keeps two decimals before the number is passed as the box text.
                    ansurReport2.TextBox(Math.Round(setting.HorizontalDifference, 2), printArea.Left, _
                            printCoordinate.YPos(CType(((setting.CursorHorizontalPoint1 + setting.CursorHorizontalPoint2) / 2), Single)), 500, 1000, True)

                    ansurReport2.PenStyle = PenStyle.Dashed
                    PrintWaveformVertical(printCoordinate, verticalArray1, setting)
                    ansurReport2.PenStyle = PenStyle.Dashed
                    PrintWaveformVertical(printCoordinate, verticalArray2, setting)
                    ansurReport2.TextBox(Math.Round(setting.VerticalDifference, 2), printCoordinate.XPos(CType(((setting.CursorVerticalPoint1 + setting.CursorVerticalPoint2) / 2), Single)), _
                        printArea.Bottom, 500, 1000, True)
                End If

                ' Each limit line needs limits shown, a limit object, and the object reporting the
                ' limit as on.
                If setting.ShowLimits Then
                    'Draw waveform for low  limit
                    If Not trendParameter.LimitObject Is Nothing Then
                        If trendParameter.LimitObject.Defined(AnsurTypeLib.ELimitValueType.ansulimitOn) Then
                            ansurReport2.PenStyle = PenStyle.Stroked
                            PrintWaveformCurve(printCoordinate, lowValueArray, waveFormTime)
                        End If
                    End If
                End If
                If setting.ShowLimits Then
                    'Draw waveform for high limit
                    If Not trendParameter.LimitObject Is Nothing Then
                        If trendParameter.LimitObject.Defined(AnsurTypeLib.ELimitValueType.ansulimitOn) Then
                            ansurReport2.PenStyle = PenStyle.Stroked
                            PrintWaveformCurve(printCoordinate, highValueArray, waveFormTime)
                        End If
                    End If
                End If

                ' Pen style is reset to a solid line for whatever the report draws next.
                ansurReport2.PenStyle = PenStyle.Line
                ' printArea.Bottom lies 700 above the frame bottom, so this moves the report
                ' position back to the frame's bottom edge. It replaces the position
                ' PrintWaveformArea set, which was 140 lower.
                ansurReport.CurrentY = printArea.Bottom + 5 * 140
            End If

        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", comException.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns the largest element as a Double. For example, {3, 9, 4} gives 9. An empty array
    ''' leaves the function's default value of 0.
    ''' </summary>
    Private Function GetMaxValue(ByVal arrayValue() As Single) As Double

        If arrayValue.Length > 0 Then
            GetMaxValue = arrayValue(0)
            For index As Integer = 1 To arrayValue.Length - 1
                If GetMaxValue < arrayValue(index) Then
                    GetMaxValue = arrayValue(index)
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Returns the smallest element as a Double, or 0 for an empty array. Auto-scaling an empty
    ''' series therefore uses 0.
    ''' </summary>
    Private Function GetMinValue(ByVal arrayValue() As Single) As Double

        If arrayValue.Length > 0 Then
            GetMinValue = arrayValue(0)
            For index As Integer = 1 To arrayValue.Length - 1
                If GetMinValue > arrayValue(index) Then
                    GetMinValue = arrayValue(index)
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Draws sample lines and their labels near the frame's top right. Example: with iX2 8880 and a
    ''' widest label of 300, the lines run from 7020 to 7420 and the labels start at 7520. The lines
    ''' sit 30, 150 and 270 below the start y, which is the frame top plus 60.
    ''' </summary>
    Private Sub DrawLegend(ByRef iX1 As Integer, ByRef iY1 As Integer, ByRef iX2 As Integer, ByRef iY2 As Integer, ByVal trendParameter As BETrendParameter)

        Dim iXStart As Integer                  'x origin relocated to pen start
        Dim iYStart As Integer                  'y origin relocated to pen start
        Dim repPrint As AnsurTypeLib.IAnsurReport '*preferred report
        Dim maxValueString As String            'max value
        Dim opposedValueString As String        'preceding high or low value
        Dim opposedRangeValueString As String   'preceding high range value or low range value
        Dim avgValueString As String            'average value
        Dim minValueString As String            'min value
        Dim minValueMaxValWidth As Integer      'width of max and min values in Display

        opposedValueString = ""
        opposedRangeValueString = ""
        repPrint = ansurReport2

        Dim stdFont1 As stdole.StdFont
        stdFont1 = repPrint.Font
        stdFont1.Bold = False
        ' The legend uses small 4-point text so the labels fit inside the frame.
        stdFont1.Size() = 4
        stdFont1 = Nothing

        maxValueString = repPrint.Translate("VTPlus", "20866::Max")
        avgValueString = repPrint.Translate("VTPlus", "20868::Average")
        minValueString = repPrint.Translate("VTPlus", "20867::Min")

        ' The Low and High labels stay empty unless limits are shown.
        If trendParameter.Settings.ShowLimits Then
            opposedValueString = repPrint.Translate("VTPlus", "20876::Low")
            opposedRangeValueString = repPrint.Translate("VTPlus", "20877::High")
        End If
        With repPrint
            'Get the max string width between Max,Avg and min
            minValueMaxValWidth = .TextWidth(maxValueString)
            ' The label column width is the wider of the Max and Min label widths.
            If .TextWidth(minValueString) > minValueMaxValWidth Then : minValueMaxValWidth = .TextWidth(minValueString) : End If

            'Calculate standard line starting place for text legend (leaving spaces for two lines above and below)
            iXStart = iX2 - 160 - 4 * 100 - minValueMaxValWidth - 10 * 100
            iYStart = iY1 + 160 + -2 * 50

            '--------------------------------------------------------------------------------------------
            'Define line and text for Max, Average and Min
            '--------------------------------------------------------------------------------------------
            'Draw Legend lines for max ,avg and min
            'Draw top maximum legend  line
            ansurReport2.PenStyle = PenStyle.Line
            ' Samples are 400 long and 120 apart: a solid line for max, dashed for average,
            ' stroked for min.
            ansurReport2.DrawLine(iXStart, iYStart + 6 * 5, iXStart + 4 * 100, iYStart + 6 * 5)

            'Draw average legend line (from x start to 20 pixels in from x end, y start)
            ansurReport2.PenStyle = PenStyle.Dashed
            ansurReport2.DrawLine(iXStart, iYStart + 20 * 6 + 6 * 5, iXStart + 4 * 100, iYStart + 20 * 6 + 6 * 5)

            ansurReport2.PenStyle = PenStyle.Stroked
            ansurReport2.DrawLine(iXStart, iYStart + 2 * (20 * 6) + 6 * 5, iXStart + 4 * 100, iYStart + 2 * (20 * 6) + 6 * 5)

            'Draw high and low limit legend lines
            If trendParameter.Settings.ShowLimits Then
                ' The high and low limit samples sit at 360 and 480 below the start y and use the
                ' stroked pen, like the limit curves.
                If Not trendParameter.LimitObject Is Nothing Then
                    If trendParameter.LimitObject.Defined(AnsurTypeLib.ELimitValueType.ansulimitOn) Then
                        ansurReport2.PenStyle = PenStyle.Stroked
                        ansurReport2.DrawLine(iXStart, iYStart + 3 * (20 * 6), iXStart + 4 * 100, iYStart + 3 * (20 * 6))
                        'Draw low limit legend line
                        ansurReport2.PenStyle = PenStyle.Stroked
                        ansurReport2.DrawLine(iXStart, iYStart + 4 * (20 * 6), iXStart + 4 * 100, iYStart + 4 * (20 * 6))
                    End If
                End If
            End If

            'Define text label
            repPrint.TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignLeft
            ' Labels begin 100 past the end of the 400-long sample lines.
            iXStart = iXStart + 4 * 100 + 10 * 10
            ' Text is raised by a seventh of its height so each label lines up with its sample
            ' line.
            iYStart = CInt(iYStart - repPrint.TextHeight(maxValueString) / 7)     'start text above line position
            ansurReport2.TextBox(maxValueString & vbCrLf & avgValueString & vbCrLf & minValueString, iXStart, iYStart + 1 * 10, iX2, 60 * 8)
            ' When a limit object exists, the labels are written again at the same x. The High and
            ' Low labels are added when the limit is on, and the box is taller to hold five lines.
            If Not trendParameter.LimitObject Is Nothing Then
                If trendParameter.LimitObject.Defined(AnsurTypeLib.ELimitValueType.ansulimitOn) Then
                    ansurReport2.TextBox(maxValueString & vbCrLf & avgValueString & vbCrLf & minValueString & vbCrLf & opposedRangeValueString & vbCrLf & opposedValueString, iXStart, iYStart, iX2, 120 * 7)
                Else
                    ansurReport2.TextBox(maxValueString & vbCrLf & avgValueString & vbCrLf & minValueString, iXStart, iYStart, iX2, 60 * 8)
                End If
            End If
            ' Restores the center alignment that the heading and axis routines expect.
            repPrint.TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignCenter
        End With

    End Sub
    'Print the max, avg and min legend value for Ay
    Private Sub DrawLegendValue(ByRef iX1 As Integer, ByRef iY1 As Integer, ByRef iX2 As Integer, ByRef iY2 As Integer, ByVal trendParameter As BETrendParameter)

        ' Writes the overall max, average and min values, plus the limit values when a limit
        ' object is on, as a column right of the legend labels. The start x works out to iX2 minus
        ' 160 minus the wider of the max and min value widths. For example, iX2 8880 and width 400
        ' give 8320.
        Dim iXStart As Integer                  'x origin relocated to pen start
        Dim iYStart As Integer                  'y origin relocated to pen start
        Dim repPrint As AnsurTypeLib.IAnsurReport '*preferred report
        Dim maxValue As String                  'Overall max value
        Dim opposedValueString As String        'preceding high or low value
        Dim opposedRangeValueString As String   'preceding high range value or low range value
        Dim avgValue As String                  'Overall average value
        Dim minValue As String                  'Overall min value
        Dim maxAvgLegendWidth As Integer        'width of max and min values in Display

        opposedValueString = ""
        opposedRangeValueString = ""

        repPrint = ansurReport2

        Dim stdFont1 As stdole.StdFont
        stdFont1 = repPrint.Font
        stdFont1.Bold = False
        stdFont1.Size() = 4
        stdFont1 = Nothing

        ' A maximum equal to 10000000.0 prints dashes for all three values. Otherwise each value
        ' is rounded to two decimals.
        If trendParameter.OverallMax <> 10000000.0 Then
            maxValue = Math.Round(trendParameter.OverallMax, 2)
            avgValue = Math.Round(trendParameter.OverallAverage, 2)
            minValue = Math.Round(trendParameter.OverallMin, 2)
        Else
            maxValue = "--------"
            avgValue = "--------"
            minValue = "--------"
        End If

        If trendParameter.Settings.ShowLimits Then
            If Not trendParameter.LimitObject Is Nothing Then
                ' With a limit object, the upper limit lands on the High line and the lower limit
                ' on the Low line. This matches the label order in DrawLegend.
                opposedValueString = CStr(trendParameter.LimitObject.Argument(AnsurTypeLib.ELimitValueType.ansulimitLowerLimit))
                opposedRangeValueString = CStr(trendParameter.LimitObject.Argument(AnsurTypeLib.ELimitValueType.ansulimitUpperLimit))
            Else
                opposedValueString = trendParameter.HighValue
                opposedRangeValueString = trendParameter.LowValue
            End If
        End If

        With repPrint
            'Get the max string width between Max,Avg and min
            maxAvgLegendWidth = .TextWidth(maxValue)
            If .TextWidth(minValue) > maxAvgLegendWidth Then : maxAvgLegendWidth = .TextWidth(minValue) : End If
            'Calculate standard line starting place for text legend (leaving spaces for two lines above and below)
            iXStart = iX2 - 160 - 4 * 100 - maxAvgLegendWidth - 10 * 10
            ' Uses the same vertical start as DrawLegend, so each value lines up with its label.
            iYStart = iY1 + 160 + -2 * 50


            repPrint.TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignLeft
            iXStart = iXStart + 4 * 100 + 10 * 10
            iYStart = CInt(iYStart - repPrint.TextHeight(maxValue) / 7)     'start text above line position
            ansurReport2.TextBox(maxValue & vbCrLf & avgValue & vbCrLf & minValue, iXStart, iYStart, iX2, 20 * 28)
            If Not trendParameter.LimitObject Is Nothing Then
                If trendParameter.LimitObject.Defined(AnsurTypeLib.ELimitValueType.ansulimitOn) Then
                    ansurReport2.TextBox(maxValue & vbCrLf & avgValue & vbCrLf & minValue & vbCrLf & opposedRangeValueString & vbCrLf & opposedValueString, iXStart, iYStart, iX2, 120 * 7)
                Else
                    ansurReport2.TextBox(maxValue & vbCrLf & avgValue & vbCrLf & minValue, iXStart, iYStart, iX2, 20 * 28)
                End If
            End If
            repPrint.TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignCenter


        End With

    End Sub
    'Print Y axis for the waveform (including data limits in signal units)

    Private Sub PrintWaveformYAxis(ByVal cpc As PrinterCoordinates)

        'Define the X and Y axes
        Dim tickStep As Single
        ' Draws the value axis from the top to the bottom of its rectangle and adds the rotated
        ' unit label. When the first tick rounds to a nonzero integer, every whole tick from the
        ' first to the last, stepping by the rounded tick step, is marked and labelled as tick
        ' divided by resolution. Example: first 2, last 10, step 2 and resolution 1 give labels at
        ' 2, 4, 6, 8 and 10. Otherwise only the first and last ticks are drawn.
        Dim tickNum As Integer
        Dim u As Integer
        Dim xBase As Integer
        Dim YMax As Single
        Dim stringHeight As Integer
        Dim tickFormat As String
        Dim tickText As String
        Dim downRange As Integer
        Dim wholeTickNum As Integer
        Dim wholeTickStart As Integer
        Dim wholeTickEnd As Integer
        Dim originTick As Boolean

        downRange = cpc.YAxis.FirstTick + cpc.YAxis.FirstTick
        With ansurReport2
            Dim repPrint As AnsurTypeLib.IAnsurReport
            repPrint = ansurReport2
            With cpc.YAxis.Position
                'Define Y axis
                xBase = .Left


                'Draw the Y axis
                ansurReport2.DrawLine(.Left, .Top, .Right, .Bottom)
                ' The unit label is placed relative to the same rectangle before the tick font is
                ' set.
                PrintYAxisUnit(repPrint, .Left, .Top, .Right, .Bottom)

                Dim stdFont As stdole.StdFont
                stdFont = repPrint.Font
                stdFont.Name = "Arial"
                stdFont.Size() = 7
                stdFont.Bold = False
                stdFont = Nothing

                ' Right alignment keeps tick labels flush against the axis regardless of digit
                ' count.
                repPrint.TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignRight
                'Calculate standard space for a tick value (assume up to four digits numeric)
                stringHeight = repPrint.TextHeight(("0"))

                With cpc.YAxis
                    tickFormat = "# ##0.0"
                    ' When the resolution exceeds the tick step, a dot and zeros are appended to
                    ' the format. The number of zeros is the text length of the step-to-resolution
                    ' ratio minus 2, so a ratio of 0.25 appends two zeros.
                    If .Resolution > .TickStep Then
                        tickNum = Len(CStr(Math.Abs(.TickStep / .Resolution))) - 2
                        If tickNum > 0 Then tickFormat = tickFormat & "." & New String("0"c, tickNum)
                    End If
                    tickStep = .FirstTick
                    YMax = .LastTick
                    wholeTickStart = CType(.FirstTick, Integer)
                    wholeTickEnd = CType(.LastTick, Integer)
                    'Find is there any whole tick between  for any number between origin
                    If wholeTickStart = 0 OrElse wholeTickStart = 0 Then
                        originTick = False

                    Else
                        originTick = True
                    End If

                    'Change to tick number check
                    If originTick Then
                        For wholeTickNum = CType(.FirstTick, Integer) To CType(YMax, Integer) Step CType(.TickStep, Integer)
                            u = cpc.YPos(wholeTickNum / .Resolution)
                            ansurReport2.DrawLine(xBase - 60, u, xBase + 60, u)
                            tickText = Microsoft.VisualBasic.Compatibility.VB6.Format(wholeTickNum / .Resolution, tickFormat)
                            ' Each label box is 550 wide and starts 750 left of the axis. It is
                            ' raised by half the height of a digit so the text is centered on its
                            ' tick mark.
                            ansurReport2.TextBox(tickText, xBase + (-5 * 150), CInt(u - stringHeight / 2), 50 * 11, 200, True)
                        Next
                    Else

                        For tickNum = 0 To 1
                            If tickNum = 0 Then
                                u = cpc.YPos(tickStep / .Resolution)
                                ansurReport2.DrawLine(xBase - 60, u, xBase + 60, u)
                                tickText = Microsoft.VisualBasic.Compatibility.VB6.Format(tickStep, tickFormat)
                                ansurReport2.TextBox(tickText, xBase + (-5 * 150), CInt(u - stringHeight / 2), 50 * 11, 200, True)
                            End If
                            If tickNum = 1 Then

                                'draw max in display
                                u = cpc.YPos(YMax / .Resolution)
                                ansurReport2.DrawLine(xBase - 60, u, xBase + 60, u)
                                tickText = Microsoft.VisualBasic.Compatibility.VB6.Format(YMax / .Resolution, tickFormat)
                                ansurReport2.TextBox(tickText, xBase + (-5 * 150), CInt(u - stringHeight / 2), 50 * 11, 200, True)
                            End If


                        Next
                    End If
                End With
            End With
        End With
    End Sub

    'Get the Printout area for the y axis unit value
    Private Sub PrintYAxisUnit(ByVal iarReport As AnsurTypeLib.IAnsurReport, ByVal iX1 As Integer, ByVal iY1 As Integer, ByVal iX2 As Integer, ByVal iY2 As Integer)
        ' Writes the data unit rotated alongside the value axis, 900 left of it and centered on
        ' its height. Example: an axis from 1840 to 3940 with a 300-wide unit gives a start y of
        ' 3040. The rotated text then spans 3040 up to 2740, centered on 2890, the axis midpoint.
        Dim buData As IGraphData
        Dim iPrevAngle As Integer
        'Print the unit label

        '-----------------------------------------------------------------------
        'Define font for units label on Y axis
        With iarReport.Font
            .Name = "Arial"
            .Size() = 7
            .Bold = True
        End With
        iarReport.TextAlign = AnsurTypeLib.EAnsurTextAlign.ansuriarAlignCenter

        ' The unit comes from the stored trend parameter viewed as graph data, so PrintParameter
        ' must have assigned it.
        buData = trendParameter

        'save unit value from data access
        Dim tempString As String
        tempString = buData.Unit
        'Find out text height and width
        'With repPrint can't be used here since expliciately referring to text width
        Dim iWidth As Integer
        iWidth = iarReport.TextWidth(tempString)
        'start x left of y origin, approximately half way down axis. Add one space (31 pixels in screen twips) for each character
        Dim iXStart As Integer
        iXStart = iX1 - 12 * 75
        Dim iYStart As Integer
        iYStart = iY1 + ((iY2 - iY1) + iWidth) \ 2
        With ansurReport2
            'save preceding text angle
            iPrevAngle = CInt(.TextAngle)
            .TextAngle = 90 * 10
            .TextBox(tempString, iXStart, iYStart, iWidth, 200)
            .TextAngle = iPrevAngle
            '-----------------------------------------------------------------------
            'End of print waveform Y axis unit value
            '-----------------------------------------------------------------------
        End With
    End Sub

    Public Sub New()
        ' Creates the constants object that Translate needs for its language set.
        commonObject = New Common.PlugInConstants
    End Sub

End Class
