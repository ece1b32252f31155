''' <summary>
''' Comparison operators, numbered zero to four, choosing how two values compare.
''' </summary>
Public Enum PFConditionType
    Greater = 0
    GreaterOrEqual = 1
    Less = 2
    LessOrEqual = 3
    Equal = 4
End Enum
