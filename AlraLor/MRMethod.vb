''' <summary>
''' Describes one method, built either from a System.Reflection.MethodInfo or from stored names, and
''' carries its parameters as MRParam objects, web-service call settings and whether a run
''' succeeded. Each constructor that takes an MRType reads that type's BindingInfo, so theType
''' cannot be Nothing there. Two display strings coexist: MethodDisplayName is rebuilt from
''' ClassName, MethodName and parameter types on every read, while the private stored name gets a "(
''' n parameters )" suffix that GetSavedMethodName parses and GetMethodDisplayName reproduces. Clone
''' gives a copy whose Params is a new list.
''' </summary>
<Serializable()> _
Public Class MRMethod : Implements IComparable(Of MRMethod), ICloneable


#Region "Properties"

    Private _AssemblyName As String
    Private _AssemblyPath As String
    Private _ClassName As String
    Private _MethodName As String
    Private _MethodDisplayName As String
    Private _ReturnType As String
    Private _WebMethod As Boolean
    Private _WebServiceURI As String
    Private _ExecutedSuccessfully As Boolean
    Private _ExecutionErrors As String
    Private _Parameters As List(Of MRParam)

    Private _AssemblyEmbeddedInTrainingInfo As Boolean

    ''' <summary>
    ''' Defaults to 3600; the class only stores the value and applies no range check.
    ''' </summary>
    Private intTimeout As Integer = 3600
    Private _IsWCFMode As Boolean = False
    Private _SecurityMethod As WebSecurityMethodT = WebSecurityMethodT.None
    ''' <summary>
    ''' The property hands out and stores this same array reference, so a caller changing the
    ''' array's contents changes it here too.
    ''' </summary>
    Private bytSOAPHeaderText() As Byte

    Public Property Timeout() As Integer
        Get
            Return intTimeout
        End Get
        Set(ByVal value As Integer)
            intTimeout = value
        End Set
    End Property

    Public Property IsWcfMode() As Boolean
        Get
            Return _IsWCFMode
        End Get
        Set(ByVal value As Boolean)
            _IsWCFMode = value
        End Set
    End Property

    Public Property SecurityMethod() As WebSecurityMethodT
        Get
            Return _SecurityMethod
        End Get
        Set(ByVal value As WebSecurityMethodT)
            _SecurityMethod = value
        End Set
    End Property

    Public Property SOAPHeader() As Byte()
        Get
            Return bytSOAPHeaderText
        End Get
        Set(ByVal value As Byte())
            bytSOAPHeaderText = value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the constructors that take an MRType; the parameterless constructor leaves it
    ''' Nothing.
    ''' </summary>
    Private _TheType As MRType
    Protected ReadOnly Property TheType() As MRType
        Get
            Return _TheType
        End Get
    End Property

    Private _Binding As New BindingInfoClass
    Public Property BindingInfo() As BindingInfoClass
        Get
            Return _Binding
        End Get
        Set(ByVal Value As BindingInfoClass)
            _Binding = Value
        End Set
    End Property

    Public Property AssemblyEmbeddedInTrainingInfo() As Boolean
        Get
            Return _AssemblyEmbeddedInTrainingInfo
        End Get
        Set(ByVal value As Boolean)
            _AssemblyEmbeddedInTrainingInfo = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps run results out of XML output, but under the Serializable attribute the
    ''' backing fields still take part in binary serialization.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ExecutedSuccessfully() As Boolean
        Get
            Return _ExecutedSuccessfully
        End Get
        Set(ByVal Value As Boolean)
            _ExecutedSuccessfully = Value
        End Set
    End Property


    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ExecutionErrors() As String
        Get
            Return _ExecutionErrors
        End Get
        Set(ByVal Value As String)
            _ExecutionErrors = Value
        End Set
    End Property

    Public Property WebServiceURI() As String
        Get
            Return _WebServiceURI
        End Get
        Set(ByVal Value As String)
            _WebServiceURI = Value
        End Set
    End Property

    Public Property ReturnType() As String
        Get
            Return _ReturnType
        End Get
        Set(ByVal Value As String)
            _ReturnType = Value
        End Set
    End Property

    Public Property Params() As List(Of MRParam)
        Get
            Return _Parameters
        End Get
        Set(ByVal Value As List(Of MRParam))
            _Parameters = Value
        End Set
    End Property

    Public Property WebMethod() As Boolean
        Get
            Return _WebMethod
        End Get
        Set(ByVal value As Boolean)
            _WebMethod = value
        End Set
    End Property

    ''' <summary>
    ''' Built from ClassName, MethodName and Params on every read, ignoring _MethodDisplayName.
    ''' Example: class "Ns.C", method "Run", param types A and B give "Ns.C.Run(A,B)". With Params
    ''' Nothing the result is "Ns.C.Run()".
    ''' </summary>
    Public ReadOnly Property MethodDisplayName() As String
        Get

            ' A missing class name gives the bare method name, with no parentheses or parameter
            ' list.
            If ClassName Is Nothing Then Return MethodName

            Dim strDisplayName As String = String.Format("{0}.{1}(", ClassName, MethodName)

            If Params IsNot Nothing Then

                'Parameters
                Dim C As Boolean = True

                ' C marks the first parameter, so commas go only between types.
                For Each myParam As MRParam In Params
                    If C = True Then
                        strDisplayName = String.Format("{0}{1}", strDisplayName, myParam.DataType)
                        C = False
                    Else
                        strDisplayName = String.Format("{0},{1}", strDisplayName, myParam.DataType)
                    End If
                Next

            End If

            strDisplayName += ")"

            Return strDisplayName

        End Get
    End Property

    Public Property AssemblyPath() As String
        Get
            Return _AssemblyPath
        End Get
        Set(ByVal Value As String)
            _AssemblyPath = Value
        End Set
    End Property

    Public Property ClassName() As String
        Get
            Return _ClassName
        End Get
        Set(ByVal Value As String)
            _ClassName = Value
        End Set
    End Property

    Public Property MethodName() As String
        Get
            Return _MethodName
        End Get
        Set(ByVal Value As String)
            _MethodName = Value
        End Set
    End Property

#End Region

#Region "Constructor"
    Sub New()

    End Sub


    ''' <summary>
    ''' Reads name, return type, declaring type and assembly from the reflection data; theType must
    ''' not be Nothing because its BindingInfo is read.
    ''' </summary>
    Sub New(ByVal metInfo As System.Reflection.MethodInfo, ByVal theType As MRType)

        Me._TheType = theType

        'Getting other variables
        Me.ReturnType = metInfo.ReturnType.ToString()
        Me._Binding = theType.BindingInfo

        Me._MethodName = metInfo.Name ' String
        Me._ReturnType = metInfo.ReturnType.ToString()

        ' A type in the global namespace has Namespace Nothing, so only its name is used;
        ' otherwise type C in namespace Ns gives "Ns.C".
        If metInfo.DeclaringType.Namespace Is Nothing Then
            Me._ClassName = metInfo.DeclaringType.Name
        Else
            Me._ClassName = metInfo.DeclaringType.Namespace & "." & metInfo.DeclaringType.Name
        End If
        Me._AssemblyPath = metInfo.DeclaringType.Assembly.Location
        Me._AssemblyName = metInfo.DeclaringType.Assembly.FullName

        Dim arrMRParams As New List(Of MRParam)
        Dim paramInfo As System.Reflection.ParameterInfo() = metInfo.GetParameters()

        If paramInfo IsNot Nothing OrElse paramInfo.Length <> 0 Then
            Dim p As System.Reflection.ParameterInfo
            For Each p In paramInfo

                Dim newMRParam As New MRParam(p, Me)

                arrMRParams.Add(newMRParam)
            Next p

            ' GetParameters returns an empty array for a parameterless method, so Params becomes
            ' an empty list rather than Nothing and MethodDisplayName shows "Ns.C.Run()".
            Me.Params = arrMRParams
        End If

    End Sub


    ''' <summary>
    ''' sDisplayName gets the count suffix only when objParams is set and the name is non-empty:
    ''' "Run" with two parameters is stored as "Run( 2 parameters )".
    ''' </summary>
    Sub New(ByVal sName As String, ByVal sPath As String, ByVal sClass As String, ByVal sMethod As String, ByVal sDisplayName As String, ByVal sReturnType As String, ByVal objParams As List(Of MRParam), ByVal theType As MRType)

        Me._TheType = theType
        Me._Binding = theType.BindingInfo
        Me._AssemblyName = sName
        Me._AssemblyPath = sPath
        Me._ClassName = sClass
        Me._MethodName = sMethod
        Me.Params = objParams
        Me._ReturnType = sReturnType
        Me._MethodDisplayName = sDisplayName

        If Not objParams Is Nothing And Not String.IsNullOrEmpty(sDisplayName) Then
            _MethodDisplayName += "( " & objParams.Count.ToString & " parameters"
            _MethodDisplayName += " )"
        End If

    End Sub

    ''' <summary>
    ''' Params ends up as the very list mrMethod holds, so changes to it show in both; assembly
    ''' name, timeout, WCF flag, security method and SOAP header are not carried over.
    ''' </summary>
    Sub New(ByVal mrMethod As MRMethod, ByVal theType As MRType)
        Me._AssemblyPath = mrMethod.AssemblyPath
        Me._ClassName = mrMethod.ClassName
        Me._MethodName = mrMethod.MethodName
        Me._MethodDisplayName = mrMethod._MethodDisplayName
        Me._ReturnType = mrMethod.ReturnType
        Me._WebMethod = mrMethod.WebMethod
        Me._WebServiceURI = mrMethod.WebServiceURI
        Me._ExecutedSuccessfully = mrMethod.ExecutedSuccessfully
        Me._ExecutionErrors = mrMethod.ExecutionErrors
        Me._Parameters = mrMethod.Params
        Me._TheType = theType
        Me._Binding = theType.BindingInfo
        Me._AssemblyEmbeddedInTrainingInfo = mrMethod.AssemblyEmbeddedInTrainingInfo
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Takes the text between the first "(" and the last " parameters )": for "Run( 2 parameters )"
    ''' the bracket is at 3 and the suffix at 6, so Substring(4, 3) returns " 2 ", spaces included.
    ''' </summary>
    Public Function GetSavedMethodName() As String
        If Not String.IsNullOrEmpty(_MethodDisplayName) Then
            Dim intBracket As Integer = _MethodDisplayName.IndexOf("(")
            Return _MethodDisplayName.Substring(intBracket + 1, _MethodDisplayName.LastIndexOf(" parameters )") - intBracket)
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Builds the same suffix the stored-name constructor appends: 2 gives "( 2 parameters )".
    ''' </summary>
    Public Shared Function GetMethodDisplayName(intParameters As Integer) As String
        Return "( " & intParameters & " parameters )"
    End Function

#End Region


    Public Enum WebSecurityMethodT
        None
        Basic
        Windows
        Digest
        Certificate
    End Enum

#Region "IComparable"
    ''' <summary>
    ''' Orders by MethodName alone with culture-sensitive string comparison, so overloads of one
    ''' method compare equal; a Nothing MethodName on this side throws.
    ''' </summary>
    Public Function CompareTo(ByVal other As MRMethod) As Integer Implements System.IComparable(Of MRMethod).CompareTo
        Return MethodName.CompareTo(other.MethodName)
    End Function

#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim myMRMethod As New MRMethod

        Dim myMRParams As List(Of MRParam)

        ' MemberwiseClone copies each field shallowly, so the SOAP header array and other
        ' reference fields stay shared with the original; only Params is replaced below.
        myMRMethod = CType(Me.MemberwiseClone(), MRMethod)


        'Clone the params
        myMRParams = New List(Of MRParam)
        ' At this point myMRMethod.Params is still the original's list. If Params is Nothing, the
        ' copy keeps Nothing.
        If myMRMethod.Params IsNot Nothing Then
            For Each tParam As MRParam In myMRMethod.Params
                ' Each MRParam in the new list is the result of that parameter's CloneType.
                myMRParams.Add(tParam.CloneType)
            Next
            myMRMethod.Params = myMRParams
        End If


        Return myMRMethod
    End Function

    ''' <summary>
    ''' Typed wrapper over Clone so callers avoid a cast.
    ''' </summary>
    Public Function CloneType() As MRMethod
        Return CType(Me.Clone, MRMethod)
    End Function

End Class
