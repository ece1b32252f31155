''' <summary>
''' Sent to a client which wants to access General History.
''' </summary>
<Serializable()> Public Class LogGeneralHistoryClass
   Public Property DateEvent As DateTime
   ''' <summary>
   ''' Info is used when the sender does not set a type.
   ''' </summary>
   Public Property LogEventType As LogClass.EventT = LogClass.EventT.Info
   ''' <summary>
   ''' Ids are Guids here, while the request classes carry ids as String.
   ''' </summary>
   Public Property TaskId As Guid
   Public Property JobId As Guid
   Public Property Message As String
End Class
