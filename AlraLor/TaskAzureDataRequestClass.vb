''' <summary>
''' Names a connection and the kind of Azure data to fetch; RequestType defaults to VirtualMachines,
''' the enum's first value, 0.
''' </summary>
Public Class TaskAzureDataRequestClass
    Public Property ConnectionId() As String
    Public Property RequestType() As AzureRequestT = AzureRequestT.VirtualMachines

    Public Enum AzureRequestT
        VirtualMachines
        CloudServices
        WebSites
        StorageAccounts
        OSImages
    End Enum
End Class
