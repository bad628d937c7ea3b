' Stand-in for the Windows Forms wrapper of the ActiveX plot control (AxiPlotLibrary.AxiPlotX over
' iPlotLibrary): a plain control on the ActiveX stand-in base. It keeps channels 0 to 10, one X and
' one Y axis, two data cursors, and the annotations and limits it is asked to add; it moves each
' tracking axis onto its visible channels' data as the axis's TrackingStyle says, paints its visible
' channels as lines on its axes, at most UpdateFrameRate times a second and only when its points,
' channels or axes changed (an X label that would overlap the one before left out), and raises the events the plot raises for clicks, mouse presses, axis labels and axis minimum changes.
Imports System.Drawing.Drawing2D

Public Class AxiPlotX
    Inherits AxHostStandIn.AxHostBase

    Private Const ChannelsAtStart As Integer = 11

    Private ReadOnly channels As New List(Of iPlotChannelXClass)
    Private ReadOnly xAxes As New List(Of PlotAxis)
    Private ReadOnly yAxes As New List(Of PlotAxis)
    Private ReadOnly annotations As New List(Of PlotAnnotation)
    Private ReadOnly limits As New List(Of PlotLimit)
    Private ReadOnly dataCursors As New List(Of PlotDataCursor)
    Private ReadOnly frameTimer As New Timer()
    Private frameRate As Integer
    Private updateDepth As Integer
    Private painted As String

    Public Shadows Event OnClick As EventHandler
    Public Shadows Event OnMouseDown(ByVal sender As Object, ByVal e As IiPlotXEvents_OnMouseDownEvent)
    Public Event OnXAxisCustomizeLabel(ByVal sender As Object, ByVal e As IiPlotXEvents_OnXAxisCustomizeLabelEvent)
    Public Event OnYAxisCustomizeLabel(ByVal sender As Object, ByVal e As IiPlotXEvents_OnYAxisCustomizeLabelEvent)
    Public Event OnXAxisMinChange(ByVal sender As Object, ByVal e As IiPlotXEvents_OnXAxisMinChangeEvent)
    Public Event OnYAxisMinChange(ByVal sender As Object, ByVal e As IiPlotXEvents_OnYAxisMinChangeEvent)

    Public Sub New()
        MyBase.New("1791c036-8981-492a-bd28-f2331bc9b7c7")
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        BackColor = System.Drawing.Color.Black
        ForeColor = System.Drawing.Color.White
        For i As Integer = 1 To ChannelsAtStart
            channels.Add(New iPlotChannelXClass())
        Next
        xAxes.Add(New PlotAxis())
        yAxes.Add(New PlotAxis())
        AddHandler xAxes(0).MinChanged, Sub() RaiseEvent OnXAxisMinChange(Me, New IiPlotXEvents_OnXAxisMinChangeEvent())
        AddHandler yAxes(0).MinChanged, Sub() RaiseEvent OnYAxisMinChange(Me, New IiPlotXEvents_OnYAxisMinChangeEvent())
        dataCursors.Add(New PlotDataCursor(xAxes(0), yAxes(0)))
        dataCursors.Add(New PlotDataCursor(xAxes(0), yAxes(0)))
        AddHandler frameTimer.Tick, Sub() If updateDepth = 0 AndAlso Drawn() <> painted Then Invalidate()
        UpdateFrameRate = 20
        frameTimer.Start()
    End Sub

    Public ReadOnly Property Channel(ByVal Index As Integer) As iPlotChannelX
        Get
            Return channels(Index)
        End Get
    End Property

    Public ReadOnly Property XAxis(ByVal Index As Integer) As iPlotAxisX
        Get
            Return xAxes(Index)
        End Get
    End Property

    Public ReadOnly Property YAxis(ByVal Index As Integer) As iPlotAxisX
        Get
            Return yAxes(Index)
        End Get
    End Property

    Public ReadOnly Property Annotation(ByVal Index As Integer) As iPlotAnnotationX
        Get
            Return annotations(Index)
        End Get
    End Property

    Public ReadOnly Property Limit(ByVal Index As Integer) As iPlotLimitX
        Get
            Return limits(Index)
        End Get
    End Property

    Public ReadOnly Property DataCursor(ByVal Index As Integer) As iPlotDataCursorX
        Get
            Return dataCursors(Index)
        End Get
    End Property

    Public ReadOnly Property ChannelCount() As Integer
        Get
            Return channels.Count
        End Get
    End Property

    Public ReadOnly Property AnnotationCount() As Integer
        Get
            Return annotations.Count
        End Get
    End Property

    Public ReadOnly Property LimitCount() As Integer
        Get
            Return limits.Count
        End Get
    End Property

    Public Function AddAnnotation() As Integer
        annotations.Add(New PlotAnnotation())
        Return annotations.Count - 1
    End Function

    Public Function AddLimit() As Integer
        limits.Add(New PlotLimit())
        Return limits.Count - 1
    End Function

    ''' <summary>How many times a second at most the plot is repainted when what it draws has changed.</summary>
    Public Property UpdateFrameRate() As Integer
        Get
            Return frameRate
        End Get
        Set(ByVal value As Integer)
            frameRate = value
            frameTimer.Interval = Math.Max(1, 1000 \ Math.Max(1, value))
        End Set
    End Property

    Public Property AutoFrameRate() As Boolean

    ''' <summary>Holds back the repaints until the matching EndUpdate.</summary>
    Public Sub BeginUpdate()
        updateDepth += 1
    End Sub

    Public Sub EndUpdate()
        updateDepth = Math.Max(0, updateDepth - 1)
        If updateDepth = 0 Then Invalidate()
    End Sub

    Private Sub PlotClick(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        RaiseEvent OnClick(Me, e)
    End Sub

    Private Sub PlotMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        Dim button As Short = If(e.Button = MouseButtons.Left, 1S, If(e.Button = MouseButtons.Right, 2S, If(e.Button = MouseButtons.Middle, 4S, 0S)))
        Dim shift As Short = CShort(If((ModifierKeys And Keys.Shift) = Keys.Shift, 1, 0) Or If((ModifierKeys And Keys.Control) = Keys.Control, 2, 0) Or If((ModifierKeys And Keys.Alt) = Keys.Alt, 4, 0))
        RaiseEvent OnMouseDown(Me, New IiPlotXEvents_OnMouseDownEvent(button, shift, e.X, e.Y))
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Track(xAxes(0), Function(ch) ch.xValues)
        Track(yAxes(0), Function(ch) ch.yValues)
        painted = Drawn()
        Dim g As Graphics = e.Graphics
        Dim area As New Rectangle(60, 10, Width - 75, Height - 50)
        If area.Width <= 0 OrElse area.Height <= 0 Then Return
        Dim xAxis As PlotAxis = xAxes(0)
        Dim yAxis As PlotAxis = yAxes(0)
        Using axisPen As New Pen(System.Drawing.Color.Gray), textBrush As New SolidBrush(ForeColor)
            g.DrawRectangle(axisPen, area)
            Dim labelsRight As Single = Single.MinValue ' a label that would overlap the one before is left out
            For Each value As Double In Ticks(xAxis)
                Dim px As Single = CSng(ToPixel(value, xAxis, area.Left, area.Width))
                Dim label As New IiPlotXEvents_OnXAxisCustomizeLabelEvent(value, value.ToString("0.###"))
                RaiseEvent OnXAxisCustomizeLabel(Me, label)
                g.DrawLine(axisPen, px, area.Bottom, px, area.Bottom + 4)
                Dim size As SizeF = g.MeasureString(label.aLabel, Font)
                If px - size.Width / 2 < labelsRight Then Continue For
                g.DrawString(label.aLabel, Font, textBrush, px - size.Width / 2, area.Bottom + 5)
                labelsRight = px + size.Width / 2 + 4
            Next
            For Each value As Double In Ticks(yAxis)
                Dim py As Single = CSng(area.Bottom - ToPixel(value, yAxis, 0, area.Height))
                Dim label As New IiPlotXEvents_OnYAxisCustomizeLabelEvent(value, value.ToString("0.###"))
                RaiseEvent OnYAxisCustomizeLabel(Me, label)
                g.DrawLine(axisPen, area.Left - 4, py, area.Left, py)
                Dim size As SizeF = g.MeasureString(label.aLabel, Font)
                g.DrawString(label.aLabel, Font, textBrush, area.Left - 5 - size.Width, py - size.Height / 2)
            Next
            g.DrawString(xAxis.Title, Font, textBrush, area.Left + (area.Width - g.MeasureString(xAxis.Title, Font).Width) / 2, area.Bottom + 20)
            g.DrawString(yAxis.Title, Font, textBrush, 2, 0)
        End Using
        If xAxis.Span <= 0 OrElse yAxis.Span <= 0 Then Return
        g.SetClip(area)
        g.SmoothingMode = SmoothingMode.AntiAlias
        For Each ch As iPlotChannelXClass In channels
            If Not ch.Visible Then Continue For
            Using tracePen As New Pen(ColorTranslator.FromOle(CInt(ch.Color And &HFFFFFFUI)))
                tracePen.DashStyle = CType(CInt(ch.TraceLineStyle), DashStyle)
                Dim run As New List(Of PointF)
                For i As Integer = 0 To ch.Count
                    If i = ch.Count OrElse ch.nulls(i) Then
                        If run.Count > 1 Then g.DrawLines(tracePen, run.ToArray())
                        run.Clear()
                    Else
                        run.Add(New PointF(CSng(ToPixel(ch.xValues(i), xAxis, area.Left, area.Width)),
                                           CSng(area.Bottom - ToPixel(ch.yValues(i), yAxis, 0, area.Height))))
                    End If
                Next
            End Using
        Next
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then frameTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>Moves a tracking axis onto the non-null values its visible channels hold on it: both
    ''' ends widen to take in the data, or only the end its style names (ExpandCollapse also narrows
    ''' both to it), or the window keeps its span and scrolls (smoothly or a page at a time) once the
    ''' data passes Max; where the ends meet (one value), the value sits mid-span. An axis that
    ''' already holds the data keeps its range, so the view's own margins stand.</summary>
    Private Sub Track(ByVal axis As PlotAxis, ByVal values As Func(Of iPlotChannelXClass, List(Of Double)))
        If Not axis.TrackingEnabled Then Return
        Dim data As List(Of Double) = channels.Where(Function(ch) ch.Visible).SelectMany(Function(ch) values(ch).Where(Function(v, i) Not ch.nulls(i))).ToList()
        If data.Count = 0 Then Return
        Dim lo As Double = data.Min(), hi As Double = data.Max()
        Select Case axis.TrackingStyle
            Case TxiPlotTrackingStyle.iptsScaleMinMax : lo = Math.Min(lo, axis.Min) : hi = Math.Max(hi, axis.Max)
            Case TxiPlotTrackingStyle.iptsScaleMax : lo = axis.Min : hi = Math.Max(hi, axis.Max)
            Case TxiPlotTrackingStyle.iptsScaleMin : lo = Math.Min(lo, axis.Min) : hi = axis.Max
            Case TxiPlotTrackingStyle.iptsScrollSmooth : lo = If(hi > axis.Max, hi - axis.Span, axis.Min) : hi = lo + axis.Span
            Case TxiPlotTrackingStyle.iptsScrollPage : lo = axis.Min + axis.Span * Math.Ceiling(Math.Max(0, hi - axis.Max) / axis.Span) : hi = lo + axis.Span
        End Select
        If hi <= lo Then lo -= axis.Span / 2 : hi = lo + axis.Span
        axis.Span = hi - lo
        axis.Min = lo
    End Sub

    ''' <summary>What a paint draws from: the channels' points and looks, the axes' ranges and labels.</summary>
    Private Function Drawn() As String
        Return String.Join(";", channels.Select(Function(ch) String.Join(",", ch.changes, ch.Visible, ch.Color, ch.TraceLineStyle)).Concat(
                                xAxes.Concat(yAxes).Select(Function(a) String.Join(",", a.Min, a.Span, a.Title, a.DesiredIncrement, a.DesiredStart, a.TrackingEnabled, a.TrackingStyle))))
    End Function

    ''' <summary>The pixel offset of an axis value on a length of pixels, held to a range GDI+ can draw.</summary>
    Private Shared Function ToPixel(ByVal value As Double, ByVal axis As PlotAxis, ByVal start As Integer, ByVal length As Integer) As Double
        Dim pixel As Double = start + (value - axis.Min) / axis.Span * length
        Return Math.Max(-100000.0, Math.Min(100000.0, If(Double.IsNaN(pixel), 0, pixel)))
    End Function

    ''' <summary>The labelled values of an axis: from DesiredStart every DesiredIncrement, or about five across.</summary>
    Private Shared Function Ticks(ByVal axis As PlotAxis) As List(Of Double)
        Dim result As New List(Of Double)
        If Not (axis.Span > 0) Then Return result
        Dim increment As Double = axis.DesiredIncrement
        If Not (increment > 0) OrElse axis.Span / increment > 50 Then
            increment = Math.Pow(10, Math.Floor(Math.Log10(axis.Span / 5)))
            If axis.Span / increment > 10 Then increment *= 2
            If axis.Span / increment > 10 Then increment *= 2.5
        End If
        Dim value As Double = axis.DesiredStart + Math.Ceiling((axis.Min - axis.DesiredStart) / increment) * increment
        While value <= axis.Max + increment * 0.000001
            result.Add(value)
            value += increment
        End While
        Return result
    End Function
End Class
