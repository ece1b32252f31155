''' <summary>
''' Holds one monitor state, Off by default, and Clone copies it with MemberwiseClone.
''' </summary>
<Serializable()> _
Public Class TaskSystemControlMonitorClass
    Implements ICloneable

    Public MonitorState As EnumClass.MonitorStateT = EnumClass.MonitorStateT.Off
    
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
