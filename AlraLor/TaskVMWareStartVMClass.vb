''' <summary>
''' Adds a launch-GUI flag, False by default, to the shared VMware settings; Clone makes a shallow
''' copy, and CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareStartVMClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property LaunchGUI As Boolean

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareStartVMClass
        Return DirectCast(Clone, TaskVMWareStartVMClass)
    End Function

#End Region

End Class
