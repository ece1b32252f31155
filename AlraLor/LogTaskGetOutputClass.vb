''' <summary>
''' Sent to a client which wants to access Task Output.
''' </summary>
<Serializable()> Public Class LogTaskGetOutputClass
   ''' <summary>
   ''' Pairs a Guid execution id with a String task id.
   ''' </summary>
   Public Property ExecutionId As Guid
   Public Property TaskId As String
End Class
