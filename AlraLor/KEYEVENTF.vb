''' <summary>
''' Single-bit key event flags, so several can be combined with Or.
''' </summary>
<Flags()> _
Public Enum KEYEVENTF
    EXTENDEDKEY = &H1
    KEYUP = &H2
    UNICODE = &H4
    SCANCODE = &H8
End Enum
