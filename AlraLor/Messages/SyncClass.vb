Namespace Messages
   ''' <summary>
   ''' Base class for sync operations.
   ''' </summary>
   <Serializable()> Public Class SyncClass
      ''' <summary>
      ''' SyncT defines the different types of sync operations.
      ''' </summary>
      Public Enum SyncT
         ''' <summary>
         ''' All is 0, the enum default, and the field initializer also selects it.
         ''' </summary>
         All
         Done
      End Enum

      ''' <summary>
      ''' Defines what type of Sync is sent.
      ''' </summary>
      Public SyncType As SyncT = SyncT.All
   End Class
End Namespace
