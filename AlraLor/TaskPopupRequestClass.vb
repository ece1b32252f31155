''' <summary>
''' Bundles a popup task with the job and task Ids it belongs to; PrevTaskId starts empty and
''' TaskPId at 0.
''' </summary>
Public Class TaskPopupRequestClass
    Public Property PopupTask() As TaskPopupClass
    Public Property JobId() As String
    Public Property TaskId() As String
    Public Property PrevTaskId() As String = String.Empty
    Public Property TaskPId() As Integer = 0
    Public Property TaskProcess() As TaskProcessClass
End Class

Public Class TaskPopupCloseRequestClass
    Public Property MessageId() As String
End Class
