''' <summary>
''' One answered input: Id, caption and an untyped value, all Nothing until set.
''' </summary>
Public Class TaskPopupInputValueClass
    Public Property Id() As String
    Public Property Value() As Object
    Public Property Caption() As String
End Class
