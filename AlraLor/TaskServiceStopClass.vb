''' <summary>
''' Stores a service-stop task: service name, host and credential, each empty by default, and a
''' scope that starts as Local. With no list to separate, Clone is a plain MemberwiseClone that
''' copies every field as it stands.
''' </summary>
<Serializable()> _
Public Class TaskServiceStopClass
    Implements ICloneable


    Private _Credential As String = ""
    Private _ServiceName As String = ""
    Private _HostName As String = ""

    Public Scope As EnumClass.Scope = EnumClass.Scope.Local

    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal Value As String)
            _Credential = Value
        End Set
    End Property

    Public Property ServiceName() As String
        Get
            Return _ServiceName
        End Get
        Set(ByVal Value As String)
            _ServiceName = Value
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

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone        
    End Function


End Class
