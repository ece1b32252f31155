''' <summary>
''' Exception carrying the descriptor whose window could not be found, for callers to inspect.
''' </summary>
Public Class WindowNotFoundException
    Inherits Exception

    Public Sub New(ByVal descriptor As WindowDescriptor)
        MyBase.New("Window not found")
        _Descriptor = descriptor
    End Sub

    Public ReadOnly Property Descriptor As WindowDescriptor

End Class
