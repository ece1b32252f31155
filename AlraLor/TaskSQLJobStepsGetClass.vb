''' <summary>
''' Requests the steps of one job, named by JobName, through a connection id and a credential id.
''' All three strings start Nothing, and the class is marked Serializable so it can be
''' binary-serialized.
''' </summary>
<Serializable()> _
Public Class TaskSQLJobStepsGetClass
    Private strConnectionId As String
    Private strCredentialId As String
    Private strJobName As String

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

    Property JobName As String
        Get
            Return strJobName
        End Get
        Set(value As String)
            strJobName = value
        End Set
    End Property
End Class
