' Groups a byte array with a Success flag and an ErrorString; the class only stores the three
' values and checks none of them.
Namespace Messages
Public Class AssemblyInfoBytesClass
    Private bytMRAssemblyBytes As Byte()
    Property MRAssemblyBytes As Byte()
        Get
            Return bytMRAssemblyBytes
        End Get
        Set(value As Byte())
            bytMRAssemblyBytes = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False, so an instance reads as failed until Success is set.
    ''' </summary>
    Private bolSuccess As Boolean
    Property Success As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Private strError As String
    Property ErrorString As String
        Get
            Return strError
        End Get
        Set(value As String)
            strError = value
        End Set
    End Property
End Class
End Namespace
