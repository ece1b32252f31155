''' <summary>
''' Sent to a client which wants to access Task History.
''' </summary>
<Serializable()> Public Class LogTaskHistoryClass
    Public Property TaskId As Guid
    Public Property Started As DateTime
    Public Property ExitCode As Integer
    Public Property ExecutionTime As Double
    Public Property ExecutionId As Guid
    ''' <summary>
    ''' Only flags travel here; the output text itself is carried by LogTaskOutputClass.
    ''' </summary>
    Public Property HasStandardOutput As Boolean
    Public Property HasStandardError As Boolean
End Class
