''' <summary>
''' A stored network credential, as the web service hands it out.
''' </summary>
<Serializable()> _
Public Class NetworkCredentialClass
End Class
