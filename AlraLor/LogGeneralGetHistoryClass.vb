''' <summary>
''' Sent to a client which wants to access a specific log general history.
''' </summary>
<Serializable()> Public Class LogGeneralGetHistoryClass
   ''' <summary>
   ''' The log general history group datestart.
   ''' </summary>
   Public Property DateFrom As DateTime
   ''' <summary>
   ''' The log general history group dateend.
   ''' </summary>
   Public Property DateTo As DateTime
End Class
