''' <summary>
''' Adds a stop mode to the shared VMware settings, using the enum defined in TaskVMWareStopVMClass
''' with Soft as the default; Clone copies shallowly, and CloneType returns the copy typed.
''' </summary>
Public Class TaskVMWareResetVMClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property VMWareStopType As TaskVMWareStopVMClass.VMWareStopT = TaskVMWareStopVMClass.VMWareStopT.Soft

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareResetVMClass
        Return DirectCast(Clone, TaskVMWareResetVMClass)
    End Function

#End Region

End Class
