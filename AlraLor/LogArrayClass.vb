''' <summary>
''' Sent to the client by the server. Contains a list of log events.
''' </summary>
<Serializable()> Public Class LogArrayClass
   ''' <summary>
   ''' Starts empty, so a new instance carries zero events rather than Nothing.
   ''' </summary>
   Public Property Log As New List(Of LogClass)
End Class
