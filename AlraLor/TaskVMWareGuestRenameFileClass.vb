''' <summary>
''' Adds an old and a new guest file path to the shared VMware settings; Clone makes a shallow
''' MemberwiseClone copy, and CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareGuestRenameFileClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property OldFilePath As String
    Public Property NewFilePath As String

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestRenameFileClass
        Return DirectCast(Clone, TaskVMWareGuestRenameFileClass)
    End Function

#End Region

End Class
