''' <summary>
''' Stores a logoff task: credential, user name and host, all empty by default, a Force flag that
''' starts True, a Scope starting at Local and a LogOffScope starting at LogoffAllUsers. UserName is
''' stored whatever LogOffScope holds, and nothing here ties the two together. Clone is a
''' MemberwiseClone that copies every field as it stands.
''' </summary>
<Serializable()> _
Public Class TaskSystemLogoffClass
    Implements ICloneable

    Private _Credential As String = ""
    Private _UserName As String = ""
    Private _HostName As String = ""
    Private _Force As Boolean = True

    Public Scope As EnumClass.Scope = EnumClass.Scope.Local
    Public LogOffScope As EnumClass.LogoffScope = EnumClass.LogoffScope.LogoffAllUsers

    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal Value As String)
            _Credential = Value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return _UserName
        End Get
        Set(ByVal Value As String)
            _UserName = Value
        End Set
    End Property

    Public Property HostName() As String
        Get
            Return _HostName
        End Get
        Set(ByVal Value As String)
            _HostName = Value
        End Set
    End Property

    Public Property Force() As Boolean
        Get
            Return _Force
        End Get
        Set(ByVal Value As Boolean)
            _Force = Value
        End Set
    End Property

    

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

End Class
