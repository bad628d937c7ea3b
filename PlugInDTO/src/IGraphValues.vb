''' <summary>
''' Contract exposing one typed object per graph quantity: flow, volume, airway, low and high
''' pressure, oxygen and a counter.
''' </summary>
Public Interface IGraphValues

    Property FLow() As GraphValuesFlow
    Property Volume() As GraphValuesVolume
    Property AirwayPressure() As GraphValuesAirwayPressure
    Property LowPressure() As GraphValuesLowPressure
    Property HighPressure() As GraphValuesHighPressure
    Property Oxygen() As GraphValuesOxygen
    Property Counter() As GraphValuesCounter

End Interface
