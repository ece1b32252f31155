''' <summary>
''' Sent to a client which wants to access statistics on a specific log job group.
''' </summary>
<Serializable()> Public Class LogJobGetStatsClass

   ''' <summary>
   ''' JobId is carried as a String rather than a Guid.
   ''' </summary>
   Public Property JobId As String
End Class

''' <summary>
''' Sent to the client by the server in response to logjobgroup.getstats.
''' </summary>
<Serializable()> Public Class LogJobGetStatsResultClass
   ''' <summary>
   ''' A default instance has both dates at DateTime.MinValue and Rows at 0.
   ''' </summary>
   Public Property MaxDate As DateTime
   Public Property MinDate As DateTime
   Public Property Rows As Integer
End Class
