''' <summary>
''' Holds a job id, a task id and an Active flag as a serializable record with no behaviour. The ids
''' start as Nothing and Active as False, and unlike the task settings classes it has no Clone.
''' </summary>
<Serializable()> _
Public Class TaskStateClass
    Private _JobId As String
    Private _TaskId As String
    Private _Active As Boolean

    Public Property JobId() As String
        Get
            Return _JobId
        End Get
        Set(ByVal Value As String)
            _JobId = Value
        End Set
    End Property

    Public Property TaskId() As String
        Get
            Return _TaskId
        End Get
        Set(ByVal Value As String)
            _TaskId = Value
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return _Active
        End Get
        Set(ByVal Value As Boolean)
            _Active = Value
        End Set
    End Property
End Class
