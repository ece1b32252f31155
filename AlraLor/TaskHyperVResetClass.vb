' Names the virtual machine to reset, alongside the inherited host settings. The shallow Clone
' copies only strings and an enum, so copies stay independent.
Option Strict On

Public Class TaskHyperVResetClass
    Inherits TaskHyperVSharedClass
    Implements ICloneable

    Public Property VMName() As String = String.Empty

    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskHyperVResetClass
        Return DirectCast(Me.Clone, TaskHyperVResetClass)
    End Function
End Class
