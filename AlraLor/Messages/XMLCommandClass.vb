Namespace Messages
   ''' <summary>
   ''' XMLCommandClass is used for communication between the server and client. The Command property defines the command or message to be carried out and the Message property contains the actual encapsulated object.
   ''' </summary>
   <Serializable()> Public Class XMLCommandClass
      ''' <summary>
      ''' Defines the command or message to be carried out.
      ''' </summary>
      Public Property Command As String
      ''' <summary>
      ''' Contains the actual encapsulated object.
      ''' </summary>
      Public Property Message As String
   End Class
End Namespace
