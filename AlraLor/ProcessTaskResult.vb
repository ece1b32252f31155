''' <summary>
''' Serializable result of running a task: a success flag, captured output and error text, and an
''' exit code.
''' </summary>
<Serializable()> Public Class ProcessTaskResult
    Private bolSuccess As Boolean
    Private strOutputString As String
    Private strErrorString As String
    ''' <summary>
    ''' A fresh result has Success False, ExitCode 0 and Nothing for both texts. Success and
    ''' ExitCode are stored independently, and neither is derived from the other.
    ''' </summary>
    Private intExitCode As Integer = 0

    ''' <summary>
    ''' Gets success
    ''' </summary>
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(ByVal value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Public Property OutputString() As String
        Get
            Return strOutputString
        End Get
        Set(ByVal value As String)
            strOutputString = value
        End Set
    End Property

    Public Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(ByVal value As String)
            strErrorString = value
        End Set
    End Property

    Public Property ExitCode() As Integer
        Get
            Return intExitCode
        End Get
        Set(ByVal value As Integer)
            intExitCode = value
        End Set
    End Property
End Class
