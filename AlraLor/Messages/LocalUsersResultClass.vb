' Reply holding a success flag, an error string and a list of user names.
Namespace Messages
Public Class LocalUsersResultClass

    Private strErrorString As String
    Public Property ErrorString() As String
        Get
            Return Me.strErrorString
        End Get
        Set(ByVal value As String)
            Me.strErrorString = value
        End Set
    End Property

    Private bolSuccess As Boolean
    Public Property Success() As Boolean
        Get
            Return Me.bolSuccess
        End Get
        Set(ByVal value As Boolean)
            Me.bolSuccess = value
        End Set
    End Property

    ''' <summary>
    ''' The list exists from construction, so a reply with no users has zero items rather than
    ''' Nothing unless the setter is given Nothing. ErrorString starts as Nothing.
    ''' </summary>
    Private lstUsers As New List(Of String)
    Public Property Users() As List(Of String)
        Get
            Return Me.lstUsers
        End Get
        Set(ByVal value As List(Of String))
            Me.lstUsers = value
        End Set
    End Property

End Class
End Namespace
