' Holds a stop mode, Soft by default, on top of the shared VMware settings; Clone copies
' shallowly, and CloneType returns the copy typed.
Imports System.ComponentModel

Public Class TaskVMWareStopVMClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    ''' <summary>
    ''' Values are implicit, so Hard is 0, Soft is 1 and TrySoft is 2; reordering the members
    ''' changes these numbers.
    ''' </summary>
    Public Enum VMWareStopT As Integer
        <Description("Hard")> Hard
        <Description("Soft")> Soft
        <Description("TrySoft")> TrySoft
    End Enum

    Public Property VMWareStopType As VMWareStopT = VMWareStopT.Soft

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareStopVMClass
        Return DirectCast(Clone, TaskVMWareStopVMClass)
    End Function

#End Region

End Class
