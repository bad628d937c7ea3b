''' <summary>
''' The pressure port values (EnumProximal) as the test guide screen names them.
''' </summary>
Public Enum CommonPressure
    Highpressure = EnumProximal.PROXIMAL_HIGHPRESSURE
    Lowpressure = EnumProximal.PROXIMAL_LOWPRESSURE
    AirwayPressure = EnumProximal.PROXIMAL_AIRWAYPRESSURE
End Enum
