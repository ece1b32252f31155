''' <summary>
''' Declares a serializable class with no members or behaviour.
''' </summary>
<Serializable()> _
Public Class TimeChangedTriggerResultClass

End Class
