' Serializable record of one task: a string id and name, an integer order and a task type.
Namespace Communication
    <Serializable()>
    Public Class TaskItem
        Public Property Id As String
        Public Property Name As String
        Public Property Order As Integer
        Public Property TaskType As TaskClass.TaskT

    End Class
End Namespace
