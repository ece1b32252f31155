''' <summary>
''' Holds the application names, product name, two contact addresses, a splash image path and a
''' links flag. Each starts with a built-in default that a caller may overwrite through its
''' property. No member reads another, so each value is independent of the rest.
''' </summary>
Public Class CustomizationClass

#Region "Variables - Public"
    Private strClientAppName As String = "AlraLor - Client"
    Private strServerAppName As String = "AlraLor - Server"
    Private strProductName As String = "AlraLor"
    Private strSupportEmail As String = "support@scheduler.example"
    Private strSalesEmail As String = "sales@scheduler.example"
    ''' <summary>
    ''' Relative path with a backslash separator; it has to be joined to a base folder before use,
    ''' and it is not checked for existence here.
    ''' </summary>
    Private strSplashRelativePath As String = "img\400x250.bmp"
    ''' <summary>
    ''' Starts True, the only Boolean here, and nothing in this class changes it after construction.
    ''' </summary>
    Private bolShowLinks As Boolean = True
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property ClientAppName() As String
        Get
            Return strClientAppName
        End Get
        Set(ByVal value As String)
            strClientAppName = value
        End Set
    End Property

    Public Property ServerAppName() As String
        Get
            Return strServerAppName
        End Get
        Set(ByVal value As String)
            strServerAppName = value
        End Set
    End Property

    Public Property ProductName() As String
        Get
            Return strProductName
        End Get
        Set(ByVal value As String)
            strProductName = value
        End Set
    End Property

    Public Property SupportEmail() As String
        Get
            Return strSupportEmail
        End Get
        Set(ByVal value As String)
            strSupportEmail = value
        End Set
    End Property

    Public Property SalesEmail() As String
        Get
            Return strSalesEmail
        End Get
        Set(ByVal value As String)
            strSalesEmail = value
        End Set
    End Property

    Public Property SplashRelativePath() As String
        Get
            Return strSplashRelativePath
        End Get
        Set(ByVal value As String)
            strSplashRelativePath = value
        End Set
    End Property

    Public Property ShowLinks() As Boolean
        Get
            Return bolShowLinks
        End Get
        Set(ByVal value As Boolean)
            bolShowLinks = value
        End Set
    End Property
#End Region 'Properties - Public
End Class
