''' <summary>
''' Request that sets UAC on or off through Enable.
''' </summary>
Public Class ToggleUACRequestClass
    Public Property Enable() As Boolean
End Class

''' <summary>
''' Returns success, the resulting Enabled state and error text.
''' </summary>
Public Class ToggleUACResponseClass
    Public Property Success As Boolean
    Public Property Enabled As Boolean
    Public Property ErrorString As String
End Class

Public Class UACStatusResponseClass
    Public Property Success As Boolean
    Public Property Enabled As Boolean
    Public Property ErrorString As String
End Class
