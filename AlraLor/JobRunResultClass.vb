''' <summary>
''' Answer of the web service when a job is run.
''' </summary>
<Serializable()> _
Public Class JobRunResultClass
End Class
