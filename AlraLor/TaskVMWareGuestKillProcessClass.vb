''' <summary>
''' Picks a process either by name, the default, or by id, with the id kept as a string, on top of
''' the shared VMware settings. KillProcessType chooses which of the two fields applies; Clone
''' copies shallowly, and CloneType returns the copy typed.
''' </summary>
Public Class TaskVMWareGuestKillProcessClass
    Inherits TaskVMWareSharedClass
    Implements ICloneable

    Public Enum VMWareKillProcessT As Integer
        ProcessName
        ProcessId
    End Enum

    Public Property KillProcessType As VMWareKillProcessT = VMWareKillProcessT.ProcessName
    Public Property ProcessId As String
    Public Property ProcessName As String

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return MemberwiseClone()
    End Function

    Public Shadows Function CloneType() As TaskVMWareGuestKillProcessClass
        Return DirectCast(Clone, TaskVMWareGuestKillProcessClass)
    End Function

#End Region

End Class
