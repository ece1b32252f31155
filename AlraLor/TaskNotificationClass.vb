''' <summary>
''' Wraps a TaskClass so notifications can be copied deeply and sorted by task name.
''' </summary>
Public Class TaskNotificationClass
    Implements ICloneable, IComparable(Of TaskNotificationClass)
    Public Property Task() As TaskClass = New TaskClass

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim job As TaskNotificationClass = MemberwiseClone()
        ' Replaces the shared Task reference with its own copy, so changes to the clone's task
        ' leave the original untouched.
        job.Task = Task.CloneType()
        Return job
    End Function

    Public Function CloneType() As TaskNotificationClass
        Return Clone()
    End Function

    Public Function CompareTo(ByVal other As TaskNotificationClass) As Integer Implements IComparable(Of TaskNotificationClass).CompareTo
        ' Uses culture-sensitive String.CompareTo; a Nothing name on this side throws, while a
        ' Nothing name on other sorts other first.
        Return Task.Name.CompareTo(other.Task.Name)
    End Function
End Class
