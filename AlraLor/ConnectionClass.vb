''' <summary>
''' A stored connection, as the web service hands it out.
''' </summary>
<Serializable()> _
Public Class ConnectionClass
    Public Enum NewLineT
        None
    End Enum
End Class
