' Names the virtual machine to stop, alongside the inherited host settings. A shallow Clone
' suffices because every field is a string or an enum.
Option Strict On

Public Class TaskHyperVStopClass
	Inherits TaskHyperVSharedClass
	Implements ICloneable

	Public Property VMName() As String = String.Empty

	Public Function Clone() As Object Implements ICloneable.Clone
		Return MemberwiseClone()
	End Function

	Public Function CloneType() As TaskHyperVStopClass
		Return DirectCast(Me.Clone, TaskHyperVStopClass)
	End Function
End Class
