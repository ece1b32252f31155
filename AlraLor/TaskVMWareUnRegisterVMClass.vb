''' <summary>
''' No added settings. A shallow clone of the inherited immutable values is a full copy.
''' </summary>
Public Class TaskVMWareUnRegisterVMClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareUnRegisterVMClass
        Return DirectCast(Clone, TaskVMWareUnRegisterVMClass)
    End Function

#End Region

End Class
