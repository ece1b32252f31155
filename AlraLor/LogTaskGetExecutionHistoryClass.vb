''' <summary>
''' Sent to a client which wants to access Task Execution History.
''' </summary>
<Serializable()> Public Class LogTaskGetExecutionHistoryClass
   ''' <summary>
   ''' Unset members are Guid.Empty and 0.
   ''' </summary>
   Public Property ExecutionId As Guid
   Public Property TaskPId As Long
End Class
