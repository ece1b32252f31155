''' <summary>
''' What went wrong when a task ran.
''' </summary>
<Serializable()> _
Public Class OnTaskErrorClass
    Public Enum ErrorT
        NoError
    End Enum
End Class
