''' <summary>
''' Adds a command string and an argument string to the shared VMware settings; Clone makes a
''' shallow MemberwiseClone copy, and CloneType returns it as this type.
''' </summary>
Public Class TaskVMWareGuestRunCommandClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Property Command As String
    Public Property Argument As String

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestRunCommandClass
        Return DirectCast(Clone, TaskVMWareGuestRunCommandClass)
    End Function

#End Region

End Class
