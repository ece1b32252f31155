''' <summary>
''' Wraps a single trial end time in a serializable object.
''' </summary>
<Serializable()> _
Public Class TrialExtensionClass
    Public TrialEndTime As Date
End Class
