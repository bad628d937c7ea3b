' Prints one waveform graph onto a report page. PrintWaveform keeps the report, graph data, title,
' start time and length in fields. It then calls PrintWaveformArea to draw the framed box, title,
' time caption and legend, and to return the inner plotting rectangle. From that rectangle it
' builds a PrinterCoordinates mapping and draws the X axis (with any vertical cursors), the Y
' axis, the curve and any horizontal cursors, in that order. The order matters: the line helpers
' clip against mrctPrintArea, which PrintWaveformArea sets, and the vertical cursors use
' eachPointRecordLength, which PrintWaveformXAxis computes just before drawing them.
Imports Common
Imports System.Text
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Public Class BESnapshotPrinter

    ''' <summary>
    ''' Gap placed between the start-time and length parts of the caption under the graph.
    ''' </summary>
    Private Const REP_STATSSPACING As String = "    "

    ''' <summary>
    ''' Values assigned to the report's PenStyle: cursor lines are drawn with Dashed, and Line is
    ''' restored after the cursors.
    ''' </summary>
    Private Enum PenStyle
        Line = 0
        Dashed = 2
        Stroked = 4
    End Enum
    ''' <summary>
    ''' Offsets from the outer frame corners to the plotting rectangle; PrintWaveformArea adds X1/Y1
    ''' to the top-left corner and the negative X2/Y2 to the bottom-right corner.
    ''' </summary>
    Const CURVEOFFSET_X1 As Short = 840
    Const CURVEOFFSET_Y1 As Short = 560
    Const CURVEOFFSET_X2 As Short = -560
    Const CURVEOFFSET_Y2 As Short = -700
    ''' <summary>
    ''' Horizontal offsets to the left of the Y axis: the rotated unit title sits 900 left of the
    ''' axis and the tick labels 750 left of it.
    ''' </summary>
    Const CURVEOFFSET_YAXISTITLE As Short = -900
    Const CURVEOFFSET_YAXISLABEL As Short = -750
    ''' <summary>
    ''' Half length of an X-axis tick: each tick is drawn from 60 above to 60 below the axis line.
    ''' </summary>
    Const TICKS_LENGTH As Short = 60
    Const LIDG_TIME As String = "20356::Time"
    Const LIDG_SECONDS As String = "20146::Seconds"
    ''' <summary>
    ''' Maps sample index to X value at one point per second; it is passed to every range,
    ''' coordinate and tick calculation.
    ''' </summary>
    Const XPOINTS_PER_SECOND As Short = 1
    Dim isEnterFirst As Boolean = False
    ''' <summary>
    ''' Page width given to one X unit. PrintWaveformXAxis sets it, and it is then used to place the
    ''' vertical cursor lines and their difference label.
    ''' </summary>
    Private eachPointRecordLength As Integer
    ''' <summary>
    ''' Holds the same report object passed to PrintWaveform. Drawing calls go through this field,
    ''' while font and translation calls go through the first interface.
    ''' </summary>
    Dim mia2Report As AnsurTypeLib.IAnsurReport2
    Dim mcmtWaveform As BEGraphData
    ''' <summary>
    ''' One value per sample, taken from GetAsVariantArray; a value's index is its X position and
    ''' the array may be Nothing.
    ''' </summary>
    Dim marWaveForm() As Single
    Dim msTitle As String
    ''' <summary>
    ''' Start time and length in seconds, shown as h:m:s in the caption under the graph.
    ''' </summary>
    Dim miStartTime As Integer
    Dim miLength As Integer
    Private mcpcCoordinates As PrinterCoordinates
    ''' <summary>
    ''' Inner plotting rectangle returned by PrintWaveformArea; all curve and cursor points are
    ''' clamped to its top and bottom.
    ''' </summary>
    Private mrctPrintArea As AnsurTypeLib.RECT

    ' Print waveform data
    Friend Sub PrintWaveform(ByRef cmtWaveform As BEGraphData, _
                             ByVal sTitle As String, _
                             ByVal iStartTime As Integer, _
                             ByVal iLength As Long, _
                             ByRef iarReport As AnsurTypeLib.IAnsurReport)

        '----------------------------------
        Try
            Dim cmtEmptyWaveform As New BEGraphData

            ' Fields are set first because PrintWaveformArea and the drawing helpers read them
            ' rather than taking parameters.
            mia2Report = iarReport
            mcmtWaveform = cmtWaveform
            Dim igd As IGraphData = cmtWaveform
            Dim igs As IGraphSettings = igd.Settings
            msTitle = sTitle
            miStartTime = iStartTime
            ' For a record-option parent the length is shown as given; otherwise the start time is
            ' added, e.g. start 30 and length 60 give 90. Convert.ToInt32 throws if the Long does
            ' not fit in an Integer.
            If cmtWaveform.Parent.ParentType = GraphType.RecordOption Then
                iLength = iLength
                miLength = Convert.ToInt32(iLength)
            Else
                iLength = iLength + iStartTime
                miLength = Convert.ToInt32(iLength)
            End If

            ' May be Nothing; later steps test for that before using it.
            marWaveForm = mcmtWaveform.GetAsVariantArray(True)
            '----------------------------------

            Dim arWFHCursor1() As Single = mcmtWaveform.GetArrayValue(igs.CursorHorizontalPoint1)
            Dim arWFHCursor2() As Single = mcmtWaveform.GetArrayValue(igs.CursorHorizontalPoint2)
            Dim arWFVCursor1() As Single = mcmtWaveform.GetArrayValue(igs.CursorVerticalPoint1)
            Dim arWFVCursor2() As Single = mcmtWaveform.GetArrayValue(igs.CursorVerticalPoint2)

            ' Autoscale runs only when both flags are set. X spans from the start time to the
            ' sample count. Y gets 20% headroom above the maximum and a margin below the minimum
            ' of 10% of the maximum: values 10..50 give MaxY 60 and MinY 5.
            If (igs.AutoScaleX And igs.AutoScaleY) Then
                'AutoScaleX/AutoScaleY are set togather
                igs.MinX = iStartTime
                ' Negating the Boolean gives 1 or 0, so this branch runs only when the array
                ' exists; an empty array makes both helpers return 0.
                If (-(marWaveForm IsNot Nothing)) Then
                    igs.MaxX = marWaveForm.Length
                    igs.MaxY = GetMaxValue(marWaveForm) * (1 + 0.2)
                    igs.MinY = GetMinValue(marWaveForm) - GetMaxValue(marWaveForm) * 0.1
                End If
            End If

            'Create the most basic coords object just for printing purposes
            If mia2Report IsNot Nothing Then
                ' Support left and top margin
                mrctPrintArea = PrintWaveformArea(iarReport, mcmtWaveform)

                ' A fresh mapping is built for each print; its print area is the inner rectangle,
                ' so the axes and curve stay inside the frame.
                Dim cpcCoordinates As New PrinterCoordinates
                With cpcCoordinates
                    .SetPrintArea(mrctPrintArea)
                    ' And binds tighter than Or, so the saved test-result view is used unless both
                    ' of its X bounds are 0. For example, 0..100 or 5..5 selects it, and only 0..0
                    ' falls back to the settings range.
                    If Not igs.TstResultViewMinX = 0 And Not igs.TstResultViewMaxX = 0 Or _
                    igs.TstResultViewMinX <> igs.TstResultViewMaxX Then
                        ' The right end of X is widened to the sample count when the view stops
                        ' short of it: a view of 10..50 with 120 samples plots 10..120.
                        If igs.TstResultViewMaxX < marWaveForm.Length Then
                            .SetGraphRange(igs.TstResultViewMinX, igs.TstResultViewMinY, _
                                           marWaveForm.Length, igs.TstResultViewMaxY)
                        Else
                            .SetGraphRange(igs.TstResultViewMinX, igs.TstResultViewMinY, _
                                           igs.TstResultViewMaxX, igs.TstResultViewMaxY)
                        End If
                    Else
                        ' Without a saved view, the range starts from the settings bounds, and the
                        ' curve and all four cursor arrays are then passed to CalcGraphRange at
                        ' the same points-per-second rate.
                        .SetGraphRange(igs.MinX, igs.MinY, igs.MaxX, igs.MaxY)
                        If Not marWaveForm Is Nothing Then
                            .CalcGraphRange(marWaveForm, XPOINTS_PER_SECOND)
                        End If
                        .CalcGraphRange(arWFHCursor1, XPOINTS_PER_SECOND)
                        .CalcGraphRange(arWFHCursor2, XPOINTS_PER_SECOND)
                        .CalcGraphRange(arWFVCursor1, XPOINTS_PER_SECOND)
                        .CalcGraphRange(arWFVCursor2, XPOINTS_PER_SECOND)
                    End If

                    ' The full Integer range is passed as the limits, so no extra bound is imposed
                    ' here on the computed coordinates.
                    .CalculateCoords(XPOINTS_PER_SECOND, Integer.MinValue, Integer.MaxValue)
                End With

                ' Chooses the X-axis label span with the same rule as the range above. It uses the
                ' view bounds if set, else the first and last recorded time values, else the
                ' settings bounds when there is no waveform.
                If Not igs.TstResultViewMinX = 0 And Not igs.TstResultViewMaxX = 0 Or _
                    igs.TstResultViewMinX <> igs.TstResultViewMaxX Then
                    PrintWaveformXAxis(iarReport, cpcCoordinates, igs.TstResultViewMinX, igs.TstResultViewMaxX, _
                                   igs, arWFVCursor1, arWFVCursor2)
                Else
                    If Not marWaveForm Is Nothing Then
                        PrintWaveformXAxis(iarReport, cpcCoordinates, mcmtWaveform.dataTimeValues(0), _
                                           mcmtWaveform.dataTimeValues(mcmtWaveform.dataXValues.Count - 1), _
                                       igs, arWFVCursor1, arWFVCursor2)
                    Else
                        PrintWaveformXAxis(iarReport, cpcCoordinates, igs.MinX, igs.MaxX, _
                                       igs, arWFVCursor1, arWFVCursor2)
                    End If
                End If

                ' Axes are drawn before the curve and the cursors after it, so the dashed cursors
                ' lie on top of the curve.
                PrintWaveformYAxis(iarReport, cpcCoordinates)
                PrintWaveformCurve(iarReport, cpcCoordinates)
                ' Both horizontal cursors are dashed. Their Y difference, rounded to two decimals,
                ' is printed at the left edge halfway between them: cursors at 20 and 40 put the
                ' label at YPos(30).
                If igs.ShowCursor Then
                    mia2Report.PenStyle = PenStyle.Dashed
                    'GRID HORIZONTAL CURSOR
                    PrintWaveformLine(cpcCoordinates, arWFHCursor1)
                    mia2Report.PenStyle = PenStyle.Dashed
                    PrintWaveformLine(cpcCoordinates, arWFHCursor2)
                    mia2Report.TextBox(CStr(Math.Round(igs.HorizontalDifference, 2)), _
                                       mrctPrintArea.Left, _
                                       cpcCoordinates.YPos((igs.CursorHorizontalPoint1 + igs.CursorHorizontalPoint2) / 2) _
                                       , 500, 1000, True, False, True)
                End If

                'Reset PenStyle
                mia2Report.PenStyle = PenStyle.Line


                ' Bottom minus a negative offset lands back on the frame's bottom edge, so the
                ' next report content starts below the graph box.
                iarReport.CurrentY = mrctPrintArea.Bottom - CURVEOFFSET_Y2
            End If
        Catch ex As Exception
            ' The stack trace is logged, and rethrowing lets the caller still see the failure.
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Linear scan that keeps the largest value. An empty array returns 0, and a Nothing array
    ''' throws on Length, so callers test for Nothing first.
    ''' </summary>
    Private Function GetMaxValue(ByVal arrayValue As Single()) As Double
        Dim dMaxValue As Double
        If arrayValue.Length > 0 Then
            dMaxValue = arrayValue(0)
            For i As Integer = 1 To arrayValue.Length - 1
                If dMaxValue < arrayValue(i) Then
                    dMaxValue = arrayValue(i)
                End If
            Next
        End If
        Return dMaxValue
    End Function

    ''' <summary>
    ''' Same scan as GetMaxValue, but it keeps the smallest value; an empty array also returns 0.
    ''' </summary>
    Private Function GetMinValue(ByVal arrayValue As Single()) As Double
        Dim dMaxValue As Double
        If arrayValue.Length > 0 Then
            dMaxValue = arrayValue(0)
            For i As Integer = 1 To arrayValue.Length - 1
                If dMaxValue > arrayValue(i) Then
                    dMaxValue = arrayValue(i)
                End If
            Next
        End If
        Return dMaxValue
    End Function


    ''' <summary>
    ''' Draws one horizontal cursor array as a polyline. Element i sits at X value (i+1) per second,
    ''' so element 0 is at X 1, and points outside the graph's X range are skipped.
    ''' </summary>
    Private Sub PrintWaveformLine(ByVal printCoordinated As PrinterCoordinates, ByRef waveFormValue() As Single)
        Try
            Dim xPos As Integer
            Dim yPos As Integer
            Dim x1 As Integer
            Dim y1 As Integer
            Dim bDraw As Boolean

            ' x1 and y1 start at 0, meaning no previous point, so the first in-range point only
            ' becomes the start of the next segment.
            For i As Integer = LBound(waveFormValue) To UBound(waveFormValue)
                'Implement per second data
                xPos = (i + 1) * XPOINTS_PER_SECOND
                If xPos >= printCoordinated.GraphXMin And xPos <= printCoordinated.GraphXMax Then
                    'prepare the x
                    xPos = printCoordinated.XPos(xPos)
                    ' Supports boundary
                    yPos = printCoordinated.YPos(waveFormValue(i))
                    ' Points beyond the plot are clamped to its edge. A segment is skipped when
                    ' the previous point was already clamped to that same edge, so stretches
                    ' outside the graph leave no line along the border.
                    If yPos < mrctPrintArea.Top Then
                        yPos = mrctPrintArea.Top
                        bDraw = y1 <> mrctPrintArea.Top
                    ElseIf yPos > mrctPrintArea.Bottom Then
                        yPos = mrctPrintArea.Bottom
                        bDraw = y1 <> mrctPrintArea.Bottom
                    Else
                        bDraw = x1 <> 0
                    End If

                    ' A segment needs a previous point with non-zero coordinates; each point then
                    ' becomes the start of the next segment.
                    If bDraw And x1 <> 0 And y1 <> 0 Then
                        mia2Report.DrawLine(x1, y1, xPos, yPos)
                    End If
                    x1 = xPos
                    y1 = yPos
                End If
            Next
        Catch ex As GasFlowAnalyzerException
            ' Every exception type is handled alike: the stack trace is logged and the exception
            ' rethrown unchanged.
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Joins the message and the stack trace without a separator and writes them through the common
    ''' log with the Err type by default. If logging fails, that failure goes to Trace and is
    ''' rethrown, and it then replaces the exception the caller was handling.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String, _
                        Optional ByVal messageType As EnumMessageType = EnumMessageType.Err)
        Try
            Dim innerText As New StringBuilder
            innerText.Append(text)
            innerText.Append(exception)
            Common.LogClass.LogMessages(Me, innerText.ToString(), messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Draws the waveform as a polyline, one sample per X index. Unlike the cursor lines, index i
    ''' maps straight to XPos(i), with no +1.
    ''' </summary>
    Private Sub PrintWaveformCurve(ByVal iarReport As AnsurTypeLib.IAnsurReport, _
                                   ByVal cpc As PrinterCoordinates)

        Dim x1 As Integer
        Dim y1 As Integer
        Dim iPosX As Integer
        Dim iPosY As Integer
        Dim bDraw As Boolean

        If marWaveForm IsNot Nothing Then
            For i As Integer = 0 To marWaveForm.Length - 1
                ' Samples equal to 1E+07 are skipped without resetting x1/y1, so the line joins
                ' the points on either side of a skipped run.
                If marWaveForm(i) <> 1E+07 Then
                    If (i > UBound(marWaveForm)) Then
                        Exit Sub
                    End If

                    iPosX = cpc.XPos(i)
                    iPosY = cpc.YPos(marWaveForm(i))

                    ' Y is clamped to the plot rectangle with the same edge rule as the cursor
                    ' lines. X is only kept from falling left of the plot, since the X range
                    ' already bounds the right side.
                    If iPosY < mrctPrintArea.Top Then
                        iPosY = mrctPrintArea.Top
                        bDraw = y1 <> mrctPrintArea.Top
                    ElseIf iPosY > mrctPrintArea.Bottom Then
                        iPosY = mrctPrintArea.Bottom
                        bDraw = y1 <> mrctPrintArea.Bottom
                    Else
                        bDraw = x1 <> 0
                    End If

                    If iPosX < mrctPrintArea.Left Then
                        iPosX = mrctPrintArea.Left
                    End If

                    If bDraw And x1 <> 0 And y1 <> 0 Then
                        iarReport.DrawLine(x1, y1, iPosX, iPosY)
                    End If

                    x1 = iPosX
                    y1 = iPosY

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Draws a vertical cursor. Element i gets the Y value MinY+i and its X from ModifiedXPos using
    ''' the per-unit width. With MinY 5, element 0 sits at Y 5 and element 3 at Y 8.
    ''' </summary>
    Private Sub PrintWaveformVerticalLine(ByVal printCoordinated As PrinterCoordinates, ByRef waveFormValue() As Single, _
                                         ByVal setting As GraphSettings, ByVal pointLength As Integer)
        Try
            Dim ySpace As Single
            Dim xPos As Single
            Dim yPos As Single
            Dim x1 As Single
            Dim y1 As Single
            Dim bDraw As Boolean

            ySpace = setting.MinY
            For i As Integer = LBound(waveFormValue) To UBound(waveFormValue)
                ' Draw Vertical Cursor increasing not by 0.5
                yPos = ySpace

                ' Only points whose Y value lies inside the graph's Y range are plotted; ySpace
                ' still advances, so later elements keep their Y values.
                If yPos >= printCoordinated.GraphYMin And yPos <= printCoordinated.GraphYMax Then

                    yPos = printCoordinated.YPos(yPos)
                    ' Supports boundary
                    xPos = printCoordinated.ModifiedXPos(waveFormValue(i), pointLength)
                    ' Same clamping and skip-along-edge rule as the other lines; the Single
                    ' coordinates are rounded to Integer only when drawn.
                    If yPos < mrctPrintArea.Top Then
                        yPos = mrctPrintArea.Top
                        bDraw = y1 <> mrctPrintArea.Top
                    ElseIf yPos > mrctPrintArea.Bottom Then
                        yPos = mrctPrintArea.Bottom
                        bDraw = y1 <> mrctPrintArea.Bottom
                    Else
                        bDraw = x1 <> 0
                    End If

                    If bDraw And y1 <> 0 And x1 <> 0 Then
                        mia2Report.DrawLine(CInt(x1), CInt(y1), CInt(xPos), CInt(yPos))
                    End If

                    y1 = yPos
                    x1 = xPos

                End If
                ySpace += 1
            Next
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Lays out the graph box below the report's current position and returns the inner plotting
    ''' rectangle. It reads mcmtWaveform for title and type, which PrintWaveform set to the same
    ''' object passed as waveformObject.
    ''' </summary>
    Private Function PrintWaveformArea(ByRef iarReport As AnsurTypeLib.IAnsurReport, _
                                      ByVal waveformObject As BEGraphData) As AnsurTypeLib.RECT
        Dim x1 As Integer
        Dim y1 As Integer
        Dim x2 As Integer
        Dim y2 As Integer
        Dim iOffset As Integer
        Dim sTemp As String
        Dim sTitle As String = ""

        ' Graph types other than snapshot and record leave the title empty.
        Select Case mcmtWaveform.GraphType
            Case GraphType.SnapshotGraph
                sTitle = iarReport.Translate("VTPlus", mcmtWaveform.Title) & vbCrLf
                sTitle = sTitle & "[" & iarReport.Translate("VTPlus", "20825::Snapshot") & ": " & msTitle & "]"
            Case GraphType.RecordOption
                sTitle = iarReport.Translate("VTPlus", mcmtWaveform.Title) & vbCrLf
                sTitle = sTitle & "[" & iarReport.Translate("VTPlus", "20701::Record") & ": " & msTitle & "]"
        End Select

        With iarReport
            ' Starts a new page when less than 4 * 980 = 3920 units remain below CurrentY; the box
            ' itself needs 280 + 3360 plus the caption below it.
            If (.CurrentY + (4 * 980)) > .PageBottom Then
                .NewPage()
            End If
            ' The frame runs from 560 inside the left page edge to 1120 inside the right edge, and
            ' is 3360 tall starting 280 below CurrentY.
            x1 = .PageLeft + 560
            x2 = .PageRight - 1120
            y1 = .CurrentY + 280
            y2 = y1 + 3360
        End With

        'Draw background rectangle of waveform
        With mia2Report
            ' Brush style 0 gives a solid fill. A grey rectangle offset by 70 is drawn first, then
            ' the white frame over it, so only a shadow strip shows to the lower right.
            .BrushStyle = 0 'AnsurBrushStyleSolid
            .BrushColor = Convert.ToUInt32(RGB(192, 192, 192))
            iOffset = 70
            .DrawRectangle(x1 + iOffset, y1 + iOffset, x2 + iOffset, y2 + iOffset, 0, 0)

            .BrushColor = Convert.ToUInt32(ColorTranslator.ToOle(Color.White))

            .DrawRectangle(x1, y1, x2, y2, 0, 0)

        End With

        With iarReport.Font
            .Name = "Arial"
            .Bold = False
            .Italic = True
            .Size = 6
        End With
        iarReport.TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignCenter
        ' Caption text, for example start 30 and length 90 gives "00:00:30" and "00:01:30".
        sTemp = iarReport.Translate("VTPlus", "20807::Start Time:") & ": " & SecondsToTimeString(miStartTime) & REP_STATSSPACING & _
                iarReport.Translate("VTPlus", "20869::Length") & ": " & SecondsToTimeString(miLength)
        With mia2Report
            ' The caption box starts 280 above the frame bottom and spans the full frame width.
            .TextBox(sTemp, x1, y2 - 280, x2 - x1, 1120, True, False, False)
            ' Vertical line at the page's right edge, from 560 above the frame to 140 past the
            ' shadow.
            .DrawLine(iarReport.PageRight, y1 - 560, iarReport.PageRight, y2 + iOffset + 140)
        End With

        With iarReport.Font
            .Name = "Arial"
            .Bold = True
            .Italic = False
            .Size = 8
        End With
        iarReport.TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignCenter
        ' The title is shifted 140 to the right. That shift also carries into the plot's left
        ' edge: PageLeft + 560 + 140 + 840 gives PageLeft + 1540.
        x1 = x1 + 140
        mia2Report.TextBox(sTitle, x1, y1 + 140, x2 - x1, y1 + 560, True, False, False)

        'Draw the legend list
        mia2Report.CurrentY = y2 + 140

        ' Labels are drawn first and values second, both anchored to the frame's top-right corner,
        ' so they form two columns.
        DrawLegend(x1, y1, x2, y2, waveformObject)

        DrawLegendValue(y1, x2, waveformObject)

        ' The plot keeps clear of the title and legend: it starts 560 below the frame top and ends
        ' 700 above its bottom, 2100 tall.
        PrintWaveformArea.Left = x1 + CURVEOFFSET_X1
        PrintWaveformArea.Top = y1 + CURVEOFFSET_Y1
        PrintWaveformArea.Right = x2 + CURVEOFFSET_X2
        PrintWaveformArea.Bottom = y2 + CURVEOFFSET_Y2

    End Function

    ''' <summary>
    ''' Draw legend information
    ''' </summary>
    ''' <param name="iX1">Left</param>
    ''' <param name="iY1">Top</param>
    ''' <param name="iX2">Right</param>
    ''' <param name="iY2">Bottom</param>
    ''' <param name="waveformObject"></param>
    ''' <remarks></remarks>
    Private Sub DrawLegend(ByRef iX1 As Integer, ByRef iY1 As Integer, ByRef iX2 As Integer, ByRef iY2 As Integer, _
                                     ByVal waveformObject As BEGraphData)

        Dim iCellWidth As Integer
        Dim iCellLeft As Integer
        Dim iCellTop As Integer

        Dim sUnitI As String
        Dim sUnitKPa As String
        Dim szAverage As String
        Dim sMin As String
        Dim sMax As String
        Dim sConcentrationUnit As String = ""
        Dim szLeakRate As String = ""
        Dim szStack As String = ""
        ' The first report interface supplies Font, Translate, TextWidth and TextHeight, and the
        ' text boxes are drawn through the second.
        With CType(mia2Report, AnsurTypeLib.IAnsurReport)
            With .Font
                .Bold = False
                .Size = 6
            End With

            sUnitI = .Translate("VTPlus", "20875::Current")
            sMax = .Translate("VTPlus", "20866::Max")
            szAverage = .Translate("VTPlus", "20868::Average")
            sMin = .Translate("VTPlus", "20867::Min")
            If waveformObject.Settings.ShowLeakRate Then
                sUnitKPa = .Translate("VTPlus", "20891::Leak Rate")
                sConcentrationUnit = .Translate("VTPlus", "20892::Volume Lost")
            End If

            If waveformObject.Settings.ShowStacked Then
                szStack = .Translate("VTPlus", "20893::Stacked")
            End If

            ' Column width is that of the wider of the Min and Max labels.
            iCellWidth = .TextWidth(sMax)
            If .TextWidth(sMin) > iCellWidth Then
                iCellWidth = .TextWidth(sMin)
            End If

            ' After the additions the left edge is iX2 - width - 1675, which is 1500 left of where
            ' DrawLegendValue puts its values; the top sits 75 below the frame top, raised by a
            ' quarter line.
            iCellLeft = iX2 - 175 - 400 - iCellWidth - 1600
            iCellTop = iY1 + 175 - 100
            .TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignLeft
            iCellLeft = iCellLeft + 400 + 100
            iCellTop -= .TextHeight(sMax) / 4

            ' The label box holds 4, 5 or 6 lines with heights 700, 840 or 980: the base four,
            ' plus Stacked, or plus Leak Rate and Volume Lost.
            If waveformObject.Settings.ShowStacked Then
                mia2Report.TextBox(sUnitI & vbCrLf & sMin & vbCrLf & sMax & vbCrLf & szAverage _
                                        & vbCrLf & szStack, iCellLeft, iCellTop, iX2, 840, True, False, True)
            End If

            If waveformObject.Settings.ShowLeakRate Then
                mia2Report.TextBox(sUnitI & vbCrLf & sMin & vbCrLf & sMax & vbCrLf & szAverage _
                                        & vbCrLf & sUnitKPa & vbCrLf & sConcentrationUnit, iCellLeft, iCellTop, iX2, 980, True, False, True)
            End If

            If Not waveformObject.Settings.ShowLeakRate And Not waveformObject.Settings.ShowStacked Then
                mia2Report.TextBox(sUnitI & vbCrLf & sMin & vbCrLf & sMax & vbCrLf & szAverage, iCellLeft, iCellTop, iX2, 700, True, False, True)
            End If

            ' Restores centre alignment, which the later title and axis text assume.
            .TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignCenter

        End With

    End Sub

    ''' <summary>
    ''' Draw value of legend information
    ''' </summary>
    ''' <param name="iY1">Top</param>
    ''' <param name="iX2">Right</param>
    ''' <param name="waveformObject"></param>
    ''' <remarks></remarks>
    Private Sub DrawLegendValue(ByRef iY1 As Integer, ByRef iX2 As Integer, ByVal waveformObject As BEGraphData)
        ' Prints the values next to the labels from DrawLegend in the same row order. Slot 0 is
        ' the current value, 2 is the minimum, 1 the maximum and 3 the average; slot 4 is the
        ' stacked value and slots 7 and 8 feed the leak-rate rows.
        Dim iCellWidth As Integer
        Dim iCellLeft As Integer
        Dim iCellTop As Integer

        Dim strReceivedI As String
        Dim strReceivedKPa As String
        Dim strReceivedAverage As String
        Dim strReceivedMin As String
        Dim strReceivedMax As String
        Dim strReceivedConcentrationUnit As String = ""
        Dim strReceivedLeakRate As String = ""
        Dim strReceivedStack As String = ""

        With CType(mia2Report, AnsurTypeLib.IAnsurReport)
            With .Font
                .Bold = False
                .Size = 6
            End With

            ' 1E+07 in slot 0 replaces the first four values with dashes; the stacked and
            ' leak-rate values are still printed as numbers.
            If waveformObject.ValueReceived(0) <> 1E+07 Then
                ' Rounded to two decimals and converted to text implicitly.
                strReceivedI = Math.Round(waveformObject.ValueReceived(0), 2)
                strReceivedMin = Math.Round(waveformObject.ValueReceived(2), 2)
                strReceivedMax = Math.Round(waveformObject.ValueReceived(1), 2)
                strReceivedAverage = Math.Round(waveformObject.ValueReceived(3), 2)
            Else
                strReceivedI = "--------"
                strReceivedMin = "--------"
                strReceivedMax = "--------"
                strReceivedAverage = "--------"
            End If

            iCellWidth = .TextWidth(strReceivedMax)
            If .TextWidth(strReceivedMin) > iCellWidth Then
                iCellWidth = .TextWidth(strReceivedMin)
            End If


            If waveformObject.Settings.ShowLeakRate Then
                strReceivedKPa = Math.Round(waveformObject.ValueReceived(7), 2)
                strReceivedConcentrationUnit = Math.Round(waveformObject.ValueReceived(8), 2)
            End If

            If waveformObject.Settings.ShowStacked Then
                strReceivedStack = Math.Round(waveformObject.ValueReceived(4), 2)
            End If

            ' Ends up at iX2 - width - 175, near the frame's right edge; for a width of 300,
            ' values start at iX2 - 475.
            iCellLeft = iX2 - 175 - 400 - iCellWidth - 100
            iCellTop = iY1 + 175 - 100
            .TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignLeft
            iCellLeft = iCellLeft + 400 + 100
            iCellTop -= .TextHeight(strReceivedMax) / 4

            ' Box heights match the label box for the same flags, so each value lines up with its
            ' label.
            If waveformObject.Settings.ShowStacked Then
                mia2Report.TextBox(strReceivedI & vbCrLf & strReceivedMin & vbCrLf & strReceivedMax & vbCrLf & strReceivedAverage _
                                        & vbCrLf & strReceivedStack, iCellLeft, iCellTop, iX2, 840, True, False, True)
            End If

            If waveformObject.Settings.ShowLeakRate Then
                mia2Report.TextBox(strReceivedI & vbCrLf & strReceivedMin & vbCrLf & strReceivedMax & vbCrLf & strReceivedAverage _
                                        & vbCrLf & strReceivedKPa & vbCrLf & strReceivedConcentrationUnit, iCellLeft, iCellTop, iX2, 980, True, False, True)
            End If

            If Not waveformObject.Settings.ShowLeakRate And Not waveformObject.Settings.ShowStacked Then
                mia2Report.TextBox(strReceivedI & vbCrLf & strReceivedMin & vbCrLf & strReceivedMax & vbCrLf & strReceivedAverage, iCellLeft, iCellTop, iX2, 700, True, False, True)
            End If

            .TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignCenter

        End With
    End Sub

    ''' <summary>
    ''' Seconds TimeString
    ''' </summary>
    ''' <param name="iSeconds"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SecondsToTimeString(ByVal iSeconds As Integer) As String
        '12345  -> 03:25:45
        'both positive & negative sign can be supported
        Dim iNumber As Integer = 0
        Dim sRet As String = ""
        Dim i As Integer = 0
        ' Three passes take seconds, minutes and hours in turn with Mod 60 and integer division,
        ' padding each to two digits and prepending it with a colon. Math.Abs drops the sign, so
        ' -75 prints "00:01:15".
        iNumber = Math.Abs(iSeconds)
        For i = 1 To 3
            sRet = Format$(iNumber Mod 60, "00") & sRet
            If i < 3 Then sRet = ":" & sRet
            iNumber \= 60
        Next i
        SecondsToTimeString = sRet
    End Function

    ''' <summary>
    ''' Draws the X-axis line and its time labels, then the vertical cursors, since those need the
    ''' per-unit width computed here.
    ''' </summary>
    Private Sub PrintWaveformXAxis(ByVal iarReport As AnsurTypeLib.IAnsurReport, _
                                   ByVal cpc As PrinterCoordinates, _
                                   ByVal firstTick As Single, ByVal lastTick As Single, _
                                   ByVal graphSettings As GraphSettings, _
                                   ByVal verticalArray1() As Single, ByVal verticalArray2() As Single)
        Dim x1 As Integer
        Dim xPrevious As Integer 'to reduce displaying text
        Dim y1 As Integer
        Dim iTextWidth As Integer
        Dim pointLength As Integer
        Dim ticksLength As Integer
        Dim xPeriod As Integer
        Dim iStep As Integer
        Dim RightPosition As Integer
        Dim numberOfTicks As Integer
        Dim iTickStep As Integer
        Dim cmtText As String
        Dim iStartingTick As Integer
        Dim previousText As String

        Dim MaxTime As Integer
        Dim periodOftime As Single

        With iarReport.Font
            .Name = "Arial"
            .Size = 7
            .Bold = False
        End With
        iarReport.TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignCenter
        'Get width of text
        iTextWidth = iarReport.TextWidth("00:00:00")

        'Draw the XAxis line

        With cpc.XAxis
            y1 = .Position.Bottom
            mia2Report.DrawLine(.Position.Left, y1, .Position.Right, y1)

            'Add x-axis ticks
            'Allow the GraphAxis to hold ticks
            If .TickStep = 0 Then
                iStep = 1
            Else
                iStep = CInt(.TickStep)
            End If
            ' The axis's FirstTick, set by FindOptimalXTicks, becomes the value of the first
            ' label.
            cpc.FindOptimalXTicks(firstTick, lastTick, XPOINTS_PER_SECOND)
            iStartingTick = CInt(cpc.XAxis.FirstTick)
            iTickStep = CInt(cpc.XAxis.TickStep)

            RightPosition = cpc.XAxis.Position.Right - cpc.XAxis.Position.Left
            ' Per-unit width is the axis width divided by the tick span, rounded down; a lastTick
            ' of 0 gives 0.
            If lastTick <> 0 Then
                If firstTick = 0 Then
                    eachPointRecordLength = System.Math.Floor(RightPosition / lastTick)
                ElseIf lastTick - firstTick <> 0 Then
                    eachPointRecordLength = System.Math.Floor(RightPosition / (lastTick - firstTick))
                End If
            Else
                eachPointRecordLength = 0
            End If
            numberOfTicks = 0
            ' Own step rule: a span up to 5 steps by 1, up to 20 by 5, above 20 by half the span.
            ' For first 0, last 12 and width 6000, the unit is 500 and the step 5; 10 is the last
            ' multiple of 5, so ticks may reach Left+5000.
            If firstTick = 0 Then
                If lastTick <= 5 Then
                    iStep = 1
                    numberOfTicks = lastTick
                ElseIf lastTick > 5 Then
                    If lastTick > 20 Then
                        iStep = System.Math.Floor(lastTick / 2)
                    Else
                        iStep = 5
                    End If
                    RightPosition = lastTick - lastTick Mod iStep
                    If RightPosition <> lastTick Then
                        pointLength = (eachPointRecordLength * RightPosition) + cpc.XAxis.Position.Left
                        ticksLength = eachPointRecordLength
                    Else
                        pointLength = cpc.XAxis.Position.Right
                    End If

                    'add check condition
                    xPeriod = cpc.XAxis.Position.Left

                    ' Counts steps whose page position stays within the last usable tick: in the
                    ' example j = 0, 5, 10 fall at Left, +2500 and +5000, giving 3.
                    For j As Integer = CInt(firstTick) To CInt(lastTick) Step iStep
                        If (xPeriod <= pointLength) Then
                            numberOfTicks += 1
                        End If

                        xPeriod += (eachPointRecordLength * iStep)
                    Next
                End If
            ElseIf firstTick > 0 Then
                ' Same rule for a span that does not start at 0, using lastTick - firstTick
                ' throughout. A negative firstTick takes neither branch, so only the first
                ' iteration of the drawing loop runs.
                If lastTick - firstTick <= 5 Then
                    iStep = 1
                    numberOfTicks = lastTick - firstTick
                ElseIf lastTick - firstTick > 5 Then
                    If lastTick - firstTick > 20 Then
                        iStep = System.Math.Floor((lastTick - firstTick) / 2)
                    Else
                        iStep = 5
                    End If
                    RightPosition = lastTick - firstTick - ((lastTick - firstTick) Mod iStep)

                    If RightPosition <> lastTick - firstTick Then
                        pointLength = (eachPointRecordLength * RightPosition) + cpc.XAxis.Position.Left
                        ticksLength = eachPointRecordLength
                    Else
                        pointLength = cpc.XAxis.Position.Right
                    End If

                    'add check condition
                    xPeriod = cpc.XAxis.Position.Left
                    For j As Integer = CInt(firstTick) To CInt(lastTick) Step iStep
                        If (xPeriod <= pointLength) Then
                            numberOfTicks += 1
                        End If

                        xPeriod += (eachPointRecordLength * iStep)
                    Next
                End If
            End If
            iStartingTick = CInt(cpc.XAxis.FirstTick)
            iTickStep = iStep

            ' For short spans this turns the whole axis width into the spacing per tick: a width
            ' of 6000 and 4 ticks gives 1500.
            If numberOfTicks <> 0 Then
                RightPosition = RightPosition / numberOfTicks
            End If
            'add check condition
            For j As Integer = 0 To numberOfTicks

                If j = 0 Then
                    xPeriod = cpc.XAxis.Position.Left
                Else

                    ' The spacing is chosen by lastTick alone, while the label branch below uses
                    ' the span.
                    If lastTick > 5 Then
                        xPeriod += (eachPointRecordLength) * iStep
                    Else
                        xPeriod = xPeriod + RightPosition
                    End If
                End If
                If firstTick > 0 Then
                    periodOftime = lastTick - firstTick
                Else
                    periodOftime = lastTick
                End If

                ' Long spans label every position up to pointLength. In the 0..12 example that is
                ' 3 labels, and the fourth iteration at +7500 is dropped.
                If periodOftime > 5 Then
                    If xPeriod <= pointLength Then
                        If j = 0 Then
                            cmtText = SecondsToTimeString(CInt(iStartingTick / cpc.XAxis.Resolution))
                        ElseIf iStartingTick <= lastTick And Not SecondsToTimeString(CInt(iStartingTick / cpc.XAxis.Resolution)) = cmtText Then
                            cmtText = SecondsToTimeString(CInt(iStartingTick / cpc.XAxis.Resolution))
                        End If
                        If Not previousText = cmtText Then
                            mia2Report.TextBox(cmtText, xPeriod - iTextWidth, y1 + 150, 1000, 200, True, False, False)
                            mia2Report.DrawLine(xPeriod, y1 - TICKS_LENGTH, xPeriod, y1 + TICKS_LENGTH)
                        End If

                        previousText = cmtText
                        xPrevious = xPeriod

                    End If
                Else
                    ' Short spans draw a label only when it is at least one text width past the
                    ' previous label, so labels never overlap.
                    If xPeriod > xPrevious + iTextWidth Then
                        If j = 0 Then
                            cmtText = SecondsToTimeString(CInt(iStartingTick / cpc.XAxis.Resolution))
                        ElseIf iStartingTick <= lastTick And Not SecondsToTimeString(CInt(iStartingTick / cpc.XAxis.Resolution)) = cmtText Then
                            cmtText = SecondsToTimeString(CInt(iStartingTick / cpc.XAxis.Resolution))
                        End If
                        mia2Report.TextBox(cmtText, xPeriod - iTextWidth, y1 + 150, 2 * iTextWidth, 200, True, False, False)
                        mia2Report.DrawLine(xPeriod, y1 - TICKS_LENGTH, xPeriod, y1 + TICKS_LENGTH)
                        xPrevious = xPeriod
                    End If

                End If
                ' The tick value stops at lastTick, so extra iterations repeat the last value and
                ' the equal-text check suppresses them.
                If iStartingTick + iStep <= lastTick Then
                    iStartingTick = iStartingTick + iStep
                End If

            Next

            ' Vertical cursors are dashed. Their X difference is printed at the plot bottom,
            ' halfway between the two cursor positions.
            If graphSettings.ShowCursor Then
                mia2Report.PenStyle = PenStyle.Dashed
                'GRID VERTICAL CURSOR
                PrintWaveformVerticalLine(cpc, verticalArray1, graphSettings, eachPointRecordLength)

                mia2Report.PenStyle = PenStyle.Dashed
                PrintWaveformVerticalLine(cpc, verticalArray2, graphSettings, eachPointRecordLength)

                mia2Report.TextBox(CStr(Math.Round(graphSettings.VerticalDifference, 2)), _
                                   cpc.ModifiedXPos((graphSettings.CursorVerticalPoint1 + graphSettings.CursorVerticalPoint2) / 2, eachPointRecordLength), _
                                   mrctPrintArea.Bottom, _
                                 500, 1000, True, False, True)
            End If
        End With

    End Sub

    ' Print YAxis of Waveform
    Private Sub PrintWaveformYAxis(ByVal iarReport As AnsurTypeLib.IAnsurReport, _
                                  ByVal cpc As PrinterCoordinates)

        Dim x1 As Integer
        Dim y1 As Integer
        Dim yNext As Single
        Dim cmtotcChart As IGraphData
        Dim cmtText As String
        Dim iHeight As Integer
        Dim convert As String
        Dim iDecimals As Integer
        Dim iLocalDecimals As Integer
        Dim dFirstTick As Single
        Dim dLastTick As Single
        Dim intFirstTick As Integer
        Dim intLastTick As Integer

        'Draw the waveform's YAxis line
        With cpc.YAxis
            ' Labels and ticks are placed relative to the axis's left edge.
            x1 = .Position.Left
            mia2Report.DrawLine(.Position.Left, .Position.Top, .Position.Right, .Position.Bottom)

            'Display the Y unit
            PrintYAxisUnit(iarReport, .Position.Left, .Position.Top, .Position.Right, .Position.Bottom)

            With iarReport.Font
                .Name = "Arial"
                .Size = 7
                .Bold = False
            End With
            iarReport.TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignRight
            iHeight = iarReport.TextHeight("0")
            ' The base number format has one decimal. When Resolution exceeds TickStep, decimals
            ' are counted from the text of TickStep/Resolution minus its "0." prefix: 0.01 gives
            ' 2.
            convert = "# ##0.0"
            If .Resolution > .TickStep Then
                iDecimals = Len(CStr(Math.Abs(.TickStep / .Resolution))) - 2
                If iDecimals > 0 Then
                    convert = convert & "." & New String("0"c, iDecimals)
                End If
            End If
            dFirstTick = .FirstTick
            dLastTick = .LastTick

            intFirstTick = CInt(.FirstTick)
            intLastTick = CInt(.LastTick)

            ' When the first tick rounds to 0, only the first and last ticks are drawn; otherwise
            ' ticks are drawn at every step.
            Dim noTickNeeded As Integer = 1
            If intFirstTick = 0 OrElse intFirstTick = 0 Then
                noTickNeeded = 0
            End If

            If noTickNeeded <> 0 Then
                ' Example: ticks 10..50 with step 10 and Resolution 10 give five marks labelled
                ' 1.0 to 5.0, each 60 either side of the axis, with the label centred on its mark.
                For y As Integer = CInt(.FirstTick) To intLastTick Step CInt(.TickStep)
                    yNext = cpc.YPos(y / .Resolution)
                    mia2Report.DrawLine(x1 - 60, yNext, x1 + 60, yNext)
                    cmtText = VB6.Format(y / .Resolution, convert)
                    mia2Report.TextBox(cmtText, x1 + CURVEOFFSET_YAXISLABEL, yNext - (iHeight / 2), 550, 200, True, False, False)
                Next
            Else
                ' Two passes draw only the bottom and top ticks, so a range starting at 0 gets
                ' just its end labels.
                For y As Integer = 0 To 1
                    If y = 0 Then
                        yNext = cpc.YPos(dFirstTick / .Resolution)
                        mia2Report.DrawLine(x1 - 60, yNext, x1 + 60, yNext)
                        cmtText = VB6.Format(dFirstTick, convert)
                        mia2Report.TextBox(cmtText, x1 + CURVEOFFSET_YAXISLABEL, yNext - (iHeight / 2), 550, 200, True, False, False)
                    End If

                    If y = 1 Then
                        yNext = cpc.YPos(dLastTick / .Resolution)
                        mia2Report.DrawLine(x1 - 60, yNext, x1 + 60, yNext)
                        cmtText = VB6.Format(dLastTick / .Resolution, convert)
                        mia2Report.TextBox(cmtText, x1 + CURVEOFFSET_YAXISLABEL, yNext - (iHeight / 2), 550, 200, True, False, False)
                    End If
                Next
            End If

        End With

    End Sub

    ''' <summary>
    ''' Writes the data unit as a rotated title beside the Y axis, centred on its height.
    ''' </summary>
    Private Sub PrintYAxisUnit(ByVal iarReport As AnsurTypeLib.IAnsurReport, ByVal iX1 As Integer, ByVal iY1 As Integer, ByVal iX2 As Integer, ByVal iY2 As Integer)
        Dim iHeight As Integer
        Dim iTempY As Integer
        Dim iTempX As Integer
        Dim sSensorUnit As String
        Dim c As IGraphData
        Dim i As Integer

        With iarReport.Font
            .Name = "Arial"
            .Size = 7
            .Bold = True
        End With
        iarReport.TextAlign = AnsurTypeLib.AnsurReportTextAlignment.AnsurReportTextAlignCenter

        c = mcmtWaveform
        sSensorUnit = c.Unit
        ' The unit's text width is used as its length along the axis once rotated.
        iHeight = iarReport.TextWidth(sSensorUnit)


        iTempX = iX1 + CURVEOFFSET_YAXISTITLE
        ' Offsets the start point by half the text width so the rotated text centres on the axis:
        ' top 1000, bottom 3000 and width 400 give 2200.
        iTempY = iY1 + (iY2 - iY1 + iHeight) \ 2
        With mia2Report
            ' The previous angle is saved and restored, so text drawn later is not rotated.
            i = .TextAngle
            .TextAngle = 900
            .TextBox(sSensorUnit, iTempX, iTempY, iHeight, 200, True, False, False)
            .TextAngle = i
        End With

    End Sub
End Class
