''' <summary>
''' Adds a source folder and a file mask that defaults to "*" to the shared VMware settings; Clone
''' makes a shallow copy, and CloneType returns it typed.
''' </summary>
Public Class TaskVMWareGuestDeleteFileClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property SourceFolder As String
    Public Property SourceFileMask As String = "*"

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestDeleteFileClass
        Return DirectCast(Clone, TaskVMWareGuestDeleteFileClass)
    End Function

#End Region

End Class
