''' <summary>
''' Requests the job list through a connection id and a credential id; both start Nothing.
''' </summary>
<Serializable()> _
Public Class TaskSQLJobsGetClass
    Private strConnectionId As String
    Private strCredentialId As String

    Property ConnectionId As String
        Get
            Return strConnectionId
        End Get
        Set(value As String)
            strConnectionId = value
        End Set
    End Property

    Property CredentialId As String
        Get
            Return strCredentialId
        End Get
        Set(value As String)
            strCredentialId = value
        End Set
    End Property
End Class
