' Reply holding a success flag, an error string and a list of group names.
Namespace Messages
Public Class LocalGroupsResultClass

    Private strErrorString As String
    Property ErrorString() As String
        Get
            Return Me.strErrorString
        End Get
        Set(ByVal value As String)
            Me.strErrorString = value
        End Set
    End Property

    Private bolSuccess As Boolean
    Property Success() As Boolean
        Get
            Return Me.bolSuccess
        End Get
        Set(ByVal value As Boolean)
            Me.bolSuccess = value
        End Set
    End Property

    ''' <summary>
    ''' The list exists from construction, so a reply with no groups has zero items rather than
    ''' Nothing unless the setter is given Nothing. ErrorString starts as Nothing.
    ''' </summary>
    Private lstGroups As New List(Of String)
    Property Groups() As List(Of String)
        Get
            Return Me.lstGroups
        End Get
        Set(ByVal value As List(Of String))
            Me.lstGroups = value
        End Set
    End Property

End Class
End Namespace
