''' <summary>
''' Records the running state and last outcome of one task: a Status that starts as Waiting,
''' standard output and error captured as byte arrays, exit code, execution time, a 64-bit execute
''' count, a result text and the times of the last execution and exit. The defaults describe a task
''' that has not run: Active is True, Result reads "Not run yet" and both dates are
''' DateTime.MinValue. CloneType returns a MemberwiseClone typed as TaskStatsClass; it is shallow,
''' so the copy shares the output and error byte arrays, and changing their contents in place shows
''' in both while assigning new arrays does not.
''' </summary>
<Serializable()> _
Public Class TaskStatsClass
    Enum TaskStatusT
        Running
        Waiting
    End Enum

    Public Status As TaskStatsClass.TaskStatusT = TaskStatusT.Waiting
    Private _JobId As String
    Private _TaskId As String
    Private _Active As Boolean = True
    Private _StandardOutput As Byte()
    Private _StandardError As Byte()
    Private _ExitCode As Integer
    Private _ExecutionTime As Double
    Private _NoExecutes As Int64
    Private _Result As String = "Not run yet"
    Private _DateLastExited As DateTime = DateTime.MinValue
    Private _DateLastExecution As DateTime = DateTime.MinValue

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

    Public Property StandardOutput() As Byte()
        Get
            Return _StandardOutput
        End Get
        Set(ByVal Value As Byte())
            _StandardOutput = Value
        End Set
    End Property

    Public Property StandardError() As Byte()
        Get
            Return _StandardError
        End Get
        Set(ByVal Value As Byte())
            _StandardError = Value
        End Set
    End Property

    Public Property ExitCode() As Integer
        Get
            Return _ExitCode
        End Get
        Set(ByVal Value As Integer)
            _ExitCode = Value
        End Set
    End Property

    Public Property ExecutionTime() As Double
        Get
            Return _ExecutionTime
        End Get
        Set(ByVal Value As Double)
            _ExecutionTime = Value
        End Set
    End Property

    Public Property NoExecutes() As Int64
        Get
            Return _NoExecutes
        End Get
        Set(ByVal Value As Int64)
            _NoExecutes = Value
        End Set
    End Property

    Public Property Result() As String
        Get
            Return _Result
        End Get
        Set(ByVal Value As String)
            _Result = Value
        End Set
    End Property

    Public Property DateLastExited() As DateTime
        Get
            Return _DateLastExited
        End Get
        Set(ByVal Value As DateTime)
            _DateLastExited = Value

        End Set
    End Property

    Public Property DateLastExecution() As DateTime
        Get
            Return _DateLastExecution
        End Get
        Set(ByVal Value As DateTime)

            _DateLastExecution = Value
        End Set
    End Property

    Public Function CloneType() As TaskStatsClass
        Return Me.MemberwiseClone
    End Function
End Class
