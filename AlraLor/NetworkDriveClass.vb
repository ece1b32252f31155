''' <summary>
''' A mapped network drive, as the web service hands it out.
''' </summary>
<Serializable()> _
Public Class NetworkDriveClass
End Class
