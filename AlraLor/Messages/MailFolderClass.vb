' Describes a mail folder by name and path, with nested child folders.
Namespace Messages
Public Class MailFolderClass
    Public Property Name As String
    Public Property Path As String
    Public Property Folders As List(Of MailFolderClass)
End Class
End Namespace
