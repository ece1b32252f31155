' Carries a job-item request and its reply; the reply's JobItems list starts empty, so items can
' be added without creating it first.
Imports AlraLor.Objects

Namespace Communication
   <Serializable()> Public Class JobItemsGet
      Public Property Forwarded As Boolean
      Public Property ConnectionId As String
   End Class

   <Serializable()> Public Class JobItemsResult
      Public Property JobItems As New List(Of JobItem)
      Public Property Success As Boolean
      Public Property ErrorMessage As String
   End Class
End Namespace
