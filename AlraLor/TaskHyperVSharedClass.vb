' Base settings shared by the Hyper-V task classes: where the instance runs, Local by default, and
' a host name and credential name, both starting empty. It also defines the status enum that
' TaskHyperVVMListClass uses for its filter list. Every field is a string or enum, so subclasses
' can clone with a shallow copy.
Option Strict On
Public Class TaskHyperVSharedClass
    Public Enum HyperVStatusT
        Running
        Paused
        Stopped
        Suspended
    End Enum

    Public Property InstanceLocation() As EnumClass.Scope = EnumClass.Scope.Local

    Private strHostName As String = String.Empty
    Public Property HostName As String
        Get
            Return strHostName
        End Get
        Set(value As String)
            strHostName = value
        End Set
    End Property

    Private strRemoteCredential As String = String.Empty
    Public Property RemoteCredential As String
        Get
            Return strRemoteCredential
        End Get
        Set(value As String)
            strRemoteCredential = value
        End Set
    End Property
End Class
