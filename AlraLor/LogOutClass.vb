''' <summary>
''' Sent to the server by the client to indicate that the client is no longer connected (that the user has logged out).
''' </summary>
<Serializable()> Public Class LogOutClass
   ''' <summary>
   ''' The logged out reason. which tells the server why the connection was ended.
   ''' </summary>
   Public Enum LogOutReasonT
      ''' <summary>
      ''' GeneralDisconnect is 0, the enum default, and the property initializer also selects it,
      ''' so an unset reason reads as a general disconnect.
      ''' </summary>
      GeneralDisconnect
      UserDeleted
   End Enum

   ''' <summary>
   ''' The reason the connection has ended.
   ''' </summary>
   Public Property LogoutReason As LogOutReasonT = LogOutReasonT.GeneralDisconnect
End Class
