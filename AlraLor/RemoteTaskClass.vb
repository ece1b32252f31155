''' <summary>
''' Pairs a request holding one TaskClass with a result holding an exit code, standard output and
''' standard error text.
''' </summary>
Public Class RemoteTaskClass
    Public Property Task() As TaskClass
End Class

Public Class RemoteTaskResultClass
    Public Property ExitCode() As Integer
    Public Property StandardOutput() As String
    Public Property StandardError() As String
End Class
