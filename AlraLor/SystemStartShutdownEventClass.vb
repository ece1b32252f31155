' Serializable pair of Boolean flags, TriggerStart and TriggerShutdown, with shallow cloning;
' start defaults to true and shutdown to false.
Imports System

<Serializable()> Public Class SystemStartShutdownEventClass
    Implements ICloneable

    Private bolTriggerStart As Boolean = True
    Public Property TriggerStart() As Boolean
        Get
            Return bolTriggerStart
        End Get
        Set(ByVal value As Boolean)
            bolTriggerStart = value
        End Set
    End Property

    Private bolTriggerShutdown As Boolean
    Public Property TriggerShutdown() As Boolean
        Get
            Return bolTriggerShutdown
        End Get
        Set(ByVal value As Boolean)
            bolTriggerShutdown = value
        End Set
    End Property

    ''' <summary>
    ''' A shallow copy is enough because both fields are Booleans, so the copy shares nothing with
    ''' its source.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
    Public Function CloneType() As SystemStartShutdownEventClass
        Return Clone()
    End Function
End Class
