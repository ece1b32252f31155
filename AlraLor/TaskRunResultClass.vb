''' <summary>
''' Holds the outcome of running a task: an exit code plus the raw standard output and standard
''' error bytes, which this class stores without decoding.
''' </summary>
<Serializable()> _
Public Class TaskRunResultClass

    Private intExitCode As Integer
    ''' <summary>
    ''' Despite the str prefix, these fields hold byte arrays that stay Nothing until set.
    ''' </summary>
    Private strOutput As Byte()
    Private strError As Byte()

    Public Property ExitCode() As Integer
        Get
            Return intExitCode
        End Get
        Set(value As Integer)
            intExitCode = value
        End Set
    End Property

    Public Property StandardOutput() As Byte()
        Get
            Return strOutput
        End Get
        Set(value As Byte())
            strOutput = value
        End Set
    End Property

    Public Property StandardError() As Byte()
        Get
            Return strError
        End Get
        Set(value As Byte())
            strError = value
        End Set
    End Property

End Class
