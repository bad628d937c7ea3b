' Maps waveform sample positions and values onto a rectangle on the printed page and chooses tick
' marks for both axes. SetPrintArea stores the pixel rectangle and the default axis lines.
' SetGraphRange, CalcGraphRange or CalcVerticalGraphRange then sets the data range.
' CalculateCoords turns area and range into a scale (PointStep) and a pixel origin (Zero) for each
' axis, then fills in the tick fields. The conversion functions read those axis values, so
' CalculateCoords must run after both the area and the range are set. ModifiedYPos also carries
' its previous result from one call to the next.
Option Strict On
Option Explicit On 

Public Class PrinterCoordinates

''' <summary>
''' Upper limits for the tick search: the divisor search starts at this count and works down to 2.
''' </summary>
Private Const XTICKS_MAXCOUNT As Short = 8
Private Const YTICKS_MAXCOUNT As Short = 11

    Private miX1 As Integer
    Private miY1 As Integer
    Private miX2 As Integer
    Private miY2 As Integer

    'Values on the screen
    Private mrXMin As Single
    Private mrYMin As Single
    Private mrXMax As Single
    Private mrYMax As Single

    ' used only to generate the printer output
    Private mtgaXAxis As TGraphAxis
    Private mtgaYAxis As TGraphAxis

    ''' <summary>
    ''' Last result of ModifiedYPos, used to shift the next result when it falls below the X axis
    ''' origin.
    ''' </summary>
    Private preModifiedY As Integer ' for checking if data drop

    Friend ReadOnly Property XAxis() As TGraphAxis
        Get
            Return mtgaXAxis
        End Get
    End Property

    Friend ReadOnly Property YAxis() As TGraphAxis
        Get
            Return mtgaYAxis
        End Get
    End Property

    Friend ReadOnly Property GraphXMax() As Single
        Get
            Return mrXMax
        End Get
    End Property

    Friend ReadOnly Property GraphXMin() As Single
        Get
            Return mrXMin
        End Get
    End Property

    Friend ReadOnly Property GraphYMax() As Single
        Get
            Return mrYMax
        End Get
    End Property

    Friend ReadOnly Property GraphYMin() As Single
        Get
            Return mrYMin
        End Get
    End Property

    ''' <summary>
    ''' The X axis becomes a horizontal line along the bottom edge (Top = Bottom = miY2), and the Y
    ''' axis a vertical line along the left edge; the rectangle is only read.
    ''' </summary>
    Friend Sub SetPrintArea(ByRef rctArea As AnsurTypeLib.RECT)

        miX1 = rctArea.Left
        miY1 = rctArea.Top
        miX2 = rctArea.Right
        miY2 = rctArea.Bottom

        ' set defaults
        mtgaXAxis.Position.Left = miX1
        mtgaXAxis.Position.Right = miX2
        mtgaXAxis.Position.Top = miY2
        mtgaXAxis.Position.Bottom = miY2

        mtgaYAxis.Position.Left = miX1
        mtgaYAxis.Position.Right = miX1
        mtgaYAxis.Position.Top = miY1
        mtgaYAxis.Position.Bottom = miY2

    End Sub

    ''' <summary>
    ''' Stores the range exactly as given, with none of the padding or zero inclusion that the Calc
    ''' methods apply.
    ''' </summary>
    Friend Sub SetGraphRange(ByVal rXMin As Single, ByRef rYMin As Single, ByVal rXMax As Single, ByVal rYMax As Single)
        mrXMin = rXMin
        mrYMin = rYMin
        mrXMax = rXMax
        mrYMax = rYMax
    End Sub

    ''' <summary>
    ''' X spans the array indices and Y the sample values. For 100 samples valued 2..10 with
    ''' iInterval 5, Y becomes -1..11 and X becomes 0..500. An empty array leaves X at 0..-1,
    ''' unscaled, and Y unchanged.
    ''' </summary>
    Friend Sub CalcGraphRange(ByRef arWaveform() As Single, ByVal iInterval As Integer)

        'Calculate the range of data
        Dim i As Integer
        Dim rDiff As Single

        mrXMin = LBound(arWaveform)
        mrXMax = UBound(arWaveform)

        If arWaveform.Length > 0 Then
            ' The Static flag keeps its value between calls on this instance, so after the first
            ' non-empty call Y is not reset and can only widen from the previous padded range.
            Static bNoFirstXsteps As Boolean
            If Not bNoFirstXsteps Then
                mrYMin = arWaveform(0) : mrYMax = mrYMin
            End If
            For i = CInt(mrXMin) To CInt(mrXMax)
                rDiff = arWaveform(i)
                If rDiff > mrYMax Then mrYMax = rDiff
                If rDiff < mrYMin Then mrYMin = rDiff
            Next i

            ' Zero is always kept inside the range, then 10% of the span is added at each end.
            If mrYMin > 0 Then mrYMin = 0
            If mrYMax < 0 Then mrYMax = 0

            rDiff = CSng((mrYMax - mrYMin) * 0.1)
            mrYMax = (mrYMax + rDiff)
            mrYMin = (mrYMin - rDiff)

            bNoFirstXsteps = True

            mrXMin = mrXMin * iInterval
            mrXMax = (mrXMax + 1) * iInterval
        End If
    End Sub

    ''' <summary>
    ''' Same calculation as CalcGraphRange with the axes swapped: indices run along Y and sample
    ''' values along X.
    ''' </summary>
    Friend Sub CalcVerticalGraphRange(ByRef arWaveform() As Single, ByVal iInterval As Integer)
        'Calculate the range of data
        Dim i As Integer
        Dim rDiff As Single

        mrYMin = LBound(arWaveform)
        mrYMax = UBound(arWaveform)

        If arWaveform.Length > 0 Then
            Static bNoFirstYSteps As Boolean
            If Not bNoFirstYSteps Then mrXMin = arWaveform(0) : mrXMax = mrXMin
            For i = CInt(mrYMin) To CInt(mrYMax)
                rDiff = arWaveform(i)
                If rDiff > mrXMax Then mrXMax = rDiff
                If rDiff < mrXMin Then mrXMin = rDiff
            Next i

            If mrXMin > 0 Then mrXMin = 0
            If mrXMax < 0 Then mrXMax = 0

            rDiff = CSng((mrXMax - mrXMin) * 0.1)
            mrXMax = (mrXMax + rDiff)
            mrXMin = (mrXMin - rDiff)

            bNoFirstYSteps = True

            mrYMin = mrYMin * iInterval
            mrYMax = (mrYMax + 1) * iInterval
        End If
    End Sub

    'Calculate its pixel coordinates
    Friend Sub CalculateCoords(ByVal iPointsPerSecond As Integer, Optional ByVal lowValue As Integer = Integer.MinValue, Optional ByVal highValue As Integer = Integer.MaxValue)

        ' Resolution in seconds should be the units to work with

        'Calculate range of measurement in x axis
        If mrXMax - mrXMin = 0 Then
            ' With a zero-width range, one unit spans the whole width, which avoids dividing by
            ' zero.
            mtgaXAxis.PointStep = miX2 - miX1
        Else
            mtgaXAxis.PointStep = (miX2 - miX1) / (mrXMax - mrXMin)
        End If
        ' Zero is the pixel where x = 0 falls; e.g. area 100..600 and range 0..500 give step 1 and
        ' Zero 100.
        mtgaXAxis.Zero = CInt(miX1 - mrXMin * mtgaXAxis.PointStep)

        'Calculate range of measurement in y axis
        If mrYMax - mrYMin = 0 Then
            mtgaYAxis.PointStep = miY2 - miY1
        Else
            mtgaYAxis.PointStep = (miY2 - miY1) / (mrYMax - mrYMin)
        End If

        ' A zero step collapses every YPos result onto Zero instead of producing an infinite
        ' coordinate.
        If Single.IsInfinity(mtgaYAxis.PointStep) Then mtgaYAxis.PointStep = 0

        ' Pixel Y grows downward, so the origin sits above the bottom edge by -YMin steps. With
        ' area 50..450 and range -1..11, step ≈33.3, Zero = 417 and YPos(11) = 50.
        mtgaYAxis.Zero = CInt(miY2 + mrYMin * mtgaYAxis.PointStep)


        ' to remove the tick expanding bug
        If lowValue <> Integer.MinValue Then
            If mrYMin > lowValue Then mrYMin = lowValue
        End If
        If highValue <> Integer.MaxValue Then
            If mrYMax < highValue Then mrYMax = highValue
        End If

        FindOptimalXTicks(CInt(mrXMin), CInt(mrXMax), iPointsPerSecond)
        FindOptimalYTicks(mrYMin, mrYMax, iPointsPerSecond)

    End Sub

    Friend Function XPos(ByVal rXVal As Single) As Integer

        XPos = CInt(mtgaXAxis.Zero + rXVal * mtgaXAxis.PointStep)

    End Function

    ''' <summary>
    ''' Uses the caller's pixels per unit instead of PointStep, keeping the X origin.
    ''' </summary>
    Friend Function ModifiedXPos(ByVal rXVal As Single, ByVal pointLength As Integer) As Integer

        ModifiedXPos = CInt(mtgaXAxis.Zero + rXVal * pointLength)

    End Function

    ''' <summary>
    ''' Uses the X axis origin as its baseline. For a result below Zero, it subtracts the previous
    ''' result and adds Zero back. For example, Zero 100, previous 120, rYVal -1 and pointLength 10
    ''' give 90, which becomes 70. Results depend on call order.
    ''' </summary>
    Friend Function ModifiedYPos(ByVal rYVal As Single, ByVal pointLength As Integer) As Integer

        Dim tempInt As Integer
        tempInt = CInt(mtgaXAxis.Zero + rYVal * pointLength)
        If tempInt < mtgaXAxis.Zero Then tempInt = (tempInt - preModifiedY + mtgaXAxis.Zero)

        preModifiedY = tempInt
        ModifiedYPos = tempInt

    End Function

    Friend Function YPos(ByVal rYVal As Single) As Integer

        YPos = CInt(mtgaYAxis.Zero - rYVal * mtgaYAxis.PointStep)

    End Function

    ''' <summary>
    ''' Start is rounded up and finish down to multiples of iPPS, which must be nonzero. The step
    ''' uses the largest count from 8 down to 2 that divides the number of iPPS units. If none
    ''' divides, the loop exits with i = 1 and the whole span becomes one step. Example: 0..500 with
    ''' iPPS 30 gives ticks 0..480, a count of 16, i = 8 and TickStep 60.
    ''' </summary>
    Public Sub FindOptimalXTicks(ByVal iXMin As Integer, ByVal iXMax As Integer, ByVal iPPS As Integer)

        Dim iStart As Integer
        Dim iFinish As Integer
        Dim iDivisionCount As Integer
        Dim i As Integer

        If iXMin Mod iPPS > 0 Then
            iStart = iXMin - (iXMin Mod iPPS) + iPPS
        Else
            iStart = iXMin
        End If
        iFinish = iXMax - (iXMax Mod iPPS)

        iDivisionCount = CInt((iFinish - iStart) / iPPS)

        If iDivisionCount > 1 Then
            For i = XTICKS_MAXCOUNT To 2 Step -1
                If iDivisionCount Mod i = 0 Then Exit For
            Next i
        Else
            i = 1
        End If

        mtgaXAxis.FirstTick = iStart
        mtgaXAxis.LastTick = iFinish
        mtgaXAxis.TickStep = (iFinish - iStart) \ i
        mtgaXAxis.Resolution = iPPS
    End Sub
    Private Sub FindOptimalYTicks(ByVal rYMin As Single, ByVal rYMax As Single, ByVal iPPS As Integer)
        ' must find tick step for select in listbox (Ts As single)

        Dim rStart As Single
        Dim rFinish As Single
        Dim rDivisionCount As Single ' number of ticks
        Dim i As Integer

        ' A negative remainder means rYMin is negative, so removing the remainder rounds it up
        ' toward zero.
        If rYMin Mod iPPS > 0 Then
            rStart = rYMin - (rYMin Mod iPPS) + iPPS
        ElseIf rYMin Mod iPPS < 0 Then
            rStart = rYMin - (rYMin Mod iPPS)
        Else
            rStart = rYMin
        End If
        rFinish = rYMax - (rYMax Mod iPPS)
        ' When |rYMax| is below iPPS, rounding gives 0, so the raw maximum is kept.
        If rFinish = 0 Then
            rFinish = rYMax
        End If

        rDivisionCount = (rFinish - rStart) / iPPS

        If rDivisionCount > 1 Then
            For i = YTICKS_MAXCOUNT To 2 Step -1
                ' Single Mod gives zero only when the count is a whole multiple of i. Example:
                ' -1..11 with iPPS 1 gives a count of 12, i = 6 and TickStep 2.
                If rDivisionCount Mod i = 0 Then Exit For
            Next i
        Else
            i = 1
        End If


        mtgaYAxis.FirstTick = rStart
        mtgaYAxis.LastTick = rFinish

        ' The span is rounded to a whole number before the integer division, so a step that would
        ' be 0 is set to 1.
        If CLng(rFinish - rStart) \ i > 0 Then
            'avoid the divisions smaller than 1
            mtgaYAxis.TickStep = CLng(rFinish - rStart) \ i
        Else
            mtgaYAxis.TickStep = 1
        End If
        mtgaYAxis.Resolution = iPPS
    End Sub
    ''' <summary>
    ''' Steps grow through 1, 2, 5, 10, 20, 50 and so on until span \ step is at most iMaxCount.
    ''' Span 100 with a maximum of 8 gives 20. A span already within the maximum gives 1.
    ''' </summary>
    Private Function Apply125Rule(ByVal iSpan As Integer, ByVal iMaxCount As Integer) As Integer
        ' iSpan is the distance between the first and last point.
        ' iMaxCount is the maximum number of divisions annotated
        ' This function returns the distance between two divisions.

        Dim iStep As Integer
        Dim iMultiplier As Integer

        iStep = 1
        iMultiplier = 1
        Do While iSpan \ (iMultiplier * iStep) > iMaxCount
            Select Case iStep - 1
                Case 0 : iStep = 2
                Case 1 : iStep = 5
                Case 4 : iStep = 1 : iMultiplier = iMultiplier * 10
                Case Else : Exit Do
            End Select
        Loop
        Return iStep * iMultiplier

    End Function

End Class
