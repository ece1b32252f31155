''' <summary>
''' Serializable pair of strings holding command text and an accompanying message.
''' </summary>
<Serializable()> _
Public Class XMLCommandClass
    Public Property Command As String
    Public Property Message As String
End Class
