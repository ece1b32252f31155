''' <summary>
''' Holds an exit code, captured standard output and error text, and a result string.
''' </summary>
<Serializable()> _
Public Class TaskResultClass
    Public Property ExitCode() As Integer
    Public Property STDOut() As String
    Public Property STDError() As String
    Public Property Result() As String
End Class
