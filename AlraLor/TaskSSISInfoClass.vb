''' <summary>
''' Holds the settings for running an SSIS package: where the package lives, its path and name, an
''' optional configuration file, the SQL Server version, network and SQL credentials, parameters and
''' a package password. Credentials and the password are each kept in two forms side by side, an
''' encrypted one and a decrypted counterpart, and nothing here keeps each pair in step. Clone
''' returns Object and has no typed CloneType, so callers cast it themselves; the clone shares the
''' Parameters list and every credential object with the original.
''' </summary>
<Serializable()> _
Public Class TaskSSISInfoClass
    Implements ICloneable
    ''' <summary>
    ''' This field has no initialiser, so PackageLocation starts at its enum's zero value, while
    ''' SQLServerVersion defaults to SQL2005.
    ''' </summary>
    Private typPackageLocation As TaskSSISClass.SSISPackageLocationT
    Private strPackagePath As String

    Private strPackageName As String
    Private bolLoadConfigFile As Boolean
    Private strConfigFilePath As String


    Private typSQLServerVersion As TaskSSISClass.SQLServerVersionT = TaskSSISClass.SQLServerVersionT.SQL2005

    ''' <summary>
    ''' All four credential fields start as Nothing until they are set.
    ''' </summary>
    Private typNetworkCredentialDecrypted As NetworkCredentialDecryptedClass
    Private typNetworkCredential As NetworkCredentialClass
    Private typSQLCredentialDecrypted As NetworkCredentialDecryptedClass
    Private typSQLCredential As NetworkCredentialClass


    ''' <summary>
    ''' This is a public field, not a property; it is created once per instance and a clone holds
    ''' the same list, so adding a parameter to one adds it to both.
    ''' </summary>
    Public Parameters As New List(Of SQLParameterClass)

    Private bytPassword As Byte()
    ''' <summary>
    ''' It stays Nothing until set; the class never derives it from Password.
    ''' </summary>
    Private strPasswordDecrypted As String

#Region "Properties"


    Public Property NetworkCredential _
As NetworkCredentialClass
        Get
            Return Me.typNetworkCredential
        End Get
        Set(value As NetworkCredentialClass)
            Me.typNetworkCredential = Value
        End Set
    End Property

    Public Property NetworkCredentialDecrypted _
As NetworkCredentialDecryptedClass
        Get
            Return Me.typNetworkCredentialDecrypted
        End Get
        Set(value As NetworkCredentialDecryptedClass)
            Me.typNetworkCredentialDecrypted = Value
        End Set
    End Property
    Public Property SQLCredentialDecrypted _
As NetworkCredentialDecryptedClass
        Get
            Return Me.typSQLCredentialDecrypted
        End Get
        Set(value As NetworkCredentialDecryptedClass)
            Me.typSQLCredentialDecrypted = Value
        End Set
    End Property

    Public Property SQLCredential _
       As NetworkCredentialClass
        Get
            Return Me.typSQLCredential
        End Get
        Set(value As NetworkCredentialClass)
            Me.typSQLCredential = Value
        End Set
    End Property

    Public Property LoadConfigFile _
    As Boolean

        Get
            Return Me.bolLoadConfigFile
        End Get
        Set(value As Boolean)
            Me.bolLoadConfigFile = Value
        End Set
    End Property

    Public Property ConfigFilePath _
       As String

        Get
            Return Me.strConfigFilePath
        End Get
        Set(value As String)
            Me.strConfigFilePath = Value
        End Set
    End Property

    Public Property PackagePath _
As String
        Get
            Return Me.strPackagePath
        End Get
        Set(value As String)
            Me.strPackagePath = Value
        End Set
    End Property
    Public Property PackageName _
As String
        Get
            Return Me.strPackageName
        End Get
        Set(value As String)
            Me.strPackageName = Value
        End Set
    End Property

    Public Property Password As Byte()
        Get
            Return Me.bytPassword
        End Get
        Set(value As Byte())
            Me.bytPassword = value
        End Set
    End Property

    Public Property PasswordDecrypted As String
        Get
            Return Me.strPasswordDecrypted
        End Get
        Set(value As String)
            Me.strPasswordDecrypted = value
        End Set
    End Property

    Public Property PackageLocation _
       As TaskSSISClass.SSISPackageLocationT
        Get
            Return Me.typPackageLocation
        End Get
        Set(value As TaskSSISClass.SSISPackageLocationT)
            Me.typPackageLocation = Value
        End Set
    End Property

    Public Property SQLServerVersion _
       As TaskSSISClass.SQLServerVersionT
        Get
            Return Me.typSQLServerVersion
        End Get
        Set(value As TaskSSISClass.SQLServerVersionT)
            Me.typSQLServerVersion = Value
        End Set
    End Property

#End Region

#Region "Clone"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

#End Region

End Class
