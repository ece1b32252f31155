''' <summary>
''' Serializable record of a job identifier with started and completed flags; Clone copies each
''' field into a new instance, and CloneType casts that copy back to this type.
''' </summary>
<Serializable()> _
Public Class AlraLorEventClass
    Implements System.ICloneable

    Public Sub New()
        ' JobId starts as an empty string rather than Nothing.
        JobId = ""
    End Sub

    Public Property JobId As String
    Public Property WhenStarted As Boolean
    Public Property WhenCompleted As Boolean

    Public Function CloneType() As AlraLorEventClass
        Return DirectCast(Clone, AlraLorEventClass)
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim xce As New AlraLorEventClass
        xce.JobId = JobId
        xce.WhenStarted = WhenStarted
        xce.WhenCompleted = WhenCompleted

        Return xce
    End Function

End Class
