''' <summary>
''' Pairs a job id and a trigger id with an integer count in a serializable data holder. Nothing
''' here increments, resets or validates the count, so callers must keep it current.
''' </summary>
<Serializable> Public Class TriggerFireCountClass
    Private strJobId As String
    Private strTriggerId As String
    Private intCount As Integer

    Public Property JobId As String
        Get
            Return strJobId
        End Get
        Set(value As String)
            strJobId = value
        End Set
    End Property

    Public Property TriggerId As String
        Get
            Return strTriggerId
        End Get
        Set(value As String)
            strTriggerId = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at 0 and changes only when a caller assigns it through this setter.
    ''' </summary>
    Public Property Count As Integer
        Get
            Return intCount
        End Get
        Set(value As Integer)
            intCount = value
        End Set
    End Property
End Class
