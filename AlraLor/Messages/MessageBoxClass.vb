Imports System.Windows.Forms

Namespace Messages
   ''' <summary>
   ''' Sent to a client in order to display a default MessageBox.
   ''' </summary>
   <Serializable()> Public Class MessageBoxClass
      ''' <summary>
      ''' The message box title.
      ''' </summary>
      Public Property Title As String
      ''' <summary>
      ''' The message box message.
      ''' </summary>
      Public Property Message As String
      ''' <summary>
      ''' The message box icon.
      ''' </summary>
      Public Property Icon As MessageBoxIcon
      ''' <summary>
      ''' The message box buttons.
      ''' </summary>
      Public Property Buttons As MessageBoxButtons

   End Class
End Namespace
