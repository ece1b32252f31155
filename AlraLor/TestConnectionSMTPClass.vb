''' <summary>
''' Serializable sender and recipient addresses, held as plain strings that start as Nothing and are
''' not checked for format here; TestConnectionClass holds one in its SMTP property.
''' </summary>
<Serializable()> Public Class TestConnectionSMTPClass

#Region "Variables - Public"
    Private strFromEmail As String
    Private strToEmail As String

#End Region 'Variables - Public

#Region "Properties - Public"

    Public Property FromEmail() As String
        Get
            Return strFromEmail
        End Get
        Set(ByVal value As String)
            strFromEmail = value
        End Set
    End Property

    Public Property ToEmail() As String
        Get
            Return strToEmail
        End Get
        Set(ByVal value As String)
            strToEmail = value
        End Set
    End Property
#End Region 'Properties - Public


End Class
