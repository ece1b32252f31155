''' <summary>
''' A network credential whose secret has been decrypted for a task run.
''' </summary>
<Serializable()> _
Public Class NetworkCredentialDecryptedClass
End Class
