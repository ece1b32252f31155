''' <summary>
''' Editor contract: validate inputs to a string, reset them, and show as a dialog.
''' </summary>
Public Interface ITaskEditor
    Function ValidateInputs(ByVal pinpoint As Boolean) As String
    Sub ResetInputs()
    Function ShowDialog() As DialogResult
End Interface
