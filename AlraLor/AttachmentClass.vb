''' <summary>
''' A file attached to an e-mail.
''' </summary>
<Serializable()> _
Public Class AttachmentClass
End Class
