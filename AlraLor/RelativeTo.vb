''' <summary>
''' Selects whether a position is taken relative to the screen or a window.
''' </summary>
Public Enum RelativeTo
    Screen = 0
    Window = 1
End Enum
