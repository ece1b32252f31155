''' <summary>
''' Sent to a client which wants to access statistics on a specific log general group.
''' </summary>
<Serializable()> Public Class LogGeneralGetStatsClass
End Class

''' <summary>
''' Sent to the client by the server in response to logGeneralgroup.getstats.
''' </summary>
<Serializable()> Public Class LogGeneralGetStatsResultClass
   ''' <summary>
   ''' A default instance has both dates at DateTime.MinValue and Rows at 0.
   ''' </summary>
   Public Property MaxDate As DateTime
   Public Property MinDate As DateTime
   Public Property Rows As Integer
End Class
