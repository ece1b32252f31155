''' <summary>
''' Holds the server's activation flag, version text, IP, port and five folder paths as plain
''' properties that store whatever is assigned, with no validation. Only the settings folder gets a
''' value at construction, taken from the application domain's base directory. Every other string
''' starts as Nothing, Port as 0 and IsActivated as False until a caller sets them. Unlike the two
''' Serializable holders beside it, this class has no Serializable attribute.
''' </summary>
Public Class ServerVariableInfoClass
    Private bolIsActivated As Boolean
    Private strVersion As String
    Private strIP As String
    Private intPort As Integer
    Private strServerSettingsFolder As String
    Private strLogFolder As String
    Private strBackupFolder As String
    Private strOutputCacheFolder As String
    Private strTempFolder As String

    Public Sub New()
        ' The path is built by plain string concatenation rather than path combining, so the text
        ' \settings is appended directly to whatever BaseDirectory returns. Assigning
        ' ServerSettingsFolder later replaces this default.
        strServerSettingsFolder = System.AppDomain.CurrentDomain.BaseDirectory.ToString & "\settings"
    End Sub

    Public Property IsActivated As Boolean
        Get
            Return bolIsActivated
        End Get
        Set(value As Boolean)
            bolIsActivated = value
        End Set
    End Property

    Public Property Version As String
        Get
            Return strVersion
        End Get
        Set(value As String)
            strVersion = value
        End Set
    End Property

    Public Property IP As String
        Get
            Return strIP
        End Get
        Set(value As String)
            strIP = value
        End Set
    End Property

    Public Property Port As Integer
        Get
            Return intPort
        End Get
        Set(value As Integer)
            ' Stored exactly as given with no range check, so a port outside 0 to 65535 is kept as
            ' is.
            intPort = value
        End Set
    End Property

    Public Property ServerSettingsFolder As String
        Get
            Return strServerSettingsFolder
        End Get
        Set(value As String)
            strServerSettingsFolder = value
        End Set
    End Property

    Public Property LogFolder As String
        Get
            Return strLogFolder
        End Get
        Set(value As String)
            strLogFolder = value
        End Set
    End Property

    Public Property BackupFolder As String
        Get
            Return strBackupFolder
        End Get
        Set(value As String)
            strBackupFolder = value
        End Set
    End Property

    Public Property OutputCacheFolder As String
        Get
            Return strOutputCacheFolder
        End Get
        Set(value As String)
            strOutputCacheFolder = value
        End Set
    End Property

    Public Property TempFolder As String
        Get
            Return strTempFolder
        End Get
        Set(value As String)
            strTempFolder = value
        End Set
    End Property
End Class
