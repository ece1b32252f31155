''' <summary>
''' Information about one execution of a task.
''' </summary>
<Serializable()> _
Public Class ExecutionContextClass
End Class
