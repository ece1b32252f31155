''' <summary>
''' Wraps a TriggerResultClass with a fresh GUID, a creation timestamp and a Done flag.
''' </summary>
<Serializable()> _
Public Class TriggerResultCloneClass
    Public Id As String = Guid.NewGuid().ToString()
    Public Result As TriggerResultClass = Nothing
    Public LastRun As Date = Now
    Public Done As Boolean = False
End Class
