''' <summary>
''' Serializable record pairing a cloud folder's path with its resource identifier; both are plain
''' strings that start as Nothing and are stored without checks.
''' </summary>
<Serializable()> _
Public Class CloudFolderClass

#Region "Properties"
    Private strPath As String
    Public Property Path() As String
        Get
            Return strPath
        End Get
        Set(value As String)
            strPath = value
        End Set
    End Property

    Private strResourceId As String
    Public Property ResourceId() As String
        Get
            Return strResourceId
        End Get
        Set(value As String)
            strResourceId = value
        End Set
    End Property
#End Region

End Class
