''' <summary>
''' Serializable result of a rename, keeping source and destination names in two separate lists.
''' </summary>
<Serializable()> Public Class TaskRenameFilesResultClass
    Private lstRenamedFilesSource As New List(Of String)

    ''' <summary>
    ''' Computed from the source list on each read, so it follows whatever list RenamedFilesSource
    ''' was last set to. It is not checked against the destination list.
    ''' </summary>
    ReadOnly Property NoRenamed() As Integer
        Get
            Return lstRenamedFilesSource.Count
        End Get
    End Property

    Public Property RenamedFilesSource() As List(Of String)
        Get
            Return lstRenamedFilesSource
        End Get
        Set(value As List(Of String))
            lstRenamedFilesSource = value
        End Set
    End Property

    Private lstRenamedFilesDestination As New List(Of String)
    Property RenamedFilesDestination() As List(Of String)
        Get
            Return lstRenamedFilesDestination
        End Get
        Set(value As List(Of String))
            lstRenamedFilesDestination = value
        End Set
    End Property

End Class
