' Serializable records for a service's name pair, memory figures and network membership;
' NetworkComputers starts as an empty list, so a new instance can be filled directly.
Imports AlraLor.Messages

#Region "Classes"
<Serializable()> Public Class ServiceClass
   Public Property ServiceName As String
   Public Property DisplayName As String
End Class

<Serializable()> Public Class MemoryInfoClass
   Public Property FreeMemory As Integer
   Public Property TotalMemory As Integer
End Class

<Serializable()> Public Class NetworkInfoClass
   Public Property DomainWorkGoupName As String
   Public Property IsPartOfDomain As Boolean
   Public Property NetworkComputers As New List(Of String)
End Class
#End Region
