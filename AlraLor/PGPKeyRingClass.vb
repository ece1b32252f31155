''' <summary>
''' A PGP key ring, as the web service hands it out.
''' </summary>
<Serializable()> _
Public Class PGPKeyRingClass
End Class
