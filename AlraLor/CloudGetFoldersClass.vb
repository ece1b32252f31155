''' <summary>
''' Serializable request settings naming a connection and a bucket for listing cloud folders. Both
''' start as String.Empty rather than Nothing, so reading them before assignment gives an empty
''' string.
''' </summary>
<Serializable>
Public Class CloudGetFoldersClass

#Region "Properties"
    Private strConnection As String = String.Empty
    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(value As String)
            strConnection = value
        End Set
    End Property

    Private strBucket As String = String.Empty
    Public Property Bucket() As String
        Get
            Return strBucket
        End Get
        Set(value As String)
            strBucket = value
        End Set
    End Property
#End Region

End Class
