''' <summary>
''' Adds a snapshot name to the shared VMware settings; Clone makes a shallow MemberwiseClone copy,
''' and CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareRevertToVMSnapshotClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property Name As String

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareRevertToVMSnapshotClass
        Return DirectCast(Clone, TaskVMWareRevertToVMSnapshotClass)
    End Function

#End Region

End Class
