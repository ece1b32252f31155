''' <summary>
''' Settings for invoking a web service method. Both Show flags default to True, and ClassName
''' starts as Nothing.
''' </summary>
<Serializable()> _
Public Class TaskWebServiceClass : Implements ICloneable


#Region "Declarations"

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, unlike ClassName.
    ''' </summary>
    Private strCredentialId As String = String.Empty

    Private strClassName As String

    ''' <summary>
    ''' Starts as Nothing; Clone copies this reference, so both instances point to one MRMethod, and
    ''' MRMethod.CloneType is needed for a separate copy with its own Params list.
    ''' </summary>
    Private typMethodInfo As MRMethod

    Private bolShowPublicTypes As Boolean = True
    Private bolShowPublicMethods As Boolean = True

    ''' <summary>
    ''' Each instance built with New gets its own Proxy and ReflectionOutput, but MemberwiseClone
    ''' runs no field initializers, so a clone shares these objects.
    ''' </summary>
    Private typProxy As New ProxyClass

    Private typReflectionOutput As New ReflectionOutputClass


#End Region

#Region "Properties"

    Public Property CredentialId() As String
        Get
            Return Me.strCredentialId
        End Get
        Set(ByVal value As String)
            ' The value is stored as given, with no checks, so Nothing is accepted.
            Me.strCredentialId = value

        End Set
    End Property

    Public Property ClassName() As String
        Get
            Return Me.strClassName
        End Get
        Set(ByVal value As String)
            Me.strClassName = value

        End Set
    End Property

    Public Property MethodInfo() As MRMethod
        Get
            Return Me.typMethodInfo
        End Get
        Set(ByVal value As MRMethod)
            Me.typMethodInfo = value

        End Set
    End Property

    Public Property ShowPublicTypes() As Boolean
        Get
            Return Me.bolShowPublicTypes
        End Get
        Set(ByVal value As Boolean)
            Me.bolShowPublicTypes = value

        End Set
    End Property

    Public Property ShowPublicMethods() As Boolean
        Get
            Return Me.bolShowPublicMethods
        End Get
        Set(ByVal value As Boolean)
            Me.bolShowPublicMethods = value

        End Set
    End Property

    Public Property Proxy() As ProxyClass
        Get
            Return Me.typProxy
        End Get
        Set(ByVal value As ProxyClass)
            Me.typProxy = value

        End Set
    End Property

    Public Property ReflectionOutput() As ReflectionOutputClass
        Get
            Return Me.typReflectionOutput
        End Get
        Set(ByVal value As ReflectionOutputClass)
            Me.typReflectionOutput = value

        End Set
    End Property

    ''' <summary>
    ''' Nested, so outside code refers to it as TaskWebServiceClass.WebMethodExecutionPreference;
    ''' AsPerLoaderOptions has the value 0 and is the default for an unset field.
    ''' </summary>
    Public Enum WebMethodExecutionPreference
        AsPerLoaderOptions
        AlwaysExecuteInProcess
    End Enum

#End Region

#Region "Public Methods"

    Public Function CloneType() As TaskWebServiceClass
        Dim tws As New TaskWebServiceClass
        ' Only casts Clone's result to the concrete type, so the returned copy is exactly as
        ' shallow as Clone's.
        tws = CType(Me.Clone(), TaskWebServiceClass)

        Return tws
    End Function

    ''' <summary>
    ''' Shallow copy: MethodInfo, Proxy and ReflectionOutput are the same objects in both instances,
    ''' so editing one through the clone changes the original.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        ' Setting a property on the clone replaces only the clone's field; only changes made
        ' inside the shared objects show up in the original.
        Return Me.MemberwiseClone()
    End Function

#End Region

End Class
