''' <summary>
''' How a folder condition checks a folder.
''' </summary>
<Serializable()> _
Public Class ConditionFolderClass
    Public Enum FolderConditionCheckT
        NotCheck
    End Enum
End Class
