' Describes a request to inspect an assembly, either a file or a web service, together with the
' options the inspection should use. These options are the credential to apply, whether public
' types and methods are wanted, the web security method, a proxy, a WCF flag, and the job and task
' identifiers the request belongs to. It is a serializable record with no logic of its own, so the
' constructor's defaults are what any unset property returns.
Namespace Messages

   <Serializable()> Public Class AssemblyInfoGetClass

      ''' <summary>
      ''' Assembly type
      ''' </summary>
      Public Enum AssemblyT
         File
         Webservice
      End Enum

      Private typAssemblyType As AssemblyT
      Private strPath, strCredentialId As String
      Private bolGetPublicTypes, bolGetPublicMethods As Boolean
      ''' <summary>
      ''' The constructor does not set this, so it holds the zero value of
      ''' MRMethod.WebSecurityMethodT.
      ''' </summary>
      Private typWebSecurityMethod As MRMethod.WebSecurityMethodT
      Private typProxy As ProxyClass
      Private bolIsWCF As Boolean
      Private strJobId, strTaskId As String

      ''' <summary>
      ''' Defaults ask for a file, with both public types and public methods listed and no
      ''' credential. A ProxyClass instance is created, so Proxy is not Nothing unless a caller sets
      ''' it so. JobId and TaskId start empty, while Path starts as Nothing and IsWCF as False.
      ''' </summary>
      Public Sub New()
         typAssemblyType = AssemblyT.File
         strCredentialId = String.Empty
         bolGetPublicTypes = True
         bolGetPublicMethods = True
         typProxy = New ProxyClass
         strJobId = ""
         strTaskId = ""
      End Sub

      ''' <summary>
      ''' Assembly type
      ''' </summary>
      Public Property AssemblyType() As AssemblyT
         Get
            Return typAssemblyType
         End Get
         Set(ByVal value As AssemblyT)
            typAssemblyType = value
         End Set
      End Property

      ''' <summary>
      ''' Path to execute on
      ''' </summary>
      Public Property Path() As String
         Get
            Return strPath
         End Get
         Set(ByVal value As String)
            strPath = value
         End Set
      End Property

      Public Property CredentialId() As String
         Get
            Return strCredentialId
         End Get
         Set(ByVal value As String)
            strCredentialId = value
         End Set
      End Property

      Public Property GetPublicTypes() As Boolean
         Get
            Return bolGetPublicTypes
         End Get
         Set(ByVal value As Boolean)
            bolGetPublicTypes = value
         End Set
      End Property

      Public Property GetPublicMethods() As Boolean
         Get
            Return bolGetPublicMethods
         End Get
         Set(ByVal value As Boolean)
            bolGetPublicMethods = value
         End Set
      End Property

      Public Property WebSecurityMethod() As MRMethod.WebSecurityMethodT
         Get
            Return typWebSecurityMethod
         End Get
         Set(ByVal value As MRMethod.WebSecurityMethodT)
            typWebSecurityMethod = value
         End Set
      End Property

      Public Property Proxy() As ProxyClass
         Get
            Return typProxy
         End Get
         Set(ByVal value As ProxyClass)
            typProxy = value
         End Set
      End Property

      Public Property IsWCF() As Boolean
         Get
            Return bolIsWCF
         End Get
         Set(ByVal value As Boolean)
            bolIsWCF = value
         End Set
      End Property

      Public Property JobId() As String
         Get
            Return strJobId
         End Get
         Set(ByVal value As String)
            strJobId = value
         End Set
      End Property


      ''' <summary>
      ''' JobId and TaskId are plain strings with no format check.
      ''' </summary>
      Public Property TaskId() As String
         Get
            Return strTaskId
         End Get
         Set(ByVal value As String)
            strTaskId = value
         End Set
      End Property

   End Class

End Namespace
