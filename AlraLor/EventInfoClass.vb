''' <summary>
''' Holds a description string and a help-link string, with no behavior.
''' </summary>
Public Class EventInfoClass
    Public Property Description As String
    Public Property HelpLink As String
End Class
