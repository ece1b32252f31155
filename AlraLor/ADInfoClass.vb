''' <summary>
''' Holds directory credential, host name and ADDC strings; only ADCredential starts as an empty
''' string, the others as Nothing.
''' </summary>
<Serializable()> _
Public Class ADInfoClass
    Public ADCredential As String = String.Empty
    Public ADHostName As String
    Public ADDC As String
End Class
