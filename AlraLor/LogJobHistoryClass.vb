''' <summary>
''' Sent to a client which wants to access Job History.
''' </summary>
<Serializable()> Public Class LogJobHistoryClass
   ''' <summary>
   ''' The time when this log job history started.
   ''' </summary>
   Public Property Started As DateTime
   ''' <summary>
   ''' The job exitcode.
   ''' </summary>
   Public Property ExitCode As Integer
   ''' <summary>
   ''' The job execution time.
   ''' </summary>
   Public Property ExecutionTime As Double
   ''' <summary>
   ''' The unique identifer of the job instance.
   ''' </summary>
   Public Property ExecutionId As Guid
End Class
