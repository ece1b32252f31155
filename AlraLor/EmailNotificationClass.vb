''' <summary>
''' Holds the parts of a notification email: subject, body, sender name and address, the recipients
''' as one string, and a list of attachments. It has no server or login settings and no identifier.
''' </summary>
<Serializable()> _
Public Class EmailNotificationClass

    Private _Subject As String
    Public Property Subject() As String
        Get
            Return _Subject
        End Get
        Set(ByVal Value As String)
            _Subject = Value
        End Set
    End Property

    Private _Body As String
    Public Property Body() As String
        Get
            Return _Body
        End Get
        Set(ByVal Value As String)
            _Body = Value
        End Set
    End Property

    Private _FromName As String
    Public Property FromName() As String
        Get
            Return _FromName
        End Get
        Set(ByVal Value As String)
            _FromName = Value
        End Set
    End Property

    Private _FromEmail As String
    Public Property FromEmail() As String
        Get
            Return _FromEmail
        End Get
        Set(ByVal Value As String)
            _FromEmail = Value
        End Set
    End Property

    ''' <summary>
    ''' All recipients share this one string; no splitting of it happens in this class.
    ''' </summary>
    Private _ToEmails As String
    Public Property ToEmails() As String
        Get
            Return _ToEmails
        End Get
        Set(ByVal Value As String)
            _ToEmails = Value
        End Set
    End Property

    ''' <summary>
    ''' A public field that each new instance sets to its own empty list, so callers add attachments
    ''' directly to it.
    ''' </summary>
    Public Attachments As New System.Collections.Generic.List(Of AttachmentClass)

End Class
