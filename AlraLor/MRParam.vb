Imports System.Reflection
Imports System.Xml.Serialization
Imports System.Text


''' <summary>
''' Describes one method parameter, public property or public field found by reflection. A complex
''' class type holds its own members as ChildParams, forming a tree whose root has no _Parent.
''' </summary>
<Serializable()> Public Class MRParam
    Implements IComparable(Of MRParam), ICloneable

    Public Enum ParamT
        PublicProperty      'Public property
        PublicField         'Public variable
        MethodParam         'Method parameter
    End Enum

#Region "Private Fields Region..."
    ''' <summary>
    ''' XmlIgnore keeps this dictionary out of XML serialization.
    ''' </summary>
    <XmlIgnore()> Public SpecialTypesList As New Dictionary(Of String, String)
    'Layout of the sturictre
    ' ______  ____________ 
    ' |Para&|DataType Para|____  ____________ 
    ' |meter|______________|    ||DataType Para|____  ____________ 
    ' |Name |DataType Para|     ||______________|    ||DataType Para|
    ' |     |______________|     |v______________|    ||______________|
    '                            v                     v
    Private _ParaName As String
    Private _DataType As String
    Private _IsArray As Boolean
    Private _IsByRef As Boolean
    Private _IsSimple As Boolean
    Private _IsEnum As Boolean
    Private _IsASpecialType As Boolean
    Private _SpecialTypeName As String
    ''' <summary>
    ''' Set only on the children that GetChildParams builds, before their members are expanded,
    ''' so it is Nothing on the root.
    ''' GetMethod and TypeAlreadyScanned walk up this chain.
    ''' </summary>
    Private _Parent As MRParam
    Private _ParamType As ParamT
    Private _EnumValueNames() As String
    Private _ChildParams As List(Of MRParam)
    Private _IsIn As Boolean
    Private _IsOut As Boolean

    Private _Method As MRMethod 'Inject in the constructor from the MRMethod

    Private _IsSet As Boolean

    ''' <summary>
    ''' Entered values. Simple and enum parameters use the first item; arrays use every item, which
    ''' ToString joins with commas.
    ''' </summary>
    Private lstValues As New List(Of Object)

    ''' <summary>
    ''' Shared by every instance. When False, public fields are not collected and GetChildParams no
    ''' longer prunes children with an empty ChildParams list.
    ''' </summary>
    Public Shared IncludePublicVariablesWhenBuildComplexTypeParams As Boolean = True
#End Region


    Public Property IsIn() As Boolean
        Get
            Return _IsIn
        End Get
        Set(ByVal value As Boolean)
            _IsIn = value
        End Set
    End Property

    Public Property IsOut() As Boolean
        Get
            Return _IsOut
        End Get
        Set(ByVal value As Boolean)
            _IsOut = value
        End Set
    End Property


    Public Property IsSet() As Boolean
        Get
            Return _IsSet
        End Get
        Set(ByVal value As Boolean)
            _IsSet = value
        End Set
    End Property

#Region "Get Method..."
    'Gets the method which the parameter belongs to
    'either by recursive traverse or by return of the method.
    Public Function GetMethod() As MRMethod
        If Not (_Parent Is Nothing) Then
            'Recursive traverse until the parent is not set 
            Return _Parent.GetMethod()
        Else
            Return _Method
        End If
    End Function
#End Region


#Region "Properety used..."
    Public Property SpecialTypeName() As String
        Get
            Return _SpecialTypeName
        End Get
        Set(ByVal value As String)
            _SpecialTypeName = value
        End Set
    End Property

    Public Property IsASpecialType() As Boolean
        Get
            Return _IsASpecialType
        End Get
        Set(ByVal value As Boolean)
            _IsASpecialType = value
        End Set
    End Property

    Public Property ParamType() As ParamT
        'Type of the parameter, i.e either method paramter or a public variable or public property.
        Get
            Return _ParamType
        End Get
        Set(ByVal value As ParamT)
            _ParamType = value
        End Set
    End Property

    Public Property EnumValueNames() As String()
        'If the parameter refers to a enum, this holds
        'the list of values that the enum can hold.
        Get
            Return _EnumValueNames
        End Get
        Set(ByVal value As String())
            _EnumValueNames = value
        End Set
    End Property

    Public Property ChildParams As List(Of MRParam)
        Get
            Return _ChildParams
        End Get
        Set(ByVal value As List(Of MRParam))
            _ChildParams = value
        End Set
    End Property

    Public Property ParameterName() As String


        Get
            Return Me._ParaName
        End Get
        Set(ByVal Value As String)
            Me._ParaName = Value
        End Set
    End Property

    Public Property DataType() As String
        Get
            Return Me._DataType
        End Get
        Set(ByVal Value As String)
            Me._DataType = Value
        End Set
    End Property

    Public Property IsArray() As Boolean
        Get
            Return Me._IsArray
        End Get
        Set(ByVal Value As Boolean)
            Me._IsArray = Value
        End Set
    End Property

    Public Property IsByRef() As Boolean
        Get
            Return Me._IsByRef
        End Get
        Set(ByVal Value As Boolean)
            Me._IsByRef = Value
        End Set
    End Property

    Public Property IsSimple() As Boolean
        Get
            Return Me._IsSimple
        End Get
        Set(ByVal Value As Boolean)
            Me._IsSimple = Value
        End Set
    End Property

    Public Property IsEnum() As Boolean
        Get
            Return Me._IsEnum
        End Get
        Set(ByVal Value As Boolean)
            Me._IsEnum = Value
        End Set
    End Property

    Public Property Value() As List(Of Object)
        Get
            Return lstValues
        End Get
        Set(ByVal listOfValues As List(Of Object))
            lstValues = listOfValues
        End Set
    End Property

    ''' <summary>
    ''' DataType has "[]" and "&amp;" removed, so an array reports its element's code. A name
    ''' Type.GetType cannot resolve gives Nothing, and GetTypeCode(Nothing) returns TypeCode.Empty.
    ''' </summary>
    Public ReadOnly Property TypeCode() As System.TypeCode
        Get
            Dim rType As System.Type
            rType = Type.GetType(Me._DataType)
            Return Type.GetTypeCode(rType)
        End Get
    End Property


#End Region

#Region "Constructors..."
    Public Sub New()

    End Sub

    Public Sub New(_Method As MRMethod)
        Me._Method = _Method
    End Sub

    ''' <summary>
    ''' Copies flags and names but not ChildParams or _Parent. The Value list and the EnumValueNames
    ''' array are assigned by reference, so the copy and the source share them.
    ''' </summary>
    Public Sub New(param As MRParam)
        Me._Method = param._Method
        Me._ParaName = param.ParameterName
        Me._DataType = param.DataType
        Me._IsArray = param.IsArray
        Me._IsByRef = param.IsByRef
        Me._IsSimple = param.IsSimple
        Me._IsEnum = param.IsEnum
        Me._ParamType = param.ParamType
        Me._EnumValueNames = param.EnumValueNames
        Me.Value = param.Value
        Me._IsASpecialType = param.IsASpecialType
        Me._SpecialTypeName = param.SpecialTypeName

        Me._IsIn = param.IsIn
        Me._IsOut = param.IsOut
    End Sub

    Public Sub New(param As ParameterInfo, _Method As MRMethod)

        Me._Method = _Method
        Me.InitParam(param.Name, param.ParameterType, ParamT.MethodParam, param.IsIn, param.IsOut)

    End Sub

    Public Sub New(propInfo As PropertyInfo, _Method As MRMethod, Optional parentParam As MRParam = Nothing)

        Me._Method = _Method
        Me._Parent = parentParam
        Me.InitParam(propInfo.Name, propInfo.PropertyType, ParamT.PublicProperty, False, False)

    End Sub

    Public Sub New(field As FieldInfo, _Method As MRMethod, Optional parentParam As MRParam = Nothing)

        Me._Method = _Method
        Me._Parent = parentParam
        Me.InitParam(field.Name, field.FieldType, ParamT.PublicField, False, False)

    End Sub


    Public Sub New(name As String, theType As Type, _Method As MRMethod)
        Me._Method = _Method
        Me.InitParam(name, theType, ParamT.MethodParam, False, False)

    End Sub

#End Region


    ''' <summary>
    ''' Fills every flag from the reflected type, then normalizes DataType to a bare type name.
    ''' Arrays lose "[]" and by-ref types lose "&amp;"; their flags keep that information.
    ''' </summary>
    Private Sub InitParam(paramName As String, theType As Type, paramKind As ParamT, Optional paramIsIn As Boolean = False, Optional paramIsOut As Boolean = False)
        Me._ParaName = paramName

        Me._ParamType = paramKind


        Me._IsArray = theType.IsArray
        Me._IsByRef = theType.IsByRef
        Me._IsEnum = theType.IsEnum
        Me._IsIn = paramIsIn
        Me._IsOut = paramIsOut

        ' FullName is Nothing for generic type parameters, so the short Name is used instead.
        If Not theType.FullName Is Nothing Then
            _DataType = theType.FullName
        Else
            _DataType = theType.Name
        End If

        Dim specialType As String = String.Empty
        ' The original name goes to SpecialTypeName and DataType becomes the element type plus
        ' "[]". That suffix sets _IsArray before it is stripped below. The type's short form,
        ' "List`1[System.Int32]", is checked, as FullName gives "List`1[[System.Int32, mscorlib, ...]]".
        If IsItASpecialType(theType.ToString(), specialType) = True Then
            IsASpecialType = True
            SpecialTypeName = _DataType
            _DataType = specialType

            If _DataType.Contains("[]") Then Me._IsArray = True
        End If

        ' This must run after the special-type step, which relies on the "[]" suffix. For example,
        ' "System.Int32[]" becomes "System.Int32".
        If _DataType.Contains("[]") Then
            _DataType = _DataType.Replace("[]", "")
        End If

        ' For example, "System.Int32&" becomes "System.Int32", so DataType names the underlying
        ' type.
        If _DataType.Contains("&") Then
            _DataType = _DataType.Replace("&", "")
        End If

        If _IsEnum Then

            Dim enumNames As String() = [Enum].GetNames(theType)
            ' New String(n) {} holds n + 1 elements, so the upper bound is one less than the count.
            _EnumValueNames = New String(enumNames.Length - 1) {}
            Array.Copy(enumNames, _EnumValueNames, enumNames.Length)

        End If

        ' Strings and arrays count as simple even though they are classes. Every other class is
        ' complex and gets child parameters.
        If theType.IsClass = True And Not _DataType.Equals("System.String") _
            And Me._IsArray = False Then

            _IsSimple = False

            ' Stops when an ancestor already has this DataType, which breaks cycles such as A -> B
            ' -> A. ChildParams is then left Nothing.
            If Me.TypeAlreadyScanned(theType, Me._DataType, Me) Then
                Return
            End If

            Me.GetChildParams(theType, Me._DataType, Me)
        Else
            _IsSimple = True

        End If


    End Sub

    ''' <summary>
    ''' targetType is assigned only when the result is True. For the input
    ''' "System.Collections.Generic.List`1[System.Int32]", IndexOf + 1 points at "System.Int32".
    ''' Dropping the final "]" and appending "[]" gives "System.Int32[]".
    ''' </summary>
    Public Shared Function IsItASpecialType(fullTypeName As String, ByRef targetType As String) As Boolean
        If fullTypeName.Contains("System.Collections.Generic.List`1[System.") Then
            Dim argLastStartTagIndex As Integer = fullTypeName.IndexOf("[System.") + 1
            targetType = fullTypeName.Substring(argLastStartTagIndex, fullTypeName.Length - argLastStartTagIndex - 1) & "[]"
            Return True
        End If
        Return False
    End Function

#Region "GetChildParams..."
    ''' <summary>
    ''' Adds one child per public property, and per public field when enabled. Each child's
    ''' constructor runs InitParam, so the whole member tree is built depth first.
    ''' </summary>
    Private Sub GetChildParams(theType As Type, typeName As String, ByRef parentParam As MRParam)

        ' Prohibited types are not expanded, so their ChildParams stays Nothing.
        If ProhibitedType(theType, typeName) Then
            Return
        End If

        If Me.TypeAlreadyScanned(theType, typeName, parentParam) Then
            Return
        End If

        Dim childParam As MRParam
        Dim collectedParams As New List(Of MRParam)


        Dim lstParamsWithNoValidChildren As List(Of MRParam)

        'Add properties
        For Each propInfo As PropertyInfo In theType.GetProperties()
            childParam = New MRParam(propInfo, _Method, parentParam)
            collectedParams.Add(childParam)
        Next

        'Add fields
        If IncludePublicVariablesWhenBuildComplexTypeParams = True Then
            For Each fieldInfo As FieldInfo In theType.GetFields()
                ' Fields typed System.Object are skipped; properties of that type are still kept.
                If fieldInfo.FieldType.FullName = "System.Object" Then
                    Continue For
                End If

                childParam = New MRParam(fieldInfo, _Method, parentParam)
                collectedParams.Add(childParam)
            Next
        End If

        lstParamsWithNoValidChildren = New List(Of MRParam)

        For Each ch As MRParam In collectedParams
            ' Drops a complex child whose expansion produced an empty list. A child left with
            ' Nothing, from a prohibited or cyclic type, is kept.
            If ch.GetType().IsClass = True And Not ch.DataType.Equals("System.String") _
                And ch.IsArray = False And IncludePublicVariablesWhenBuildComplexTypeParams = True AndAlso Not ch.ChildParams Is Nothing _
                AndAlso ch.ChildParams.Count = 0 Then
                lstParamsWithNoValidChildren.Add(ch)
            End If
        Next

        'Remove the parameters that is a class and is of type ..ref... and should thus be ignored.
        For Each p As MRParam In lstParamsWithNoValidChildren
            collectedParams.Remove(p)
        Next

        ' Assigned even when the list is empty.
        parentParam.ChildParams = collectedParams

    End Sub

    ''' <summary>
    ''' Check whether type has already been scanned
    ''' </summary>
    Private Function TypeAlreadyScanned(theType As Type, typeName As String, parentParam As MRParam) As Boolean
        'Think of the case: ClassA.Prop1 -> ClassB.Prop1 -> ClassA.Prop1
        'in this case since at the second level the ClassA is already present in the tree, 
        'the method GetChildParams will run into recursion overflow.
        'Thus at every level the tree should be checked for the occurence of type
        'and if its already present, then no need to scan further.

        If parentParam._Parent Is Nothing Then Return False

        ' The comparison ignores case. Only ancestors are checked, so sibling members of the same
        ' type are each expanded.
        If String.Compare(parentParam._Parent.DataType, typeName, True) = 0 Then Return True

        Return Me.TypeAlreadyScanned(theType, typeName, parentParam._Parent)

    End Function

    ''' <summary>
    ''' Marks a type as not scan-able
    ''' </summary>
    ''' <param name="theType">Pure .Net type</param>
    ''' <param name="typeName">Full qualified name of the type</param>
    ''' <returns>True if not scan-able</returns>
    Private Function ProhibitedType(theType As Type, typeName As String) As Boolean

        ' When neither test matches, the function returns the Boolean default, False.
        If String.Compare(typeName, "System.Type", True) = 0 _
            Or String.Compare(typeName, "System.Exception", True) = 0 Then
            Return True
        End If

        ' Only sub-namespaces match. A type whose namespace is exactly "System" passes this test,
        ' and a type in the global namespace (Namespace Nothing) is scanned.
        If (Not theType.Namespace Is Nothing) AndAlso theType.Namespace.StartsWith("System.") Then
            Return True
        End If

    End Function


    ''' <summary>
    ''' Checks one or many values depending on the Values
    ''' </summary>
    Public Function Validate(ByRef invalidValueIndexes() As Integer) As Boolean

        Dim result As Boolean = True

        ' A missing or empty value list counts as invalid.
        If Value Is Nothing Then
            Return False
        End If


        If Value.Count = 0 Then
            Return False
        End If


        Dim objValue As Object
        Dim index As Integer = -1

        For Each objValue In Value
            index += 1

            If Not objValue Is Nothing Then
                If Not Me.ValidateTypes(objValue.ToString) Then
                    If Not invalidValueIndexes Is Nothing AndAlso invalidValueIndexes.Length > 0 Then
                        ReDim Preserve invalidValueIndexes(invalidValueIndexes.Length)
                    Else
                        ReDim invalidValueIndexes(0)
                    End If
                    invalidValueIndexes(invalidValueIndexes.Length - 1) = index

                    result = False
                End If
            Else
                If Me._DataType.Equals(Type.GetType("System.String")) Then

                Else

                End If
            End If

        Next

        Return result

    End Function

    ''' <summary>
    ''' Only the first value is checked, and an empty list is invalid.
    ''' </summary>
    Public Function Validate() As Boolean

        Dim result As Boolean = True

        If Value.Count < 1 Then
            Return False
        End If


        ' A missing value is not checked, as in the list form above.
        If Not Value.Item(0) Is Nothing AndAlso Not Me.ValidateTypes(Value.Item(0).ToString) Then
            result = False
        End If

        Return result

    End Function

    ''' <summary>
    ''' Validate DataTypes
    ''' </summary>
    ''' <param name="valueText">The object that is validated</param>
    ''' <returns>True if passed validation</returns>
    Private Function ValidateTypes(valueText As String) As Boolean

        Dim result As Boolean = False
        Dim t As System.Type
        Dim objValue As Object

        ' ChangeType cannot turn text into an enum, so an enum value must be one of its names.
        If _IsEnum Then Return Array.IndexOf(_EnumValueNames, valueText) >= 0

        Try

            ' If the name cannot be resolved, t is Nothing, ChangeType throws, and the value
            ' counts as invalid.
            t = Type.GetType(Me._DataType.Replace("[]", ""))

            objValue = Convert.ChangeType(valueText, t)

            result = True

        Catch ex As Exception

            result = False

        Finally

            objValue = Nothing

        End Try

        Return result

    End Function

#End Region

#Region " IComparer Intefrace support... "

    ''' <summary>
    ''' String.CompareTo is culture-sensitive, so the sort order follows the current culture.
    ''' </summary>
    Public Function CompareTo(ByVal other As MRParam) As Integer Implements IComparable(Of MRParam).CompareTo
        'Implements the IComparable interface sorting on ParameterName

        Return Me.ParameterName.CompareTo(other.ParameterName)
    End Function

#End Region

#Region "To String implementation..."
    ''' <summary>
    ''' Simple or enum values show their first value, arrays show a comma list, complex types show
    ''' their DataType, and anything else shows an empty string.
    ''' </summary>
    Public Overrides Function ToString() As String

        If Me.Value Is Nothing Then
            Return String.Empty
        End If

        If (Me._IsSimple = True Or Me._IsEnum = True) And Me._IsArray = False Then
            If Me.Value.Count > 0 Then
                If Not Me.Value(0) Is Nothing Then
                    Return Me.Value(0).ToString
                End If
            End If

            Return String.Empty
        End If

        'Is it an array
        If Me._IsArray = True Then

            ' A single empty-string value counts as no value.
            If Me.lstValues.Count = 1 AndAlso Not Me.lstValues(0) Is Nothing AndAlso Me.lstValues(0).ToString = String.Empty Then
                Return String.Empty
            End If


            Dim sBuilder As New StringBuilder
            For Each obj As Object In lstValues
                ' A missing value adds nothing between its commas.
                sBuilder.Append(obj)
                sBuilder.Append(",")
            Next

            ' TrimEnd removes every trailing comma, so the values "a", "", "" give "a,,," and then
            ' "a".
            Return sBuilder.ToString.TrimEnd(",".ToCharArray())

        End If

        'Is the param complex and not simple
        If Me.IsSimple = False And Me.IsEnum = False And Me.IsArray = False And Not Me.ChildParams Is Nothing Then

            If Me.IsSimple = True Then
                If Me.lstValues.Count = 1 AndAlso Not Me.lstValues(0) Is Nothing AndAlso Me.lstValues(0).ToString = String.Empty Then
                    Return String.Empty
                End If

                Dim sBuilder As New StringBuilder

                For Each child As MRParam In Me.ChildParams
                    sBuilder.Append(child.ToString)
                    sBuilder.Append(",")
                Next

                Return sBuilder.ToString.TrimEnd(",".ToCharArray())
            Else
                ' A complex parameter is rendered as its type name.
                Return Me.DataType
            End If

        End If

        Return String.Empty

    End Function
#End Region


#Region "Clone type..."
    ''' <summary>
    ''' MemberwiseClone copies the fields. Children are then cloned recursively, and Value is
    ''' replaced by a new list holding the same element references. _Method and EnumValueNames stay
    ''' shared with the source.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim mrp As New MRParam
        Dim MrpList As List(Of MRParam)
        Dim lstObj As List(Of Object)

        mrp = CType(Me.MemberwiseClone(), MRParam)

        'Could someone possibly have any child parameters
        If Not Me.ChildParams Is Nothing Then

            MrpList = New List(Of MRParam)

            For Each child As MRParam In Me.ChildParams
                MrpList.Add(child.CloneType)
            Next

            mrp.ChildParams = MrpList
        End If

        'At last the values

        lstObj = New List(Of Object)

        For Each o As Object In Me.Value
            lstObj.Add(o)
        Next

        mrp.Value = lstObj

        Return mrp

    End Function

    Public Function CloneType() As MRParam
        Return CType(Me.Clone, MRParam)
    End Function

#End Region

End Class
