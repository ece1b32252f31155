''' <summary>
''' Adds an image path to the shared VMware settings; Clone makes a shallow MemberwiseClone copy,
''' and CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareGuestCaptureScreenClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property ImagePath As String

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestCaptureScreenClass
        Return DirectCast(Clone, TaskVMWareGuestCaptureScreenClass)
    End Function

#End Region

End Class
