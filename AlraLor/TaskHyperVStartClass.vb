' Names the virtual machine to start, alongside the inherited host settings.
' MyBase.MemberwiseClone is the same Object method, so the copy is still a TaskHyperVStartClass.
Option Strict On

Public Class TaskHyperVStartClass
	Inherits TaskHyperVSharedClass
	Implements ICloneable

	Public Property VMName() As String = String.Empty

	Public Function Clone() As Object Implements ICloneable.Clone
		Return MyBase.MemberwiseClone
	End Function

	Public Function CloneType() As TaskHyperVStartClass
		Return DirectCast(Me.Clone, TaskHyperVStartClass)
	End Function
End Class
