''' <summary>
''' Holds what is needed to start a program on another host: the host name, command line and
''' arguments, an optional working directory, window visibility, process priority and a credential
''' string. CloneType wraps Clone to return the same shallow copy as a typed value.
''' </summary>
<Serializable()> _
Public Class TaskRemoteExecuteClass
    Implements ICloneable

#Region "Fields"
    Private _hostName As String = ""
    Private _runHidden As Boolean
    ''' <summary>
    ''' Stored separately from _workingDirectory and set independently, so a directory may be held
    ''' while this flag is False.
    ''' </summary>
    Private _useWorkingDirectory As Boolean
    ''' <summary>
    ''' A string rather than a System.Net credential object, empty by default.
    ''' </summary>
    Private _networkCredential As String = String.Empty
    ''' <summary>
    ''' Uses the System.Diagnostics priority enum and stays Normal unless changed.
    ''' </summary>
    Private _processPriority As System.Diagnostics.ProcessPriorityClass = Diagnostics.ProcessPriorityClass.Normal
    Private _cmdLine As String
    Private _arguments As String
    Private _workingDirectory As String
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

    Public Property WorkingDirectory() As String
        Get
            Return _workingDirectory
        End Get
        Set(ByVal value As String)
            _workingDirectory = value
        End Set
    End Property

    Public Property CmdLine() As String
        Get
            Return _cmdLine
        End Get
        Set(ByVal value As String)
            _cmdLine = value
        End Set
    End Property

    Public Property Arguments() As String
        Get
            Return _arguments
        End Get
        Set(ByVal value As String)
            _arguments = value
        End Set
    End Property

    Public Property RunHidden() As Boolean
        Get
            Return _runHidden
        End Get
        Set(ByVal value As Boolean)
            _runHidden = value
        End Set
    End Property

    Public Property Priority() As System.Diagnostics.ProcessPriorityClass
        Get
            Return _processPriority
        End Get
        Set(ByVal value As System.Diagnostics.ProcessPriorityClass)
            _processPriority = value
        End Set
    End Property

    Public Property UseWorkingDirectory() As Boolean
        Get
            Return _useWorkingDirectory
        End Get
        Set(ByVal value As Boolean)
            _useWorkingDirectory = value
        End Set
    End Property

#End Region

    Public Function CloneType() As TaskRemoteExecuteClass
        ' Clone returns Object, and the implicit narrowing to TaskRemoteExecuteClass compiles only
        ' with Option Strict off.
        Return Me.Clone
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Every field is a string, a Boolean or an enum, so the shallow copy shares nothing
        ' mutable.
        Return Me.MemberwiseClone
    End Function

End Class
