' Stand-in for an axis of the ActiveX plot control (iPlotLibrary's axis object): it keeps its
' range, tracking, scroll range, labelling and title, and tells AxiPlotX when its Min changes. A new
' axis runs from 0 over 100 with a label increment of 1 (a plot's axis has one before it is set).
Public Class PlotAxis
    Implements iPlotAxisX

    Private minValue As Double = 0
    Private spanValue As Double = 100

    ''' <summary>Raised when Min takes a new value (AxiPlotX raises its OnXAxisMinChange/OnYAxisMinChange).</summary>
    Friend Event MinChanged As EventHandler

    Public Property Min As Double Implements iPlotAxisX.Min
        Get
            Return minValue
        End Get
        Set(ByVal value As Double)
            If value = minValue Then Return
            minValue = value
            RaiseEvent MinChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property Span As Double Implements iPlotAxisX.Span
        Get
            Return spanValue
        End Get
        Set(ByVal value As Double)
            spanValue = value
        End Set
    End Property

    Public ReadOnly Property Max As Double Implements iPlotAxisX.Max
        Get
            Return minValue + spanValue
        End Get
    End Property

    ''' <summary>The axis value at a fraction (0 to 1) of its length.</summary>
    Public Function PercentToPosition(ByVal Value As Double) As Double Implements iPlotAxisX.PercentToPosition
        Return minValue + Value * spanValue
    End Function

    Public Property TrackingEnabled As Boolean Implements iPlotAxisX.TrackingEnabled
    Public Property TrackingStyle As TxiPlotTrackingStyle Implements iPlotAxisX.TrackingStyle
    Public Property ScrollMin As Double Implements iPlotAxisX.ScrollMin
    Public Property ScrollMax As Double Implements iPlotAxisX.ScrollMax
    Public Property ScrollMinMaxEnabled As Boolean Implements iPlotAxisX.ScrollMinMaxEnabled
    Public Property Title As String = "" Implements iPlotAxisX.Title
    Public Property DesiredIncrement As Double = 1 Implements iPlotAxisX.DesiredIncrement
    Public Property DesiredStart As Double Implements iPlotAxisX.DesiredStart
    Public Property LabelSeparation As Integer Implements iPlotAxisX.LabelSeparation
    Public Property Enabled As Boolean = True Implements iPlotAxisX.Enabled
End Class
