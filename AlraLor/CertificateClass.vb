''' <summary>
''' A stored certificate, as the web service hands it out.
''' </summary>
<Serializable()> _
Public Class CertificateClass
End Class
