''' <summary>
''' Mirrors the Win32 WINDOWPLACEMENT layout field for field for interop calls.
''' </summary>
Public Structure WINDOWPLACEMENT
    Public Length As Int32
    Public flags As Int32
    Public showCmd As Int32
    Public ptMinPosition As POINT32
    Public ptMaxPosition As POINT32
    Public rcNormalPosition As RECT
End Structure
