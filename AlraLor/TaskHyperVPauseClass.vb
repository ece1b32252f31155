''' <summary>
''' Names the virtual machine to pause, alongside the inherited host settings. Clone is shallow,
''' which is enough since all fields are strings or an enum.
''' </summary>
Public Class TaskHyperVPauseClass
    Inherits TaskHyperVSharedClass
    Implements ICloneable

    Public Property VMName() As String = String.Empty

    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Function CloneType() As TaskHyperVPauseClass
        Return DirectCast(Me.Clone, TaskHyperVPauseClass)
    End Function
End Class
