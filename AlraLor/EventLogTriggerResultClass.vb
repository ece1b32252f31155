''' <summary>
''' What an event log trigger found.
''' </summary>
<Serializable()> _
Public Class EventLogTriggerResultClass
End Class
