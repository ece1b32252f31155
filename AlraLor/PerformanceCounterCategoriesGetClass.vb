''' <summary>
''' Request and result for listing performance counter categories; the request defaults to an empty
''' CredentialId and ComputerName ".".
''' </summary>
<Serializable()> _
Public Class PerformanceCounterCategoriesGetClass
    Public Property CredentialId() As String = ""
    Public Property ComputerName() As String = "."
End Class

<Serializable()> _
Public Class PerformanceCounterCategoriesResultClass
    Public Property Success() As Boolean
    Public Property ErrorString() As String
    ''' <summary>
    ''' Created as an empty list, so callers can add to it or enumerate it without a null check.
    ''' </summary>
    Public Property PdhCategories() As List(Of PdhCategory) = New List(Of PdhCategory)
End Class
