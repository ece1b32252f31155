''' <summary>
''' What a file trigger found.
''' </summary>
<Serializable()> _
Public Class FileTriggerResultClass
End Class
