''' <summary>
''' Adds no fields to the shared VMware settings; Clone makes a shallow MemberwiseClone copy, and
''' CloneType returns it as this type.
''' </summary>
Public Class TaskVMWarePauseVMClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWarePauseVMClass
        Return DirectCast(Clone, TaskVMWarePauseVMClass)
    End Function

#End Region

End Class
