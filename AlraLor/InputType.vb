''' <summary>
''' Kinds of input source, numbered from zero: mouse, keyboard, hardware.
''' </summary>
Public Enum InputType
    Mouse = 0
    Keyboard = 1
    Hardware = 2
End Enum
