''' <summary>
''' Holds one snapshot of live graph data: separate Double arrays for flow, volume, airway, low,
''' high and barometric pressure and oxygen, each created with 14 slots (indexes 0 to 13), plus a
''' Counter value. Each array property returns and replaces the array reference itself.
''' </summary>
Public Class GraphParameters


    ''' <summary> 
    ''' stores the live data flow values 
    ''' </summary>
    ''' <remarks></remarks>
    Private dFlow() As Double = New Double(13) {}

    ''' <summary>
    ''' stores the live data Volume values
    ''' </summary>
    ''' <remarks></remarks>
    Private dVolume() As Double = New Double(13) {}

    ''' <summary>
    ''' stores the live data Airway Pressure values
    ''' </summary>
    ''' <remarks></remarks>
    Private dAirwayPressure() As Double = New Double(13) {}
    ''' <summary>
    ''' These four buffers share the 14-slot default size of the buffers above, so index 13 is the
    ''' last valid slot until a setter replaces the array.
    ''' </summary>
    Private dLowPressure() As Double = New Double(13) {}
    Private dHighPressure() As Double = New Double(13) {}
    Private dBarametricPress() As Double = New Double(13) {}
    Private dOxygen() As Double = New Double(13) {}
    Private dCounter As Double

    Public Property Flow() As Double()
        Get
            Return dFlow
        End Get
        Set(ByVal value As Double())
            ' Stores the caller's array as is, without copying or checking its length, so later
            ' writes by the caller change what Flow returns; the same holds for every array setter
            ' here.
            dFlow = value
        End Set
    End Property

    Public Property Volume() As Double()
        Get
            Return dVolume
        End Get
        Set(ByVal value As Double())
            dVolume = value
        End Set


    End Property


    Public Property AirwayPressure() As Double()
        Get
            Return dAirwayPressure
        End Get
        Set(ByVal value As Double())
            dAirwayPressure = value
        End Set
    End Property


    Public Property LowPressure() As Double()
        Get
            Return dLowPressure
        End Get
        Set(ByVal value As Double())
            dLowPressure = value
        End Set
    End Property


    Public Property HighPressure() As Double()
        Get
            Return dHighPressure
        End Get
        Set(ByVal value As Double())
            dHighPressure = value
        End Set
    End Property


    Public Property BarametricPress() As Double()
        Get
            Return dBarametricPress
        End Get
        Set(ByVal value As Double())
            dBarametricPress = value
        End Set
    End Property


    Public Property Oxygen() As Double()
        Get
            Return dOxygen
        End Get
        Set(ByVal value As Double())
            dOxygen = value
        End Set
    End Property


    ''' <summary>
    ''' A plain Double kept beside the arrays, with no link to their contents or length.
    ''' </summary>
    Public Property Counter() As Double
        Get
            Return dCounter
        End Get
        Set(ByVal value As Double)
            dCounter = value
        End Set
    End Property

End Class
