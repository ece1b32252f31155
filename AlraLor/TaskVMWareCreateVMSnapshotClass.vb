''' <summary>
''' Adds a snapshot name, a description and an include-memory flag (default True) to the shared
''' VMware settings; Clone copies shallowly, and CloneType returns that copy typed.
''' </summary>
Public Class TaskVMWareCreateVMSnapshotClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property Name As String
    Public Property Description As String
    Public Property IncludeMemory As Boolean = True

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareCreateVMSnapshotClass
        Return DirectCast(Clone, TaskVMWareCreateVMSnapshotClass)
    End Function

#End Region

End Class
