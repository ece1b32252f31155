''' <summary>
''' Sent to the client by the server.
''' </summary>
<Serializable()> Public Class ServerStatusClass
   ''' <summary>
   ''' Flags if the server is on and running.
   ''' </summary>
   Public Property [On] As Boolean

End Class
