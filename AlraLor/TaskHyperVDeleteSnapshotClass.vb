' Names the virtual machine and the snapshot to delete, alongside the inherited host settings. A
' shallow Clone suffices because every field is a string or an enum.
Option Strict On
Public Class TaskHyperVDeleteSnapshotClass
    Inherits TaskHyperVSharedClass
    Implements ICloneable

    Public Property VMName() As String = String.Empty
    Public Property SnapshotName() As String = String.Empty

    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskHyperVDeleteSnapshotClass
        Return DirectCast(Me.Clone, TaskHyperVDeleteSnapshotClass)
    End Function
End Class
