''' <summary>
''' Sent to a client which wants to be notified when a log event is sent by the server.
''' </summary>
<Serializable()> Public Class LogSubscribeClass
   ''' <summary>
   ''' If true; the client has subscribed and will receive log events from the server.
   ''' If false; the client has unsubscribed and will no longer receive log events.
   ''' </summary>
   Public Property [On] As Boolean
End Class

Namespace Messages
   ''' <summary>
   ''' JobId is a String here, unlike the Guid ids in the history classes. Both reset flags are
   ''' False unless the sender sets them.
   ''' </summary>
   <Serializable()> Public Class JobResetClass
      Public Property JobId As String
      Public Property ResetStatus As Boolean
      Public Property ResetErrorAndOutput As Boolean
   End Class
End Namespace
