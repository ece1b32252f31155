''' <summary>
''' Serializable holder for one RunningAs string, initialised to empty rather than Nothing.
''' </summary>
<Serializable()> _
Public Class AlraLorServiceInfoClass
    Public Property RunningAs() As String = String.Empty
End Class
