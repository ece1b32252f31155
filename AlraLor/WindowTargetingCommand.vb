''' <summary>
''' Abstract command base adding a target window descriptor and saved window state; Clone takes the
''' base copy and then replaces each non-Nothing member with its own clone, so the copy does not
''' share them with the original.
''' </summary>
<Serializable()> _
Public MustInherit Class WindowTargetingCommand
    Inherits Command

    Public Property TargetWindow As WindowDescriptor
    Public Property WindowState As WindowState

    Public Overrides Function Clone() As Object
        Dim wtc As WindowTargetingCommand = DirectCast(MyBase.Clone, WindowTargetingCommand)
        If TargetWindow IsNot Nothing Then
            wtc.TargetWindow = CType(TargetWindow.Clone, WindowDescriptor)
        End If
        If WindowState IsNot Nothing Then
            wtc.WindowState = CType(WindowState.Clone, WindowState)
        End If
        Return wtc
    End Function
End Class
