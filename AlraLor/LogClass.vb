''' <summary>
''' One entry of the general log.
''' </summary>
<Serializable()> _
Public Class LogClass
    Public Enum EventT
        Info
    End Enum
End Class
