''' <summary>
''' Stores the server's configuration as one serializable record: run state, port, version, reported
''' operating system and server time, output limiting, SMTP mail settings, proxy and network
''' credentials, language, and logging and debugging switches. Every member is a plain field behind
''' a property with no checks, so any value, including a negative port or size, is kept as given.
''' Host, user names, passwords and the network domain are held as byte arrays. Each is returned as
''' the same array reference, so a caller that changes an array's contents changes the stored
''' setting too.
''' </summary>
<Serializable()>
<DoNotObfuscate()>
Public Class ServerSettingsClass
    ''' <summary>
    ''' Values are set explicitly from 0 to 11, so each member keeps its number even if members are
    ''' reordered; WindowsUnknown is the last.
    ''' </summary>
    Public Enum OperativeSystemT
        WindowsCE = 0
        Windows31 = 1
        WindowsNT351 = 2
        WindowsNT4 = 3
        Windows95 = 4
        Windows98 = 5
        WindowsME = 6
        Windows2000 = 7
        Windows2003 = 8
        WindowsXP = 9
        WindowsVista = 10
        WindowsUnknown = 11
    End Enum

    ''' <summary>
    ''' _ServerOn has no initializer, so a new record reports the server as off until ServerOn is
    ''' set.
    ''' </summary>
    Private _ServerOn As Boolean
    ''' <summary>
    ''' Port, Version and OSType back ServerPort, ServerVersion and OperativeSystem; their names
    ''' differ from the properties that expose them.
    ''' </summary>
    Private Port As Integer
    Private Version As String
    ''' <summary>
    ''' Taken from the local clock when the instance is built, so a fresh object reports its
    ''' creation time until ServerTime is set.
    ''' </summary>
    Private _ServerTime As Date = Now
    Private OSType As OperativeSystemT
    Private _IsCluster As Boolean
    ''' <summary>
    ''' Output limiting starts on, with a size of 3000.
    ''' </summary>
    Private _LimitOutput As Boolean = True
    Private _LimitOutputSize As Integer = 3000
    ''' <summary>
    ''' SMTPHostAdr backs the SMTPHost property and is a byte array rather than a host name string.
    ''' </summary>
    Private SMTPHostAdr As Byte()
    ''' <summary>
    ''' Port 25 is the standard SMTP port, and it is used until another is set.
    ''' </summary>
    Private _SMTPPort As Integer = 25
    ''' <summary>
    ''' This is only a flag; the user name and password fields below are stored whether or not it is
    ''' set.
    ''' </summary>
    Private SMTPUseAuth As Boolean
    Private _SMTPUsername As Byte()
    Private _SMTPPassword As Byte()
    ''' <summary>
    ''' The To, From and FromName values stay plain strings, unlike the host and the credentials.
    ''' </summary>
    Private _SMTPToEmail As String
    Private _SMTPFromEmail As String
    Private _SMTPFromName As String
    ''' <summary>
    ''' Proxy detection starts on; ProxyServer and ProxyPort start as Nothing and 0.
    ''' </summary>
    Private _AutoDetectProxy As Boolean = True
    Private _ProxyServer As String
    Private _ProxyPort As Integer
    ''' <summary>
    ''' This is only a flag; the network user, password and domain are kept whether or not it is
    ''' set.
    ''' </summary>
    Private _UseNetworkCredentials As Boolean
    ''' <summary>
    ''' NetworkUsername, NetworkPassword and NetworkDomain are three separate byte arrays, each
    ''' Nothing until set.
    ''' </summary>
    Private _NetworkUsername As Byte()
    Private _NetworkPassword As Byte()
    Private _NetworkDomain As Byte()
    Private _ServerLanguageId As Integer = 11
    ''' <summary>
    ''' Logging to file and sending server log events both start on; extended debugging starts off.
    ''' </summary>
    Private _ServerLogToFile As Boolean = True
    Private _SendServerLogEvents As Boolean = True
    Private _ExtendedDebugging As Boolean
    ''' <summary>
    ''' Exposed as AllowLocalConnectionsOnly, not under this field's name.
    ''' </summary>
    Private _OnlyLocalConnections As Boolean
    ''' <summary>
    ''' Starts False, like every Boolean here that has no initializer.
    ''' </summary>
    Private _BackupJobAdded As Boolean

    Public Property ServerOn() As Boolean
        Get
            Return _ServerOn
        End Get
        Set(ByVal Value As Boolean)
            _ServerOn = Value
        End Set
    End Property
    Public Property ServerVersion() As String
        Get
            Return Version
        End Get
        Set(ByVal Value As String)
            Version = Value
        End Set
    End Property
    Public Property OperativeSystem() As OperativeSystemT
        Get
            Return OSType
        End Get
        Set(ByVal Value As OperativeSystemT)
            OSType = Value
        End Set
    End Property
    Public Property ServerTime() As Date
        Get
            Return _ServerTime
        End Get
        Set(ByVal Value As Date)
            _ServerTime = Value
        End Set
    End Property
    Public Property LimitOutput() As Boolean
        Get
            Return _LimitOutput
        End Get
        Set(ByVal Value As Boolean)
            _LimitOutput = Value
        End Set
    End Property
    Public Property LimitOutputSize() As Integer
        Get
            Return _LimitOutputSize
        End Get
        Set(ByVal Value As Integer)
            _LimitOutputSize = Value
        End Set
    End Property
    Public Property AllowLocalConnectionsOnly() As Boolean
        Get
            Return _OnlyLocalConnections
        End Get
        Set(ByVal Value As Boolean)
            _OnlyLocalConnections = Value
        End Set
    End Property

    Public Property IsCluster() As Boolean
        Get
            Return _IsCluster
        End Get
        Set(ByVal Value As Boolean)
            _IsCluster = Value
        End Set
    End Property
    Public Property ServerPort() As Integer
        Get
            Return Port
        End Get
        Set(ByVal Value As Integer)
            Port = Value
        End Set
    End Property
    Public Property SMTPHost() As Byte()
        Get
            Return SMTPHostAdr
        End Get
        Set(ByVal Value As Byte())
            SMTPHostAdr = Value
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
            Return SMTPUseAuth
        End Get
        Set(ByVal Value As Boolean)
            SMTPUseAuth = Value
        End Set
    End Property
    ''' <summary>
    ''' Like SMTPPassWord, the value is bytes; this class does no encoding or decoding of it.
    ''' </summary>
    Public Property SMTPUserName() As Byte()
        Get
            Return _SMTPUsername
        End Get
        Set(ByVal Value As Byte())
            _SMTPUsername = Value
        End Set
    End Property
    Public Property SMTPPassWord() As Byte()
        Get
            Return _SMTPPassword
        End Get
        Set(ByVal Value As Byte())
            _SMTPPassword = Value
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
    Public Property SMTPFromEmail() As String
        Get
            Return _SMTPFromEmail
        End Get
        Set(ByVal Value As String)
            _SMTPFromEmail = Value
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
    Public Property ServerLanguageId() As Integer
        Get
            Return _ServerLanguageId
        End Get
        Set(ByVal Value As Integer)
            _ServerLanguageId = Value
        End Set
    End Property
    Public Property ServerLogToFile() As Boolean
        Get
            Return _ServerLogToFile
        End Get
        Set(ByVal Value As Boolean)
            _ServerLogToFile = Value
        End Set
    End Property
    Public Property AutoDetectProxy() As Boolean
        Get
            Return _AutoDetectProxy
        End Get
        Set(ByVal Value As Boolean)
            _AutoDetectProxy = Value
        End Set
    End Property
    Public Property ProxyServer() As String
        Get
            Return _ProxyServer
        End Get
        Set(ByVal Value As String)
            _ProxyServer = Value
        End Set
    End Property
    Public Property ProxyPort() As Integer
        Get
            Return _ProxyPort
        End Get
        Set(ByVal Value As Integer)
            _ProxyPort = Value
        End Set
    End Property
    Public Property UseNetworkCredentials() As Boolean
        Get
            Return _UseNetworkCredentials
        End Get
        Set(ByVal Value As Boolean)
            _UseNetworkCredentials = Value
        End Set
    End Property
    Public Property NetworkUsername() As Byte()
        Get
            Return _NetworkUsername
        End Get
        Set(ByVal Value As Byte())
            _NetworkUsername = Value
        End Set
    End Property
    Public Property NetworkPassword() As Byte()
        Get
            Return _NetworkPassword
        End Get
        Set(ByVal Value As Byte())
            _NetworkPassword = Value
        End Set
    End Property
    Public Property NetworkDomain() As Byte()
        Get
            Return _NetworkDomain
        End Get
        Set(ByVal Value As Byte())
            _NetworkDomain = Value
        End Set
    End Property
    Public Property SendServerLogEvents() As Boolean
        Get
            Return _SendServerLogEvents
        End Get
        Set(ByVal Value As Boolean)
            _SendServerLogEvents = Value
        End Set
    End Property
    Public Property ExtendedDebugging() As Boolean
        Get
            Return _ExtendedDebugging
        End Get
        Set(ByVal Value As Boolean)
            _ExtendedDebugging = Value
        End Set
    End Property
    Public Property BackupJobAdded() As Boolean
        Get
            Return _BackupJobAdded
        End Get
        Set(ByVal Value As Boolean)
            _BackupJobAdded = Value
        End Set
    End Property
End Class
