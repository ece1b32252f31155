' Names the virtual machine to suspend, alongside the inherited host settings. A shallow Clone
' suffices because every field is a string or an enum.
Option Strict On

Public Class TaskHyperVSuspendClass
	Inherits TaskHyperVSharedClass
	Implements ICloneable

	Public Property VMName() As String = String.Empty

	Public Function Clone() As Object Implements ICloneable.Clone
		Return MemberwiseClone()
	End Function

	Public Function CloneType() As TaskHyperVSuspendClass
		Return DirectCast(Me.Clone, TaskHyperVSuspendClass)
	End Function
End Class
