''' <summary>
''' Thread priorities as SetThreadPri hands them to the Windows SetThreadPriority call.
''' </summary>
Public Enum Priority
    idle = -15
End Enum
