Public Class TaskVMWareListVMClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property StatusFilter As New List(Of VMWareStatusT)

#Region "Standard cloning functions"

    ''' <summary>
    ''' Copy: the clone gets its own StatusFilter list, so adding to or removing from one
    ''' does not change the other.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As TaskVMWareListVMClass = DirectCast(MemberwiseClone(), TaskVMWareListVMClass)
        If StatusFilter IsNot Nothing Then copy.StatusFilter = New List(Of VMWareStatusT)(StatusFilter)
        Return copy
    End Function

    Public Shadows Function CloneType() As TaskVMWareListVMClass
        Return DirectCast(Clone, TaskVMWareListVMClass)
    End Function

#End Region

End Class
