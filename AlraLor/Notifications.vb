''' <summary>
''' The ids of the notifications a task sends.
''' </summary>
<Serializable()> _
Public Class Notifications
    Inherits List(Of String)
End Class
