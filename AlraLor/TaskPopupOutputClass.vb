''' <summary>
''' Chooses button or input value as output; defaults to ButtonValue.
''' </summary>
Public Class TaskPopupOutputClass
    Public Enum PopupOutputT
        ButtonValue
        InputValue
    End Enum

    Public Property TaskOutputType() As PopupOutputT
End Class
