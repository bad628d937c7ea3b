''' <summary>
''' The VT305 numeric value filter mode the test guide compares the device's mode with: 0, no
''' filtering, the one the filter dialog asks for and under which its "do not show again" choice
''' is kept.
''' </summary>
Public Enum FilterModee
    INTELLIGENT = 0
End Enum
