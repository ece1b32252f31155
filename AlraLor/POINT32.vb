''' <summary>
''' A Win32 POINT: two 32-bit coordinates.
''' </summary>
Public Structure POINT32
    Public x As Int32
    Public y As Int32
End Structure
