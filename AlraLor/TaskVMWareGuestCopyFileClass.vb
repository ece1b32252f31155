''' <summary>
''' Adds source folder, file mask (default "*"), destination folder and a direction flag that
''' defaults to guest-to-host to the shared VMware settings; Clone makes a shallow copy, and
''' CloneType returns it typed.
''' </summary>
Public Class TaskVMWareGuestCopyFileClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property SourceFolder As String
    Public Property SourceFileMask As String = "*"
    Public Property DestinationFolder As String
    Public Property FromGuestToHost As Boolean = True

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestCopyFileClass
        Return DirectCast(Clone, TaskVMWareGuestCopyFileClass)
    End Function

#End Region

End Class
