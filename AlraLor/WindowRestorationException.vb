''' <summary>
''' Exception for a failed window restore, holding the descriptor that identified the target window.
''' </summary>
Public Class WindowRestorationException
    Inherits Exception

    Public Sub New(ByVal descriptor As WindowDescriptor)
        MyBase.New("Failed to restore a window")
        _Descriptor = descriptor
    End Sub

    Public ReadOnly Property Descriptor As WindowDescriptor

End Class
