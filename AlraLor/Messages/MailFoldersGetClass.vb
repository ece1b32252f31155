' Request and result pair for fetching mail folders: the request carries only a connection id,
' which starts empty, and the result carries a success flag, error text and one MailFolderClass.
Namespace Messages
    Public Class MailFoldersGetClass
        Public Property ConnectionId() As String = String.Empty
    End Class

    Public Class MailFoldersResultClass
        Public Property ErrorString() As String
        Public Property Success() As Boolean
        Public Property MailFolder() As MailFolderClass
    End Class

End Namespace
