''' <summary>
''' Serializable settings for running a PowerShell script. They cover where the script comes from (a
''' file path or inline text), optional credentials with a domain, login and profile flags, a scope
''' with host name and authentication mechanism, and named string parameters. The class holds data
''' only, and nothing here checks that the fields fit together.
''' </summary>
<Serializable()> Public Class ProcessPowerShellTaskInfoClass

#Region "Variables - Public"
    'ProcessPowerShellTask
    Private typScriptSource As TaskPowerShellClass.ScriptSourceT = TaskPowerShellClass.ScriptSourceT.Text
    Private strFile As String
    Private strText As String
    ''' <summary>
    ''' UserName, Password and Domain start as Nothing, unlike HostName, which starts empty, so code
    ''' reading the credential fields must allow for Nothing.
    ''' </summary>
    Private strUserName As String
    Private strPassword As String
    Private strDomain As String
    ''' <summary>
    ''' UseCredentials, LocalLogin and LoadProfile all start False.
    ''' </summary>
    Private bolUseCredentials As Boolean
    Private bolLocalLogin As Boolean
    Private bolLoadProfile As Boolean
    ''' <summary>
    ''' Starts Local with an empty HostName; Scope and HostName are set independently, and nothing
    ''' here ties one to the other.
    ''' </summary>
    Private typScope As EnumClass.Scope = EnumClass.Scope.Local
    Private strHostName As String = String.Empty
    ''' <summary>
    ''' Defaults to the Default member of the authentication enum.
    ''' </summary>
    Private typAuthenticationMechanism As TaskPowerShellClass.PowerShellAuthenticationMechanismT = TaskPowerShellClass.PowerShellAuthenticationMechanismT.Default
    ''' <summary>
    ''' Parameters are StringKeyValuePair items, so each value is a string whatever type the script
    ''' expects. The list starts empty, and the setter shares the caller's list rather than copying
    ''' it.
    ''' </summary>
    Private lstParameters As New List(Of StringKeyValuePair)
#End Region 'Variables - Public


#Region "Properties - Public"

#Region "ProcessPowerShellTask"
    Public Property ScriptSource() As TaskPowerShellClass.ScriptSourceT
        Get
            Return typScriptSource
        End Get
        Set(ByVal value As TaskPowerShellClass.ScriptSourceT)
            typScriptSource = value
        End Set
    End Property

    Public Property File() As String
        Get
            Return strFile
        End Get
        Set(ByVal value As String)
            strFile = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            strText = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return strUserName
        End Get
        Set(ByVal value As String)
            strUserName = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return strPassword
        End Get
        Set(ByVal value As String)
            strPassword = value
        End Set
    End Property

    Public Property Domain() As String
        Get
            Return strDomain
        End Get
        Set(ByVal value As String)
            strDomain = value
        End Set
    End Property

    Public Property UseCredentials() As Boolean
        Get
            Return bolUseCredentials
        End Get
        Set(ByVal value As Boolean)
            bolUseCredentials = value
        End Set
    End Property

    Public Property LocalLogin() As Boolean
        Get
            Return bolLocalLogin
        End Get
        Set(ByVal value As Boolean)
            bolLocalLogin = value
        End Set
    End Property

    Public Property LoadProfile() As Boolean
        Get
            Return bolLoadProfile
        End Get
        Set(ByVal value As Boolean)
            bolLoadProfile = value
        End Set
    End Property

    Public Property Scope() As EnumClass.Scope
        Get
            Return typScope
        End Get
        Set(ByVal value As EnumClass.Scope)
            typScope = value
        End Set
    End Property

    Public Property HostName() As String
        Get
            Return strHostName
        End Get
        Set(ByVal value As String)
            strHostName = value
        End Set
    End Property

    Public Property AuthenticationMechanism() As TaskPowerShellClass.PowerShellAuthenticationMechanismT
        Get
            Return typAuthenticationMechanism
        End Get
        Set(ByVal value As TaskPowerShellClass.PowerShellAuthenticationMechanismT)
            typAuthenticationMechanism = value
        End Set
    End Property

    Public Property Parameters() As List(Of StringKeyValuePair)
        Get
            Return lstParameters
        End Get
        Set(ByVal value As List(Of StringKeyValuePair))
            lstParameters = value
        End Set
    End Property

#End Region 'ProcessPowerShellTask


#End Region 'Properties - Public

End Class
