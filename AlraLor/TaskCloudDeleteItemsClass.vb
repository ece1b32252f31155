''' <summary>
''' Shallow clone; every field is a string, boolean or enum, so nothing mutable is shared.
''' </summary>
<Serializable()> _
Public Class TaskCloudDeleteItemsClass
    Implements ICloneable

#Region "Properties"

    ''' <summary>
    ''' Connection starts as Nothing while Bucket and SourceFolder start as String.Empty, so a test
    ''' for a missing value has to handle both Nothing and "".
    ''' </summary>
    Private strConnection As String
    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(ByVal value As String)
            strConnection = value
        End Set
    End Property

    Private strBucket As String = String.Empty
    ''' <summary>
    ''' Bucket has no access modifier; a property in a class defaults to Public, so it is as visible
    ''' as the others.
    ''' </summary>
    Property Bucket() As String
        Get
            Return strBucket
        End Get
        Set(value As String)
            strBucket = value
        End Set
    End Property

    Private typContentFilterType As FileFilterClass.ContentFilterT = FileFilterClass.ContentFilterT.Files
    Public Property ContentFilterType() As FileFilterClass.ContentFilterT
        Get
            Return typContentFilterType
        End Get
        Set(ByVal value As FileFilterClass.ContentFilterT)
            typContentFilterType = value
        End Set
    End Property

    ''' <summary>
    ''' Starts empty, while ResourceId starts as Nothing.
    ''' </summary>
    Private strSourceFolder As String = String.Empty
    Public Property SourceFolder() As String
        Get
            Return strSourceFolder
        End Get
        Set(ByVal value As String)
            strSourceFolder = value
        End Set
    End Property

    ''' <summary>
    ''' SourceFolder and ResourceId are stored independently; setting one neither clears nor
    ''' overrides the other, and both are kept.
    ''' </summary>
    Private strResourceId As String
    Public Property ResourceId() As String
        Get
            Return strResourceId
        End Get
        Set(ByVal value As String)
            strResourceId = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "*", the wildcard matching any name.
    ''' </summary>
    Private strSourceFileMask As String = "*"
    ''' <summary>
    ''' The mask is stored exactly as given; nothing here rejects Nothing or an empty string, so the
    ''' "*" default holds only until a caller overwrites it.
    ''' </summary>
    Public Property SourceFileMask() As String
        Get
            Return strSourceFileMask
        End Get
        Set(ByVal value As String)
            strSourceFileMask = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults are no subfolders, case-sensitive matching and Files as the content filter.
    ''' </summary>
    Private bolIncludeSubFolders As Boolean = False
    Public Property IncludeSubFolders() As Boolean
        Get
            Return bolIncludeSubFolders
        End Get
        Set(ByVal value As Boolean)
            bolIncludeSubFolders = value
        End Set
    End Property

    Private bolCaseSensitive As Boolean = True
    Public Property CaseSensitive() As Boolean
        Get
            Return bolCaseSensitive
        End Get
        Set(ByVal value As Boolean)
            bolCaseSensitive = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Unlike the TaskAD classes, this class has no base class of its own, only Object. CloneType
    ''' returns the copy already typed as this class, so callers need no cast.
    ''' </summary>
    Public Shadows Function CloneType() As TaskCloudDeleteItemsClass
        Return CType(Clone(), TaskCloudDeleteItemsClass)
    End Function

    ''' <summary>
    ''' MemberwiseClone is Protected on Object, so this public method exposes it. It copies all
    ''' eight fields, and because they are strings, booleans or an enum, changing a property on the
    ''' copy leaves the original as it was.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

End Class
