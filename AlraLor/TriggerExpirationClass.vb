''' <summary>
''' Links a trigger id and a job id to one expire action.
''' </summary>
<Serializable()> _
Public Class TriggerExpirationClass
    Public TriggerId As String
    Public JobId As String
    Public ExpireActionType As TriggerClass.ExpireActionT
End Class
