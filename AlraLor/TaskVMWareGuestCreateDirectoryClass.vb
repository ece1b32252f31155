''' <summary>
''' Adds a guest folder path to the shared VMware settings; Clone makes a shallow MemberwiseClone
''' copy, and CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareGuestCreateDirectoryClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property Folder As String

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestCreateDirectoryClass
        Return DirectCast(Clone, TaskVMWareGuestCreateDirectoryClass)
    End Function

#End Region

End Class
