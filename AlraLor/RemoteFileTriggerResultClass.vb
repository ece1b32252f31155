''' <summary>
''' Result type that adds no members to its RemoteFileInfoClass base.
''' </summary>
Public Class RemoteFileTriggerResultClass
    Inherits RemoteFileInfoClass

End Class
