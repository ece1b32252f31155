''' <summary>
''' Result of an Azure data request: a success flag, error text and a key/value list created empty
''' up front.
''' </summary>
Public Class TaskAzureDataResponseClass
    Public Property Success() As Boolean
    Public Property ErrorString() As String
    Public Property KeyValuePairList() As New List(Of StringKeyValuePair)
End Class
