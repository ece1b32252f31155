' Message that locates one flow to delete through three ids, for the job, the task and the flow,
' each a string that starts empty.
Namespace Messages
Public Class TaskFlowDeleteClass
    Private strJobId As String = String.Empty
    Private strTaskId As String = String.Empty
    ''' <summary>
    ''' Holds a flow id; FlowClass ids are GUID strings unless overwritten.
    ''' </summary>
    Private strTaskFlowId As String = String.Empty

    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal value As String)
            strJobId = value
        End Set
    End Property

    Public Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(ByVal value As String)
            strTaskId = value
        End Set
    End Property

    Public Property TaskFlowId() As String
        Get
            Return strTaskFlowId
        End Get
        Set(ByVal value As String)
            strTaskFlowId = value
        End Set
    End Property
End Class
End Namespace
