''' <summary>
''' Pairs a job identifier with a task identifier as serializable strings.
''' </summary>
<Serializable()> _
Public Class TaskRunClass
    Public Property JobId() As String
    Public Property TaskId() As String
End Class
