''' <summary>
''' One step of a desktop macro. Clone copies the step; a step holding objects copies them in its
''' own override.
''' </summary>
<Serializable()> _
Public MustInherit Class Command

    Public Overridable Function Clone() As Object
        Return Me.MemberwiseClone()
    End Function

End Class

''' <summary>
''' A macro step that clicks the mouse.
''' </summary>
<Serializable()> _
Public Class MouseClick
    Inherits Command

    Public Sub New()
    End Sub

End Class

''' <summary>
''' A macro step that moves the mouse.
''' </summary>
<Serializable()> _
Public Class MouseMove
    Inherits Command

    Public Sub New()
    End Sub

End Class

''' <summary>
''' A macro step that waits.
''' </summary>
<Serializable()> _
Public Class Delay
    Inherits Command

    Public Sub New()
    End Sub

End Class

''' <summary>
''' A macro step that types keys.
''' </summary>
<Serializable()> _
Public Class KeyStrokes
    Inherits Command

    Public Sub New()
    End Sub

End Class
