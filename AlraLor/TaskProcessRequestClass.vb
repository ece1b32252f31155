''' <summary>
''' Identifies a task process either by the numeric TaskPId or by the string TaskId, with
''' RequestByType choosing which field applies. The selector defaults to TaskPId and TaskPId
''' defaults to 0. An untouched request therefore selects by TaskPId with the value 0, while TaskId
''' stays Nothing.
''' </summary>
<Serializable()> _
Public Class TaskProcessRequestClass

#Region "Variables"

    Public Enum TaskProcessRequestByT
        TaskId
        TaskPId
    End Enum

    Private typRequestbyType As TaskProcessRequestByT = TaskProcessRequestByT.TaskPId
    Private intTaskPId As Integer
    Private strTaskId As String
#End Region

#Region "Properties"
    Public Property RequestByType As TaskProcessRequestByT
        Get
            Return typRequestbyType
        End Get
        Set(value As TaskProcessRequestByT)
            typRequestbyType = value
        End Set
    End Property

    Public Property TaskPId As Integer
        Get
            Return intTaskPId
        End Get
        Set(value As Integer)
            intTaskPId = value
        End Set
    End Property

    Public Property TaskId As String
        Get
            Return strTaskId
        End Get
        Set(value As String)
            strTaskId = value
        End Set
    End Property
#End Region

End Class
