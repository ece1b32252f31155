' Names the virtual machine to resume, alongside the inherited host settings. The shallow Clone
' copies only strings and an enum, so copies stay independent.
Option Strict On

Public Class TaskHyperVResumeClass
    Inherits TaskHyperVSharedClass
    Implements ICloneable

    Public Property VMName() As String = String.Empty

    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskHyperVResumeClass
        Return DirectCast(Me.Clone, TaskHyperVResumeClass)
    End Function
End Class
