''' <summary>
''' Sent to a client which wants to access Task Execution History.
''' </summary>
<Serializable()> Public Class LogTaskOutputClass
    Public Property ExecutionId As Guid
    ''' <summary>
    ''' Either text is Nothing if the sender leaves it unset.
    ''' </summary>
    Public Property StandardOutput As String
    Public Property StandardError As String
End Class
