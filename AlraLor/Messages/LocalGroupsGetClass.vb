' Request holding a filter string for local groups, set to * until a caller changes it.
Imports AlraLor.Communication
Namespace Messages
Public Class LocalGroupsGetClass

    Private strFilter As String = "*"
    Property Filter() As String
        Get
            Return Me.strFilter
        End Get
        Set(ByVal value As String)
            Me.strFilter = value
        End Set
    End Property

End Class
End Namespace
