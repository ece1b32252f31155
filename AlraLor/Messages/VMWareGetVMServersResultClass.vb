' Result message that lists server paths, each with its VMware status, plus a success flag and
' error text; Servers starts as an empty list.
Namespace Messages
Public Class VMWareGetVMServersResultClass
    Public Property Servers As New List(Of VMWareServerClass)
    Public Property Success As Boolean
    Public Property ErrorString As String
End Class

Public Class VMWareServerClass
    Public Property Path As String
    Public Property Status As TaskVMWareSharedClass.VMWareStatusT
End Class
End Namespace
