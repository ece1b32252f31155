''' <summary>
''' Serializable settings for running a package from a catalog. They cover the connection string,
''' target architecture, the catalog, folder, project, package and environment names, and separate
''' parameter lists for the package and the project. Every string starts empty except Catalog, and
''' both lists start empty.
''' </summary>
<Serializable()> Public Class ProcessSSISDBTaskInfoClass

#Region "Variables - Public"
    'ProcessSSISDBTask
    Private strConnectionString As String = String.Empty
    ''' <summary>
    ''' Defaults to xAny rather than a fixed architecture.
    ''' </summary>
    Private typArchitecture As EnumClass.ArchitectureT = EnumClass.ArchitectureT.xAny
    ''' <summary>
    ''' The one non-empty default, so a caller that leaves it alone targets the SSISDB catalog.
    ''' </summary>
    Private strCatalog As String = "SSISDB"
    Private strFolder As String = String.Empty
    Private strProjectName As String = String.Empty
    Private strPackageName As String = String.Empty
    Private strEnvironment As String = String.Empty
    ''' <summary>
    ''' Package and project parameters are kept in two separate lists, so the same name may appear
    ''' in both. Each setter shares the caller's list rather than copying it, and SQLParameterClass
    ''' must be serializable for binary serialization of this class.
    ''' </summary>
    Private lstPackageParameters As New List(Of SQLParameterClass)
    Private lstProjectParameters As New List(Of SQLParameterClass)

#End Region 'Variables - Public

#Region "Properties - Public"

#Region "ProcessSSISDBTask"
    Public Property ConnectionString() As String
        Get
            Return strConnectionString
        End Get
        Set(ByVal value As String)
            strConnectionString = value
        End Set
    End Property

    Public Property Architecture() As EnumClass.ArchitectureT
        Get
            Return typArchitecture
        End Get
        Set(ByVal value As EnumClass.ArchitectureT)
            typArchitecture = value
        End Set
    End Property

    Public Property Catalog() As String
        Get
            Return strCatalog
        End Get
        Set(ByVal value As String)
            strCatalog = value
        End Set
    End Property

    Public Property Folder() As String
        Get
            Return strFolder
        End Get
        Set(ByVal value As String)
            strFolder = value
        End Set
    End Property

    Public Property ProjectName() As String
        Get
            Return strProjectName
        End Get
        Set(ByVal value As String)
            strProjectName = value
        End Set
    End Property

    Public Property PackageName() As String
        Get
            Return strPackageName
        End Get
        Set(ByVal value As String)
            strPackageName = value
        End Set
    End Property

    Public Property Environment() As String
        Get
            Return strEnvironment
        End Get
        Set(ByVal value As String)
            strEnvironment = value
        End Set
    End Property

    Public Property PackageParameters() As List(Of SQLParameterClass)
        Get
            Return lstPackageParameters
        End Get
        Set(ByVal value As List(Of SQLParameterClass))
            lstPackageParameters = value
        End Set
    End Property

    Public Property ProjectParameters() As List(Of SQLParameterClass)
        Get
            Return lstProjectParameters
        End Get
        Set(ByVal value As List(Of SQLParameterClass))
            lstProjectParameters = value
        End Set
    End Property

#End Region 'ProcessSSISDBTask
#End Region 'Properties - Public

End Class
