' Request message that carries only a connection identifier for listing servers.
Namespace Messages
Public Class VMWareGetServersClass
    Public Property ConnectionId As String
End Class
End Namespace
