''' <summary>
''' Requests the parameters of one stored procedure, named by StoredProcedureName, through a
''' connection id and a credential id. All three strings start Nothing until assigned.
''' </summary>
<Serializable()> _
Public Class TaskSQLParametersGetClass
    Private strConnectionId As String
    Private strCredentialId As String
    Private strStoredProcedureName As String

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

    Property StoredProcedureName As String
        Get
            Return strStoredProcedureName
        End Get
        Set(value As String)
            strStoredProcedureName = value
        End Set
    End Property
End Class
