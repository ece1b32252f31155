''' <summary>
''' Adds no fields to the shared VMware settings; Clone makes a shallow MemberwiseClone copy, and
''' CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareListVMSnapshotsClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareListVMSnapshotsClass
        Return DirectCast(Clone, TaskVMWareListVMSnapshotsClass)
    End Function

#End Region

End Class
