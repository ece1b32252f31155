' Names the virtual machine to check, alongside the inherited host settings. The shallow Clone
' copies only strings and an enum, so copies stay independent.
Option Strict On

Public Class TaskHyperVCheckClass
    Inherits TaskHyperVSharedClass
    Implements ICloneable

    Public Property VMName() As String = String.Empty

    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskHyperVCheckClass
        Return DirectCast(Me.Clone, TaskHyperVCheckClass)
    End Function
End Class
