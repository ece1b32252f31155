''' <summary>
''' Serializable job status record: identifier, numeric status, active flag and next execution date.
''' </summary>
<Serializable()> _
Public Class XJobStatusClass
    Public Property JobId As String
    Public Property Status As Integer
    Public Property Active As Boolean
    Public Property DateNextExecution As Date
End Class
