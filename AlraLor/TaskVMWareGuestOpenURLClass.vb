''' <summary>
''' Adds a URL string to the shared VMware settings; Clone makes a shallow MemberwiseClone copy, and
''' CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareGuestOpenURLClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property URL As String

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestOpenURLClass
        Return DirectCast(Clone, TaskVMWareGuestOpenURLClass)
    End Function

#End Region

End Class
