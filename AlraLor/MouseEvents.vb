''' <summary>
''' Mouse actions, from a whole click to a separate press or release.
''' </summary>
Public Enum MouseEvents
    Click = 0
    DoubleClick = 1
    ButtonDown = 2
    ButtonUp = 3
End Enum
