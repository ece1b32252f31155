' Result holder carrying one string path, CreatedFolderPath, with no logic.
Imports System

Public Class TaskCreateFolderResultClass
    Public Property CreatedFolderPath() As String
End Class
