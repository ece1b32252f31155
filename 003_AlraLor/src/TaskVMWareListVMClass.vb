Public Class TaskVMWareListVMClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property StatusFilter As New List(Of VMWareStatusT)

#Region "Standard cloning functions"

    ''' <summary>
    ''' Shallow copy: the clone shares the StatusFilter list, so adding to or removing from one
    ''' changes both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareListVMClass
        Return DirectCast(Clone, TaskVMWareListVMClass)
    End Function

#End Region

End Class
