' Serializable request and result pair for changing a trigger's status: the request names a job, a
' trigger and the new state, and the result reports success, status and error text.
Namespace Messages
<Serializable()> Public Class TriggerChangeStatusClass
    Public Property JobId As String
    Public Property TriggerId As String
    Public Property NewStatus As Boolean
End Class

<Serializable()> Public Class TriggerChangeStatusResultClass
    Public Property Success As Boolean
    Public Property Status As Boolean
    Public Property ErrorString As String
End Class
End Namespace
