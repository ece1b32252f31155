Imports System.Reflection

''' <summary>
''' One reflected type and the methods it declares. Instances sort by Name.
''' </summary>
<Serializable()> Public Class MRType
    Implements IComparable(Of MRType)


#Region "Private Fields..."
    Private _Binding As BindingInfoClass
    Private m_name As String
    Private lstMethods As New List(Of MRMethod)
    Private m_simpleType As Boolean
#End Region

    Public Property BindingInfo As BindingInfoClass
        Get
            Return Me._Binding
        End Get
        Set(value As BindingInfoClass)
            Me._Binding = value
        End Set
    End Property


#Region "Constructors.."
    Public Sub New()

    End Sub

    Public Sub New(theAssembly As MRAssembly)
        Me._Binding = theAssembly.BindingInfo
    End Sub

    Public Sub New(typ As Type, showPublicMethods As Boolean, theAssembly As MRAssembly)
        Me._Binding = theAssembly.BindingInfo

        Name = typ.FullName
        ' SimpleType returns this flag.
        m_simpleType = typ.IsGenericType

        Me.GetMethods(showPublicMethods, typ)

    End Sub
#End Region

#Region "Get Methods.."
    ''' <summary>
    ''' When showPublicMethods is False, Xor adds NonPublic, because it is not yet in f.
    ''' </summary>
    Public Function GetMethods(showPublicMethods As Boolean, t As Type) As Boolean

        Dim f As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.InvokeMethod

        If showPublicMethods = False Then
            f = f Xor BindingFlags.NonPublic
        End If

        Dim result As Boolean

        For Each m As MethodInfo In t.GetMethods(f)
            ' Only methods whose declaring type's short name equals t.Name, ignoring case, are
            ' kept. This drops members inherited from other types, such as those from Object.
            If String.Compare(t.Name, m.DeclaringType.Name, True) = 0 Then
                'Validate the method	
                If Me.CheckForValidMethod(m.GetParameters()) Then
                    'Add the method	
                    Me.MRMethods.Add(New MRMethod(m, Me))
                End If
            End If
        Next

        Return result

    End Function

    ''' <summary>
    ''' Wraps theMethod in a new MRMethod bound to this type.
    ''' </summary>
    Public Sub AddMethod(theMethod As MRMethod)
        Me.MRMethods.Add(New MRMethod(theMethod, Me))
    End Sub


    Private Function CheckForValidMethod(paramsInfo As ParameterInfo()) As Boolean

        For Each p As ParameterInfo In paramsInfo
            If ValidateParam(p) = False Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Methods taking IAsyncResult or AsyncCallback, the Begin/End asynchronous pattern, are
    ''' rejected. The match is case-sensitive on the short type name.
    ''' </summary>
    Private Function ValidateParam(paramInfo As ParameterInfo) As Boolean

        If String.Compare(paramInfo.ParameterType.Name, "IAsyncResult", False) = 0 _
            Or String.Compare(paramInfo.ParameterType.Name, "AsyncCallback", False) = 0 Then
            Return False
        End If

        Return True

    End Function
#End Region


#Region "Simple Type..."
    ''' <summary>
    ''' pType is not read. The result is the IsGenericType value set in the constructor.
    ''' </summary>
    Public Function SimpleType(ByVal pType As String) As Boolean
        Return m_simpleType
    End Function
#End Region

#Region " Public Properties... "
    ''' <summary>
    ''' The name of the class including assembly prefix . Should be set rather on object creation
    ''' </summary>
    ''' <returns>string containing name of class including namespace </returns>
    ''' <remarks>used to identify the name of the type excluding it's location</remarks>
    Public Property Name() As String
        Get
            Return m_name
        End Get
        Set(ByVal value As String)
            m_name = value
        End Set
    End Property


    ''' <summary>
    ''' The collection of Methods available on this object as a list of MRMethod
    ''' </summary>
    ''' <returns>list of available methods on the object</returns>
    ''' <remarks> This is set at object creation</remarks>
    Public Property MRMethods() As List(Of MRMethod)
        Get
            Return lstMethods
        End Get
        Set(ByVal value As List(Of MRMethod))
            lstMethods = value
        End Set
    End Property

#End Region

#Region " IComparer Intefrace support... "

    Public Function CompareTo(ByVal other As MRType) As Integer Implements IComparable(Of MRType).CompareTo
        'Implements the IComparable interface sorting on name 

        Return Me.Name.CompareTo(other.Name)
    End Function

#End Region

End Class
