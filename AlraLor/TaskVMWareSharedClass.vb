''' <summary>
''' Base settings that the VMware task classes inherit: connection kind (Server by default),
''' connection and guest-credential identifiers, two VMX paths and a timeout that defaults to 180.
''' It also defines the status and connection-kind enums that tasks and server listings share.
''' </summary>
Public Class TaskVMWareSharedClass
    Public Enum VMWareStatusT As Integer
        PoweredOn
        PoweredOff
        Suspended
        Stuck
        Unknown
    End Enum

    Public Enum VMWareConnectionT As Integer
        Server
        Workstation
    End Enum

    Public Property VMWareConnection As VMWareConnectionT = VMWareConnectionT.Server
    Public Property ConnectionId As String
    Public Property VMXPath As String
    Public Property VMXServerPath As String
    Public Property Timeout As Integer = 180
    Public Property GuestOSCredentialId As String = String.Empty

End Class
