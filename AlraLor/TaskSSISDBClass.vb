''' <summary>
''' Holds the settings for an SSIS catalog package task. They are connection and credential ids, the
''' catalog (default "SSISDB"), the architecture (default xAny), folder, project, package and
''' environment names, and separate package and project parameter lists. Clone starts from a
''' memberwise copy, which would share both lists with the source. It then gives the copy two new
''' lists and fills them with each parameter's CloneType result. The string fields stay shared,
''' which is harmless because strings are immutable.
''' </summary>
Public Class TaskSSISDBClass
    Implements ICloneable

#Region "Variables"
    Private strConnection As String = String.Empty
    Private strCredential As String = String.Empty
    Private strCatalog As String = "SSISDB"
    Private typArchitecture As EnumClass.ArchitectureT = EnumClass.ArchitectureT.xAny
    Private strFolder As String = String.Empty
    Private strProjectName As String = String.Empty
    Private strPackageName As String = String.Empty
    ''' <summary>
    ''' Both parameter lists start empty, so Clone can enumerate them without a null check unless a
    ''' setter assigns Nothing.
    ''' </summary>
    Private lstPackageParameters As New List(Of SQLParameterClass)
    Private lstProjectParameters As New List(Of SQLParameterClass)
    Private strEnvironment As String = String.Empty
#End Region

#Region "Public Properties"
    Public Property Connection As String
        Get
            Return strConnection
        End Get
        Set(value As String)
            strConnection = value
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

    Public Property Architecture As EnumClass.ArchitectureT
        Get
            Return typArchitecture
        End Get
        Set(value As EnumClass.ArchitectureT)
            typArchitecture = value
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

    Public Property Environment As String
        Get
            Return strEnvironment
        End Get
        Set(value As String)
            strEnvironment = value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim objTaskSSISDBClass As New TaskSSISDBClass
        ' At this point the copy still shares both parameter lists with Me; the steps below
        ' replace them before the copy is returned.
        objTaskSSISDBClass = Me.MemberwiseClone
        'Create new lists
        objTaskSSISDBClass.PackageParameters = New List(Of SQLParameterClass)
        'Clone all objects in the list
        For Each typSQLParameter As SQLParameterClass In Me.PackageParameters
            ' The loop reads from Me and adds to the copy's new list. For example, a source with 3
            ' package parameters gives a copy with 3 new entries, and the source list keeps its 3.
            objTaskSSISDBClass.PackageParameters.Add(typSQLParameter.CloneType)
        Next

        ' Replacing the list first is required: if the copy kept the shared list, each Add would
        ' change the list being enumerated, and List(Of T) would throw InvalidOperationException.
        objTaskSSISDBClass.ProjectParameters = New List(Of SQLParameterClass)
        ' If ProjectParameters had been set to Nothing, this loop throws NullReferenceException.
        For Each typSQLParameter As SQLParameterClass In Me.ProjectParameters
            objTaskSSISDBClass.ProjectParameters.Add(typSQLParameter.CloneType)
        Next

        Return objTaskSSISDBClass
    End Function

    ''' <summary>
    ''' Returning Clone's Object result as TaskSSISDBClass relies on implicit narrowing conversion.
    ''' </summary>
    Public Function CloneType() As TaskSSISDBClass
        Return Me.Clone()
    End Function
End Class
