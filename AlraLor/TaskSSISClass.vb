''' <summary>
''' Stores the settings of a package-run task: where the package is kept (file, database, DTS server
''' or repository), its path and name, whether to load a configuration file and from which path, two
''' credential strings and a list of SQL parameters. Nothing here acts on these values; they are
''' only held for property access and serialization. PackageLocation starts at File, the first enum
''' member, because its field has no initializer, and the path, name and config path start as
''' Nothing while both credentials start empty. Clone is a MemberwiseClone, so a copy shares the
''' same Parameters list with the original.
''' </summary>
<Serializable()> _
Public Class TaskSSISClass
    Implements ICloneable

    Enum SQLServerVersionT
        SQL2005
    End Enum

    Enum SSISPackageLocationT
        File
        Database
        DTSServer
        Repository
    End Enum

    Private _PackageLocation As TaskSSISClass.SSISPackageLocationT
    Private _Credential As String = String.Empty
    Private _PackagePath As String
    Private _PackageName As String
    Private _LoadConfigFile As Boolean
    Private _ConfigFilePath As String
    Private _SQLCredential As String = String.Empty

    Public Parameters As List(Of SQLParameterClass) = New List(Of SQLParameterClass)()

    Public Property LoadConfigFile() As Boolean
        Get
            Return _LoadConfigFile
        End Get
        Set(ByVal Value As Boolean)
            _LoadConfigFile = Value
        End Set
    End Property

    Public Property ConfigFilePath() As String
        Get
            Return _ConfigFilePath
        End Get
        Set(ByVal Value As String)
            _ConfigFilePath = Value
        End Set
    End Property

    Public Property PackagePath() As String
        Get
            Return _PackagePath
        End Get
        Set(ByVal Value As String)
            _PackagePath = Value
        End Set
    End Property

    Public Property PackageName() As String
        Get
            Return _PackageName
        End Get
        Set(ByVal Value As String)
            _PackageName = Value
        End Set
    End Property

    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal Value As String)
            _Credential = Value
        End Set
    End Property

    Public Property SQLCredential() As String
        Get
            Return _SQLCredential
        End Get
        Set(ByVal Value As String)
            _SQLCredential = Value
        End Set
    End Property

    Public Property PackageLocation() As TaskSSISClass.SSISPackageLocationT
        Get
            Return _PackageLocation
        End Get
        Set(ByVal Value As TaskSSISClass.SSISPackageLocationT)
            _PackageLocation = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
