''' <summary>
''' Sent to the server by the client to ask for a number of log events.
''' </summary>
<Serializable()> Public Class LogRequestClass
   ''' <summary>
   ''' The number of log events the server should send to the client.
   ''' </summary>
   Public Property Limit As Integer
   ''' <summary>
   ''' The start date of the requested log events.
   ''' </summary>
   Public Property StartDate As DateTime
   ''' <summary>
   ''' The last recieved unique id recieved by the client.
   ''' </summary>
   Public Property LastUniqueId As Long
End Class
