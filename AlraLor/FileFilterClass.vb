''' <summary>
''' Which files a file task works on, and where their results go.
''' </summary>
<Serializable()> _
Public Class FileFilterClass
    Public Enum DestinationFolderT
        Custom
    End Enum

    Public Enum SizeT
        kB
    End Enum

    Public Enum ContentFilterT
        Files
    End Enum
End Class
