''' <summary>
''' Sent to a client which wants to access Task History.
''' </summary>
<Serializable()> Public Class LogTaskGetHistoryClass

   ''' <summary>
   ''' TaskId is a String, while LogTaskHistoryClass holds TaskId as a Guid.
   ''' </summary>
   Public Property TaskId As String
   ''' <summary>
   ''' The log task history group datestart.
   ''' </summary>
   Public Property DateFrom As DateTime
   ''' <summary>
   ''' The log task history group dateto.
   ''' </summary>
   Public Property DateTo As DateTime
End Class
