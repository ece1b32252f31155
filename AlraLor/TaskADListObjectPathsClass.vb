''' <summary>
''' Stores the settings of an object-path listing task: which ObjectTypeGetEnum kind to list, a
''' FilterType, and three separate filter strings kept side by side, on top of the fields inherited
''' from TaskADCommonClass. The class only holds values and checks none of them. Clone makes a
''' field-by-field copy, and CloneType returns that copy already typed as this class.
''' </summary>
<Serializable()> _
Public Class TaskADListObjectPathsClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    ''' <summary>
    ''' Defaults to SimpleFilter. Changing FilterType does not clear Filter, CustomFilter or Query;
    ''' all three stay stored and Clone copies them.
    ''' </summary>
    Private filterTypeValue As FilterTypeEnum = FilterTypeEnum.SimpleFilter
    Public Property FilterType() As FilterTypeEnum
        Get
            Return filterTypeValue
        End Get
        Set(ByVal value As FilterTypeEnum)
            filterTypeValue = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to User.
    ''' </summary>
    Private objectTypeValue As ObjectTypeGetEnum = ObjectTypeGetEnum.User
    Public Property ObjectType() As ObjectTypeGetEnum
        Get
            Return objectTypeValue
        End Get
        Set(ByVal value As ObjectTypeGetEnum)
            objectTypeValue = value
        End Set
    End Property

    ''' <summary>
    ''' Filter, CustomFilter and Query all start as Nothing, so code reading the one that FilterType
    ''' points to must expect Nothing if it was never set.
    ''' </summary>
    Private filterValue As String
    Public Property Filter() As String
        Get
            Return filterValue
        End Get
        Set(ByVal value As String)
            filterValue = value
        End Set
    End Property

    Private customFilterValue As String
    Public Property CustomFilter() As String
        Get
            Return customFilterValue
        End Get
        Set(ByVal value As String)
            customFilterValue = value
        End Set
    End Property

    Private queryValue As String
    Public Property Query() As String
        Get
            Return queryValue
        End Get
        Set(ByVal value As String)
            queryValue = value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' The cast cannot fail, because MemberwiseClone returns an object of Me's runtime type, and
    ''' each string copied into it is replaced, not modified, when reassigned.
    ''' </summary>
    Public Shadows Function CloneType() As TaskADListObjectPathsClass
        Return CType(Clone(), TaskADListObjectPathsClass)
    End Function

End Class
