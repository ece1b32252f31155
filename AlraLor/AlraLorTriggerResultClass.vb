''' <summary>
''' Serializable holder whose only content is a job identifier string.
''' </summary>
<Serializable()> _
Public Class AlraLorTriggerResultClass

    Public Property JobId As String

End Class
