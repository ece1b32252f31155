''' <summary>
''' Sent to a client telling the server to truncate a specific log table.
''' </summary>
<Serializable()> Public Class LogTruncateClass
   ''' <summary>
   ''' Implicit values are General 0, Job 1 and Task 2, so reordering changes the numbers sent.
   ''' </summary>
   Public Enum LogTruncateTableT
      General
      Job
      Task
   End Enum

   ''' <summary>
   ''' The log table to be truncated.
   ''' </summary>
   Public Property TruncateTable As LogTruncateTableT = LogTruncateTableT.General
End Class
