Namespace Objects
    ''' <summary>
    ''' A job as the job list gets it from the server.
    ''' </summary>
    <Serializable()>
    Public Class JobItem
    End Class
End Namespace
