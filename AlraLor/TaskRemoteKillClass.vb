''' <summary>
''' Describes ending processes by name on a remote host: the host, the process name and whether
''' matching is case-sensitive, what to do when several processes match, and a credential string.
''' Clone and CloneType return shallow copies.
''' </summary>
<Serializable()> _
Public Class TaskRemoteKillClass
    Implements ICloneable

#Region "Fields"
    Private _hostName As String = ""
    ''' <summary>
    ''' Reuses TaskKillClass's MultipleActionT, so both classes share the same choices; TerminateAll
    ''' is the default.
    ''' </summary>
    Private _multipleAction As TaskKillClass.MultipleActionT = TaskKillClass.MultipleActionT.TerminateAll
    Private _processToKill As String
    Private _processToKillCaseSensitive As Boolean
    Private _networkCredential As String = String.Empty
#End Region

#Region "Properties"
    Public Property NetworkCredential() As String
        Get
            Return _networkCredential
        End Get
        Set(ByVal value As String)
            _networkCredential = value
        End Set
    End Property

    Public Property HostName() As String
        Get
            Return _hostName
        End Get
        Set(ByVal value As String)
            _hostName = value
        End Set
    End Property

    Public Property MultipleAction() As TaskKillClass.MultipleActionT
        Get
            Return _multipleAction
        End Get
        Set(ByVal value As TaskKillClass.MultipleActionT)
            _multipleAction = value
        End Set
    End Property

    Public Property ProcessToKill() As String
        Get
            Return _processToKill
        End Get
        Set(ByVal value As String)
            _processToKill = value
        End Set
    End Property

    Public Property ProcessToKillCaseSensitive() As Boolean
        Get
            Return _processToKillCaseSensitive
        End Get
        Set(ByVal value As Boolean)
            _processToKillCaseSensitive = value
        End Set
    End Property

#End Region

    Public Function CloneType() As TaskRemoteKillClass
        ' Narrows Clone's Object result implicitly, which compiles only with Option Strict off.
        Return Me.Clone
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' A shallow copy is enough, since the fields are strings, a Boolean and an enum.
        Return Me.MemberwiseClone
    End Function
End Class
