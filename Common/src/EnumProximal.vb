''' <summary>
''' The pressure port values of the ventilator test settings (PressurePort list ids), in the order
''' the result presenter reads them: 0 high, 1 low, 2 airway pressure.
''' </summary>
Public Enum EnumProximal
    PROXIMAL_HIGHPRESSURE = 0
    PROXIMAL_LOWPRESSURE = 1
    PROXIMAL_AIRWAYPRESSURE = 2
End Enum
