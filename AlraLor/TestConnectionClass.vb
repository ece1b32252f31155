''' <summary>
''' Serializable request to test a connection. It holds the connection to try, a credential string
''' that starts empty, and SMTP sender and recipient details that stay Nothing until set. Binary
''' serialization needs ConnectionClass to be serializable too; TestConnectionSMTPClass already is.
''' </summary>
<Serializable()> Public Class TestConnectionClass

#Region "Variables - Public"
    Private typConnection As ConnectionClass
    Private strCredential As String = String.Empty
    Private typSMTP As TestConnectionSMTPClass
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property Connection() As ConnectionClass
        Get
            Return typConnection
        End Get
        Set(ByVal value As ConnectionClass)
            typConnection = value
        End Set
    End Property
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property
    Public Property SMTP() As TestConnectionSMTPClass
        Get
            Return typSMTP
        End Get
        Set(ByVal value As TestConnectionSMTPClass)
            typSMTP = value
        End Set
    End Property
#End Region 'Properties - Public

End Class
