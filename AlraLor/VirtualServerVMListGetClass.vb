''' <summary>
''' Adds nothing to TaskVirtualServerListClass and inherits its fields and Clone.
''' </summary>
Public Class VirtualServerVMListGetClass
    Inherits TaskVirtualServerListClass
End Class
