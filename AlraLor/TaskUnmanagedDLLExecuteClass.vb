''' <summary>
''' Describes a call to a function in an unmanaged DLL: file path, function name, target
''' architecture, calling convention, credential, return TypeCode and parameter list, plus a
''' ReflectionOutputClass. Left unset, a call is StdCall, returns Int32 and targets xAny. Clone
''' copies the object and gives it a new parameter list built from each parameter's CloneType.
''' </summary>
<Serializable()> _
Public Class TaskUnmanagedDLLExecuteClass : Implements ICloneable


#Region "Declarations"

    ''' <summary>
    ''' DLL path
    ''' </summary>
    ''' <remarks></remarks>
    Private strPath As String


    ''' <summary>
    ''' Function name
    ''' </summary>
    ''' <remarks></remarks>
    Private strFunctionName As String

    Private typAssemblyBitSize As EnumClass.ArchitectureT = EnumClass.ArchitectureT.xAny

    Private typCallingConvention As CallingConventionT = CallingConventionT.StdCall

    Private strCredential As String = String.Empty

    ''' <summary>
    ''' Return type
    ''' </summary>
    ''' <remarks></remarks>
    Private typReturnType As TypeCode = TypeCode.Int32

    Private lstParameters As New List(Of FunctionParameterClass)

    Private typReflectionOutput As New ReflectionOutputClass
#End Region

#Region "Properties"
    Public Enum CallingConventionT
        Cdecl
        FastCall
        StdCall
        ThisCall
        Winapi
    End Enum


    Public Property AssemblyBitSize() As EnumClass.ArchitectureT
        Get
            Return typAssemblyBitSize
        End Get
        Set(ByVal Value As EnumClass.ArchitectureT)
            typAssemblyBitSize = Value
        End Set
    End Property

    Public Property CallingConvention() As CallingConventionT
        Get
            Return Me.typCallingConvention
        End Get
        Set(ByVal value As CallingConventionT)
            Me.typCallingConvention = value

        End Set
    End Property

    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value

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

    Public Property Path() As String
        Get
            ' Assigning to the property name sets the value the getter returns, the same as Return
            ' strPath.
            Path = strPath
        End Get
        Set(ByVal Value As String)
            strPath = Value
        End Set
    End Property

    Public Property FunctionName() As String
        Get
            FunctionName = strFunctionName
        End Get
        Set(ByVal Value As String)
            strFunctionName = Value
        End Set
    End Property

    Public Property ReturnType() As TypeCode
        Get
            Return typReturnType
        End Get
        Set(ByVal value As TypeCode)
            typReturnType = value
        End Set
    End Property

    Public Property Parameters() As List(Of FunctionParameterClass)
        Get
            Parameters = lstParameters
        End Get
        Set(ByVal Value As List(Of FunctionParameterClass))
            lstParameters = Value
        End Set
    End Property

#End Region


#Region "Public Methods"

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim udee As New TaskUnmanagedDLLExecuteClass

        Dim tFunctionParam As FunctionParameterClass

        ' Shallow copy: strings, settings and the ReflectionOutput reference carry over as they
        ' are; only Parameters is replaced next.
        udee = CType(Me.MemberwiseClone(), TaskUnmanagedDLLExecuteClass)

        'Clone the parameters
        udee.Parameters = New List(Of FunctionParameterClass)

        ' Parameters must not be Nothing here, or the loop throws.
        For Each tFunctionParam In Me.Parameters
            udee.Parameters.Add(tFunctionParam.CloneType())
        Next

        Return udee
    End Function

    ''' <summary>
    ''' Typed wrapper over Clone so callers avoid a cast.
    ''' </summary>
    Public Function CloneType() As TaskUnmanagedDLLExecuteClass
        Return CType(Me.Clone, TaskUnmanagedDLLExecuteClass)
    End Function

    Sub New()

    End Sub

#End Region


End Class
