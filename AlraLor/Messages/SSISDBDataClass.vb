' Carries a request for SSIS catalog information and its reply in one object. SSISDBInfoType
' chooses which kind of information is wanted. The connection, credential, catalog, folder,
' project and package strings narrow the scope. Names, PackageParameters, ProjectParameters,
' Success and ErrorString receive the outcome, so the same instance travels out and comes back
' filled.
Namespace Messages
Public Class SSISDBDataClass

    ''' <summary>
    ''' Lists the kinds of information a request can ask for; Catalogs is the first member and so
    ''' has the value 0.
    ''' </summary>
    Public Enum SSISDBInfoT
        Catalogs
        Folders
        Packages
        Projects
        PackageParameters
        ProjectParameters
        Environment
    End Enum

#Region "Variables"
    ''' <summary>
    ''' A new message asks for Catalogs unless the caller changes the type.
    ''' </summary>
    Private typSSISDBInfoType As SSISDBInfoT = SSISDBInfoT.Catalogs
    Private strConnectionId As String = String.Empty
    Private strCredential As String = String.Empty
    ''' <summary>
    ''' Catalog starts as the literal "SSISDB", so callers that leave it untouched target that
    ''' catalog name.
    ''' </summary>
    Private strCatalog As String = "SSISDB"
    Private strFolder As String = String.Empty
    Private strProjectName As String = String.Empty
    Private strPackageName As String = String.Empty
    ''' <summary>
    ''' The three lists are created empty, so readers can enumerate them without null checks unless
    ''' a setter later assigns Nothing.
    ''' </summary>
    Private lstNames As New List(Of String)
    Private lstPackageParameters As New List(Of SQLParameterClass)
    Private lstProjectParameters As New List(Of SQLParameterClass)
    ''' <summary>
    ''' Success starts True, so a responder has to set it False explicitly on failure; leaving the
    ''' default reports success.
    ''' </summary>
    Private bolSuccess As Boolean = True
    ''' <summary>
    ''' ErrorString has no initializer and stays Nothing, unlike the other strings here, which start
    ''' as String.Empty.
    ''' </summary>
    Private strErrorString As String
#End Region

#Region "Public Properties"
    Public Property SSISDBInfoType As SSISDBInfoT
        Get
            Return typSSISDBInfoType
        End Get
        Set(value As SSISDBInfoT)
            typSSISDBInfoType = value
        End Set
    End Property

    Public Property ConnectionId As String
        Get
            Return strConnectionId
        End Get
        Set(value As String)
            strConnectionId = value
        End Set
    End Property

    Public Property Credential As String
        Get
            Return strCredential
        End Get
        Set(value As String)
            strCredential = value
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

    ''' <summary>
    ''' The getter hands out the live list, so adding to the returned list changes this message
    ''' directly.
    ''' </summary>
    Public Property Names As List(Of String)
        Get
            Return lstNames
        End Get
        Set(value As List(Of String))
            lstNames = value
        End Set
    End Property

    Public Property PackageParameters As List(Of SQLParameterClass)
        Get
            Return lstPackageParameters
        End Get
        Set(value As List(Of SQLParameterClass))
            lstPackageParameters = value
        End Set
    End Property

    Public Property ProjectParameters As List(Of SQLParameterClass)
        Get
            Return lstProjectParameters
        End Get
        Set(value As List(Of SQLParameterClass))
            lstProjectParameters = value
        End Set
    End Property

    Public Property Success As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Public Property ErrorString As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property
#End Region

End Class
End Namespace
