''' <summary>
''' CloudFolders starts as an empty list. Success starts False and ErrorString Nothing until set.
''' </summary>
<Serializable()> _
Public Class CloudGetFoldersResultClass

#Region "Properties"
    Private lstCloudFolders As New List(Of CloudFolderClass)
    ''' <summary>
    ''' The getter hands out the stored list itself, not a copy, so adding to CloudFolders changes
    ''' this result; the setter also accepts Nothing, after which the getter returns Nothing.
    ''' </summary>
    Public Property CloudFolders() As List(Of CloudFolderClass)
        Get
            Return lstCloudFolders
        End Get
        Set(ByVal value As List(Of CloudFolderClass))
            lstCloudFolders = value
        End Set
    End Property

    Private bolSuccess As Boolean
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(ByVal value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Private strErrorString As String
    ''' <summary>
    ''' Success and ErrorString are set independently, and nothing here keeps a False Success paired
    ''' with a non-empty ErrorString.
    ''' </summary>
    Public Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(ByVal value As String)
            strErrorString = value
        End Set
    End Property
#End Region

End Class
