''' <summary>
''' Describes a .NET code task: source held as bytes, its language, the method name, named
''' parameters, assemblies to reference and a ReflectionOutputClass. Parameters are found by exact
''' name through GetParameter and GetParameterValue. ReferencedAssemblies fills in mscorlib.dll and
''' System.dll when the list is read empty or is assigned. Clone copies the object and gives it a
''' new parameter list.
''' </summary>
<Serializable()> _
Public Class TaskDotNETExecuteClass : Implements ICloneable

    Sub New()

    End Sub

    Private strCredential As String = String.Empty
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value

        End Set
    End Property


    Private typLanguage As LangT = LangT.CSharp
    Public Property Language() As LangT
        Get
            Return Me.typLanguage
        End Get
        Set(ByVal value As LangT)
            Me.typLanguage = value

        End Set
    End Property


    Private byteCode() As Byte
    Public Property Code() As Byte()
        Get
            Return Me.byteCode
        End Get
        Set(ByVal value() As Byte)
            Me.byteCode = value

        End Set
    End Property


    Private strMethodName As String = String.Empty
    Public Property MethodName() As String
        Get
            Return Me.strMethodName
        End Get
        Set(ByVal value As String)
            Me.strMethodName = value

        End Set
    End Property

    Private lstParameters As New List(Of DotNetParameterClass)
    Public Property Parameters() As List(Of DotNetParameterClass)
        Get
            Return lstParameters
        End Get
        Set(ByVal Value As List(Of DotNetParameterClass))
            lstParameters = Value
        End Set
    End Property


    ''' <summary>
    ''' Linear search for the first parameter whose ParameterName equals the argument; Nothing comes
    ''' back both for no match and for a match holding Nothing, which GetParameter tells apart.
    ''' </summary>
    Public Function GetParameterValue(strParameterFullName As String) As Object

        For Each Param As DotNetParameterClass In Me.Parameters
            If Param.ParameterName = strParameterFullName Then
                Return Param.ObjectValue
            End If
        Next Param

        Return Nothing
    End Function


    Public Function GetParameter(strParameterFullName As String) As DotNetParameterClass

        For Each Param As DotNetParameterClass In Me.Parameters
            If Param.ParameterName = strParameterFullName Then
                Return Param
            End If
        Next Param

        Return Nothing
    End Function


    Private lstReferencesAssemblies As New List(Of String)
    Public Property ReferencedAssemblies() As List(Of String)
        Get
            ' Reading an empty list adds the two defaults to it in place, so even a read changes
            ' the stored list.
            If lstReferencesAssemblies.Count = 0 Then
                lstReferencesAssemblies.Add("mscorlib.dll")
                lstReferencesAssemblies.Add("System.dll")
            End If
            Return lstReferencesAssemblies
        End Get
        Set(ByVal value As List(Of String))

            ' The caller's list is changed in place before it is stored; a Nothing value throws
            ' here.
            If Not value.Contains("mscorlib.dll") Then
                value.Add("mscorlib.dll")
            End If

            If Not value.Contains("System.dll") Then
                value.Add("System.dll")
            End If


            Me.lstReferencesAssemblies = value

        End Set
    End Property

    Private typReflectionOutput As New ReflectionOutputClass
    Public Property ReflectionOutput() As ReflectionOutputClass
        Get
            Return Me.typReflectionOutput
        End Get
        Set(ByVal value As ReflectionOutputClass)
            Me.typReflectionOutput = value

        End Set
    End Property


    Public Function Clone() As Object Implements ICloneable.Clone
        ' Shallow copy: Code, ReferencedAssemblies and ReflectionOutput stay shared with the
        ' original, and only Parameters is rebuilt.
        Dim tdee As TaskDotNETExecuteClass = CType(Me.MemberwiseClone(), TaskDotNETExecuteClass)

        tdee.Parameters = New List(Of DotNetParameterClass)
        tdee.Parameters.Clear()

        ' Fills the new list from this object's parameters through each one's CloneType;
        ' Parameters must not be Nothing or the loop throws.
        For Each Param As DotNetParameterClass In Me.Parameters
            tdee.Parameters.Add(Param.CloneType())
        Next Param

        Return tdee
    End Function


    Public Function CloneType() As TaskDotNETExecuteClass
        Return CType(Me.Clone, TaskDotNETExecuteClass)
    End Function

    Public Enum LangT
        CSharp
        VBNet
    End Enum

End Class
