''' <summary>
''' Holds SMTP server settings together with sender and recipient fields for a test message: host,
''' port, an authentication flag with user name and password, sender address and display name, and
''' recipient address. Only the port has a default, 25; the flag starts False and every string
''' starts as Nothing. The class has no behaviour and no Clone, so it is only filled, read and
''' serialized.
''' </summary>
<Serializable()> _
Public Class TestEmailClass
    Private _SMTPHost As String
    Private _SMTPPort As Integer = 25
    Private _SMTPUseAuthentication As Boolean
    Private _SMTPUserName As String
    Private _SMTPPassWord As String
    Private _SMTPFromEmail As String
    Private _SMTPToEmail As String
    Private _SMTPFromName As String

    Public Property SMTPHost() As String
        Get
            Return _SMTPHost
        End Get
        Set(ByVal Value As String)
            _SMTPHost = Value
        End Set
    End Property

    Public Property SMTPPort() As Integer
        Get
            Return _SMTPPort
        End Get
        Set(ByVal Value As Integer)
            _SMTPPort = Value
        End Set
    End Property

    Public Property SMTPUseAuthentication() As Boolean
        Get
            Return _SMTPUseAuthentication
        End Get
        Set(ByVal Value As Boolean)
            _SMTPUseAuthentication = Value
        End Set
    End Property

    Public Property SMTPUserName() As String
        Get
            Return _SMTPUserName
        End Get
        Set(ByVal Value As String)
            _SMTPUserName = Value
        End Set
    End Property

    Public Property SMTPPassWord() As String
        Get
            Return _SMTPPassWord
        End Get
        Set(ByVal Value As String)
            _SMTPPassWord = Value
        End Set
    End Property

    Public Property SMTPFromEmail() As String
        Get
            Return _SMTPFromEmail
        End Get
        Set(ByVal Value As String)
            _SMTPFromEmail = Value
        End Set
    End Property

    Public Property SMTPToEmail() As String
        Get
            Return _SMTPToEmail
        End Get
        Set(ByVal Value As String)
            _SMTPToEmail = Value
        End Set
    End Property

    Public Property SMTPFromName() As String
        Get
            Return _SMTPFromName
        End Get
        Set(ByVal Value As String)
            _SMTPFromName = Value
        End Set
    End Property


End Class
