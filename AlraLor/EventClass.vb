''' <summary>
''' The event an event trigger waits for.
''' </summary>
<Serializable()> _
Public Class EventClass
    Implements ICloneable

    ''' <summary>
    ''' When an event action is taken: when every check matches, always or never.
    ''' </summary>
    Public Enum EventMatchT
        AllMatch
        Always
        Never
    End Enum

    ''' <summary>
    ''' The kinds of event triggers, one for each result kind of TriggerResultClass.
    ''' </summary>
    Public Enum EventTy
        Service
        AlraLor
        File
        Process
        Registry
        EventLog
    End Enum

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As EventClass
        Return DirectCast(Me.Clone, EventClass)
    End Function

End Class
