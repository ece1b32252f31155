' Message naming, by its Id string, the exit code collection to delete.
Namespace Messages
Public Class ExitCodeCollectionDeleteClass
    Private strId As String

    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property

End Class
End Namespace
