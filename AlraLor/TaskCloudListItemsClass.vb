''' <summary>
''' Holds the settings for a listing task: a connection, a bucket, a source folder, a file mask, a
''' content filter type, and whether to include subfolders and match case. The defaults are an empty
''' connection, bucket and folder, the mask "*", files only, no subfolders and case-sensitive
''' matching. Clone is a memberwise copy, and since every field is a string, enum or Boolean, the
''' copy acts independently of the original.
''' </summary>
<Serializable()> _
Public Class TaskCloudListItemsClass
    Implements ICloneable

#Region "Declarations"

    Private strConnection As String = String.Empty
    Private strBucket As String = String.Empty
    Private typContentFilterType As FileFilterClass.ContentFilterT = FileFilterClass.ContentFilterT.Files
    Private strSourceFolder As String = String.Empty
    ''' <summary>
    ''' ResourceId has no initialiser, so it reads Nothing until set, unlike the other strings,
    ''' which start empty.
    ''' </summary>
    Private strResourceId As String
    Private strSourceFileMask As String = "*"
    Private bolIncludeSubFolders As Boolean = False
    Private bolCaseSensitive As Boolean = True

#End Region

#Region "Properties"

    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(value As String)
            strConnection = value
        End Set
    End Property

    Public Property Bucket() As String
        Get
            Return strBucket
        End Get
        Set(value As String)
            strBucket = value
        End Set
    End Property

    Public Property ContentFilterType() As FileFilterClass.ContentFilterT
        Get
            Return typContentFilterType
        End Get
        Set(value As FileFilterClass.ContentFilterT)
            typContentFilterType = value
        End Set
    End Property

    Public Property SourceFolder() As String
        Get
            Return strSourceFolder
        End Get
        Set(value As String)
            strSourceFolder = value
        End Set
    End Property

    Public Property ResourceId() As String
        Get
            Return strResourceId
        End Get
        Set(value As String)
            strResourceId = value
        End Set
    End Property

    Public Property SourceFileMask() As String
        Get
            Return strSourceFileMask
        End Get
        Set(value As String)
            strSourceFileMask = value
        End Set
    End Property

    Public Property IncludeSubFolders() As Boolean
        Get
            Return bolIncludeSubFolders
        End Get
        Set(value As Boolean)
            bolIncludeSubFolders = value
        End Set
    End Property

    Public Property CaseSensitive() As Boolean
        Get
            Return bolCaseSensitive
        End Get
        Set(value As Boolean)
            bolCaseSensitive = value
        End Set
    End Property

    ''' <summary>
    ''' A typed wrapper over Clone, so callers skip the cast from Object.
    ''' </summary>
    Public Function CloneType() As TaskCloudListItemsClass
        Return DirectCast(Me.Clone(), TaskCloudListItemsClass)
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

#End Region
End Class
