' Holds the settings shared by the virtual server task classes that inherit it: instance location,
' host name and remote credential reference. It also defines the status enum that the list task
' filters on. Every field starts set, so a new instance has no Nothing strings.
Imports System.Xml.Serialization
Public Class TaskVirtualServerSharedClass
    Enum VirtualServerStatusT
        Running
        Paused
        Invalid
        TurnedOffGuestSaved
        TurnedOffGuestUnsaved
        Other
    End Enum

    ''' <summary>
    ''' Defaults to Local, with HostName and RemoteCredential empty.
    ''' </summary>
    Private typInstanceLocation As EnumClass.Scope = EnumClass.Scope.Local
    Property InstanceLocation As EnumClass.Scope
        Set(value As EnumClass.Scope)
            typInstanceLocation = value
        End Set
        Get
            Return typInstanceLocation
        End Get
    End Property

    Private strHostName As String = String.Empty
    Property HostName() As String
        Get
            Return strHostName
        End Get
        Set(value As String)
            strHostName = value
        End Set
    End Property

    Private strRemoteCredential As String = String.Empty
    Property RemoteCredential() As String
        Get
            Return strRemoteCredential
        End Get
        Set(value As String)
            strRemoteCredential = value
        End Set
    End Property
End Class
