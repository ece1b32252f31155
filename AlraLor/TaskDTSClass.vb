''' <summary>
''' Holds the settings for running a DTS package: its storage location, path and name, two
''' credential strings and a list of SQL parameter objects. Clone is shallow, so the copy and the
''' source hold the same Parameters list object, and changes to its items or membership show in
''' both.
''' </summary>
<Serializable()> _
Public Class TaskDTSClass
    Implements ICloneable

    'old, use windows logged creds
    Private _Credential As String = String.Empty
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property
    'Sql Login
    Private _SQLCredential As String = String.Empty
    Public Property SQLCredential() As String
        Get
            Return _SQLCredential
        End Get
        Set(ByVal value As String)
            _SQLCredential = value
        End Set
    End Property
    Private _PackagePath As String
    Public Property PackagePath() As String
        Get
            Return _PackagePath
        End Get
        Set(ByVal value As String)
            _PackagePath = value
        End Set
    End Property

    Private _PackageName As String
    Public Property PackageName() As String
        Get
            Return _PackageName
        End Get
        Set(ByVal value As String)
            _PackageName = value
        End Set
    End Property

    ''' <summary>
    ''' With no initializer it starts at File, the first member, whose value is 0.
    ''' </summary>
    Private _PackageLocation As DTSPackageLocationT
    Public Enum DTSPackageLocationT
        File
        Database
        DTSServer
        Repository
    End Enum

    Public Property PackageLocation() As DTSPackageLocationT
        Get
            Return _PackageLocation
        End Get
        Set(ByVal value As DTSPackageLocationT)
            _PackageLocation = value
        End Set
    End Property

    ''' <summary>
    ''' Created for each instance; as a public field it is serialized along with the properties.
    ''' </summary>
    Public Parameters As New List(Of SQLParameterClass)

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim Copy As TaskDTSClass
        Copy = MyBase.MemberwiseClone()
        Return Copy
    End Function
End Class
