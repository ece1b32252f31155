''' <summary>
''' Adds one file path to the shared VMware settings; Clone makes a shallow MemberwiseClone copy,
''' and CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareGuestFileExistsClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property FilePath As String

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestFileExistsClass
        Return DirectCast(Clone, TaskVMWareGuestFileExistsClass)
    End Function

#End Region

End Class
