''' <summary>
''' Holds the settings for reading SSIS catalog information. It keeps a full connection string
''' rather than an id, plus the catalog scope, the architecture and one parameter list. The
''' credential appears in two forms, NetworkCredentialClass and NetworkCredentialDecryptedClass,
''' both Nothing until set, and the class does not derive one from the other. It has no Clone, so
''' passing an instance shares its parameter list.
''' </summary>
Public Class TaskSSISDBInfoClass

#Region "Variables"
    ''' <summary>
    ''' This field holds a complete connection string rather than a connection id, and it starts as
    ''' String.Empty.
    ''' </summary>
    Private strConnectionString As String = String.Empty
    Private typArchitecture As EnumClass.ArchitectureT = EnumClass.ArchitectureT.xAny
    Private strCatalog As String = "SSISDB"
    Private strFolder As String = String.Empty
    Private strProjectName As String = String.Empty
    Private strPackageName As String = String.Empty
    ''' <summary>
    ''' The decrypted and the stored credential are separate fields, and nothing here keeps them
    ''' consistent with each other.
    ''' </summary>
    Private typSQLCredentialDecrypted As NetworkCredentialDecryptedClass
    Private typSQLCredential As NetworkCredentialClass
    ''' <summary>
    ''' This class keeps a single parameter list, whereas TaskSSISDBClass splits package and project
    ''' parameters; the list starts empty.
    ''' </summary>
    Private lstParameters As New List(Of SQLParameterClass)
#End Region

#Region "Public Properties"
    Public Property ConnectionString As String
        Get
            Return strConnectionString
        End Get
        Set(value As String)
            strConnectionString = value
        End Set
    End Property

    Public Property Architecture As EnumClass.ArchitectureT
        Get
            Return typArchitecture
        End Get
        Set(value As EnumClass.ArchitectureT)
            typArchitecture = value
        End Set
    End Property

    Public Property Catalog As String
        Get
            Return strCatalog
        End Get
        Set(value As String)
            strCatalog = value
        End Set
    End Property

    Public Property Folder As String
        Get
            Return strFolder
        End Get
        Set(value As String)
            strFolder = value
        End Set
    End Property

    Public Property ProjectName As String
        Get
            Return strProjectName
        End Get
        Set(value As String)
            strProjectName = value
        End Set
    End Property

    Public Property PackageName As String
        Get
            Return strPackageName
        End Get
        Set(value As String)
            strPackageName = value
        End Set
    End Property

    Public Property SQLCredentialDecrypted As NetworkCredentialDecryptedClass
        Get
            Return typSQLCredentialDecrypted
        End Get
        Set(value As NetworkCredentialDecryptedClass)
            typSQLCredentialDecrypted = value
        End Set
    End Property

    Public Property SQLCredential As NetworkCredentialClass
        Get
            Return typSQLCredential
        End Get
        Set(value As NetworkCredentialClass)
            typSQLCredential = value
        End Set
    End Property

    Public Property Parameters As List(Of SQLParameterClass)
        Get
            Return lstParameters
        End Get
        Set(value As List(Of SQLParameterClass))
            lstParameters = value
        End Set
    End Property
#End Region

End Class
