''' <summary>
''' Holds one sync mode, All or Done, with All as the default.
''' </summary>
<Serializable()>
Public Class SyncClass

    Public Enum SyncT
        All
        Done
    End Enum
    Public SyncType As SyncT = SyncT.All
End Class
