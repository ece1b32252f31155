''' <summary>
''' TaskAssemblyExecuteClass Class
''' </summary>
<Serializable()> Public Class TaskAssemblyExecuteClass
   Implements ICloneable


   ''' <summary>
   ''' CredentialId starts as an empty string; ClassName stays Nothing until set.
   ''' </summary>
   Private strCredentialId, strClassName As String
   ''' <summary>
   ''' The constructor leaves this Nothing, so readers of MethodInfo must handle an unset method.
   ''' </summary>
   Private typMethodInfo As MRMethod
   Private bolShowPublicTypes, bolShowPublicMethods As Boolean
   Private typReflectionOutput As ReflectionOutputClass


   ''' <summary>
   ''' Both visibility flags default to True, and a ReflectionOutputClass instance is created, so
   ''' ReflectionOutput is not Nothing on a fresh object.
   ''' </summary>
   Public Sub New()
      strCredentialId = String.Empty
      bolShowPublicTypes = True
      bolShowPublicMethods = True
      typReflectionOutput = New ReflectionOutputClass
   End Sub

   Public Property CredentialId() As String
      Get
         Return strCredentialId
      End Get
      Set(ByVal Value As String)
         strCredentialId = Value
      End Set
   End Property

   Public Property ClassName() As String
      Get
         Return strClassName
      End Get
      Set(ByVal Value As String)
         strClassName = Value
      End Set
   End Property

   Public Property MethodInfo() As MRMethod
      Get
         Return typMethodInfo
      End Get
      Set(ByVal Value As MRMethod)
         typMethodInfo = Value
      End Set
   End Property

   Public Property ShowPublicTypes() As Boolean
      Get
         Return bolShowPublicTypes
      End Get
      Set(ByVal value As Boolean)
         bolShowPublicTypes = value
      End Set
   End Property

   Public Property ShowPublicMethods() As Boolean
      Get
         Return bolShowPublicMethods
      End Get
      Set(ByVal value As Boolean)
         bolShowPublicMethods = value
      End Set
   End Property

   Public Property ReflectionOutput() As ReflectionOutputClass
      Get
         Return typReflectionOutput
      End Get
      Set(ByVal value As ReflectionOutputClass)
         typReflectionOutput = value
      End Set
   End Property

   ''' <summary>
   ''' Casts Clone's result with DirectCast, which succeeds because MemberwiseClone returns an
   ''' object of the same runtime type.
   ''' </summary>
   Public Function CloneType() As TaskAssemblyExecuteClass
      Dim objClone As New TaskAssemblyExecuteClass
      objClone = DirectCast(Clone(), TaskAssemblyExecuteClass)
      Return objClone
   End Function

   ''' <summary>
   ''' The copy is shallow: MethodInfo and ReflectionOutput are the same objects in the copy and the
   ''' original, so changing either one through the copy also changes the source.
   ''' </summary>
   Public Function Clone() As Object Implements System.ICloneable.Clone
      Return MemberwiseClone()
   End Function

End Class
