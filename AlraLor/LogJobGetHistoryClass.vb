''' <summary>
''' Sent to a client which wants to access Job History.
''' </summary>
<Serializable()> Public Class LogJobGetHistoryClass

   ''' <summary>
   ''' JobId is a String, unlike the Guid ids in the history results.
   ''' </summary>
   Public Property JobId As String
   ''' <summary>
   ''' The log job history group datestart.
   ''' </summary>
   Public Property DateFrom As DateTime
   ''' <summary>
   ''' The log job history group dateend.
   ''' </summary>
   Public Property DateTo As DateTime
End Class
