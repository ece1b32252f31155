''' <summary>
''' A list of TaskClass items that can also be indexed by task Id; CloneType builds a new list from
''' each task's own CloneType result.
''' </summary>
<Serializable()> _
Public Class Tasks
    Inherits List(Of TaskClass)

#Region "Indexing"
    Default Public Property Key(ByVal Id As String) As TaskClass
        Get
            ' A linear search that returns the first task whose Id matches, or Nothing when none
            ' does.
            For i As Integer = 0 To Count - 1
                If Id = Item(i).Id Then
                    Return Item(i)
                End If
            Next
            Return Nothing
        End Get
        Set(ByVal value As TaskClass)
            For i As Integer = 0 To Count - 1
                If Id = Item(i).Id Then
                    Item(i) = value
                    Return
                End If
            Next
            ' Assigning to an Id that no task has throws rather than adding the task.
            Throw New NullReferenceException
        End Set
    End Property
#End Region

#Region "Functions"

    Public Function CloneType() As Tasks
        Dim Ret As New Tasks
        For Each Task As TaskClass In Me
            Ret.Add(Task.CloneType)
        Next
        Return Ret
    End Function

#End Region

End Class
