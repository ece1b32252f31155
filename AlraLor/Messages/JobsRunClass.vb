' Request holding a list of job ids, which starts empty, and a CheckConditions flag that is False
' unless set. It holds data only.
Namespace Messages
Public Class JobsRunClass

    Private lstJobIds As New List(Of String)
    Property JobIds() As List(Of String)
        Get
            Return Me.lstJobIds
        End Get
        Set(ByVal value As List(Of String))
            Me.lstJobIds = value
        End Set
    End Property

    Private bolCheckConditions As Boolean
    Property CheckConditions() As Boolean
        Get
            Return Me.bolCheckConditions
        End Get
        Set(ByVal value As Boolean)
            Me.bolCheckConditions = value
        End Set
    End Property

End Class
End Namespace
