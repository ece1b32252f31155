''' <summary>
''' Holds the settings of a file filter for a source folder: include and exclude masks with
''' regular-expression and case flags, older-than and newer-than checks with a DateOperator,
''' larger-than and smaller-than sizes with a SizeOperator, and optional sorting and limiting of the
''' result. The class only stores values: every property is a plain get and set on its backing
''' field, and the defaults come from field initialisers. Clone copies it member by member, and
''' CloneType returns the same copy typed as RemoteFileFilterClass. Because it is marked
''' Serializable, binary serialization writes the private fields by name, so their names are part of
''' the stored form.
''' </summary>
<Serializable()>
Public Class RemoteFileFilterClass
    Implements ICloneable

    ''' <summary>
    ''' Empty parameterless constructor; every default comes from the field initialisers, which run
    ''' before this body.
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' Starts as an empty string, not Nothing.
    ''' </summary>
    Private strSourceFolder As String = String.Empty
    Public Property SourceFolder As String
        Get
            Return strSourceFolder
        End Get
        Set(value As String)
            strSourceFolder= value
        End Set
    End Property

    ''' <summary>
    ''' No initialiser, so it starts False; the other Boolean flags here without an initialiser
    ''' start False as well.
    ''' </summary>
    Private bolTreatUnknownTypesAsFiles As Boolean
    Public Property TreatUnknownTypesAsFiles() As Boolean
        Get
            Return bolTreatUnknownTypesAsFiles
        End Get
        Set(value As Boolean)
            bolTreatUnknownTypesAsFiles = value
        End Set
    End Property

    Private bolIncludeFileMaskIsRegEx As Boolean = False
    Public Property IncludeFileMaskIsRegEx As Boolean
        Get
            Return bolIncludeFileMaskIsRegEx
        End Get
        Set(value As Boolean)
            bolIncludeFileMaskIsRegEx = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "*", with IncludeFileMaskIsRegEx and IncludeCaseSensitive both starting False.
    ''' </summary>
    Private strIncludeFileMask As String = "*"
    Public Property IncludeFileMask As String
        Get
            Return strIncludeFileMask
        End Get
        Set(value As String)
            strIncludeFileMask = value
        End Set
    End Property

    ''' <summary>
    ''' ExcludeFiles starts False even though ExcludeFileMask already defaults to "*.txt", so a new
    ''' filter carries an exclude mask with exclusion switched off.
    ''' </summary>
    Private bolExludeFiles As Boolean = False
    Public Property ExcludeFiles As Boolean
        Get
            Return bolExludeFiles
        End Get
        Set(value As Boolean)
            bolExludeFiles = value
        End Set
    End Property

    Private bolExcludeFileMaskIsRegEx As Boolean = False
    Public Property ExcludeFileMaskIsRegEx As Boolean
        Get
            Return bolExcludeFileMaskIsRegEx
        End Get
        Set(value As Boolean)
            bolExcludeFileMaskIsRegEx = value
        End Set
    End Property

    Private strExcludeFileMask As String = "*.txt"
    Public Property ExcludeFileMask As String
        Get
            Return strExcludeFileMask
        End Get
        Set(value As String)
            strExcludeFileMask = value
        End Set
    End Property

    Private bolIncludeSubFolders As Boolean = False
    Public Property IncludeSubFolders As Boolean
        Get
            Return bolIncludeSubFolders
        End Get
        Set(value As Boolean)
            bolIncludeSubFolders = value
        End Set
    End Property

    ''' <summary>
    ''' Both date checks start at NotCheck, and their OlderThanVariable and NewerThanVariable
    ''' strings start as Nothing.
    ''' </summary>
    Private typOlderThanCheckType As ConditionFileClass.FileConditionCheckT = ConditionFileClass.FileConditionCheckT.NotCheck
    Public Property OlderThanCheckType As ConditionFileClass.FileConditionCheckT
        Get
            Return typOlderThanCheckType
        End Get
        Set(value As ConditionFileClass.FileConditionCheckT)
            typOlderThanCheckType = value
        End Set
    End Property

    Private typNewerThanCheckType As ConditionFileClass.FileConditionCheckT = ConditionFileClass.FileConditionCheckT.NotCheck
    Public Property NewerThanCheckType As ConditionFileClass.FileConditionCheckT
        Get
            Return typNewerThanCheckType
        End Get
        Set(value As ConditionFileClass.FileConditionCheckT)
            typNewerThanCheckType = value
        End Set
    End Property

    Private strOlderThanVariable As String
    Public Property OlderThanVariable As String
        Get
            Return strOlderThanVariable
        End Get
        Set(value As String)
            strOlderThanVariable = value
        End Set
    End Property

    Private strNewerThanVariable As String
    Public Property NewerThanVariable As String
        Get
            Return strNewerThanVariable
        End Get
        Set(value As String)
            strNewerThanVariable = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to AND; SizeOperator uses the same type and the same default.
    ''' </summary>
    Private typDateOperator As ConditionClass.ConditionOperatorT = ConditionClass.ConditionOperatorT.AND
    Public Property DateOperator As ConditionClass.ConditionOperatorT
        Get
            Return typDateOperator
        End Get
        Set(value As ConditionClass.ConditionOperatorT)
            typDateOperator = value
        End Set
    End Property

    ''' <summary>
    ''' Both case flags have no initialiser, so they start False.
    ''' </summary>
    Private bolIncludeCaseSensitive As Boolean
    Public Property IncludeCaseSensitive As Boolean
        Get
            Return bolIncludeCaseSensitive
        End Get
        Set(value As Boolean)
            bolIncludeCaseSensitive = value
        End Set
    End Property

    Private bolExcludeCaseSensitive As Boolean
    Public Property ExcludeCaseSensitive As Boolean
        Get
            Return bolExcludeCaseSensitive
        End Get
        Set(value As Boolean)
            bolExcludeCaseSensitive = value
        End Set
    End Property

    ''' <summary>
    ''' Size units default to kB for both bounds, while the Use flags for those bounds start False.
    ''' </summary>
    Private typSmallerThanSizeT As FileFilterClass.SizeT = FileFilterClass.SizeT.kB
    Public Property SmallerThanSizeType As FileFilterClass.SizeT
        Get
            Return typSmallerThanSizeT
        End Get
        Set(value As FileFilterClass.SizeT)
            typSmallerThanSizeT = value
        End Set
    End Property

    Private typLargerThanSizeT As FileFilterClass.SizeT = FileFilterClass.SizeT.kB
    Public Property LargerThanSizeType As FileFilterClass.SizeT
        Get
            Return typLargerThanSizeT
        End Get
        Set(value As FileFilterClass.SizeT)
            typLargerThanSizeT = value
        End Set
    End Property

    Private bolUseLargerThanSize As Boolean
    Public Property UseLargerThanSize As Boolean
        Get
            Return bolUseLargerThanSize
        End Get
        Set(value As Boolean)
            bolUseLargerThanSize = value
        End Set
    End Property

    ''' <summary>
    ''' The bound is kept as text and starts as Nothing; this class does no parsing or range check
    ''' on it.
    ''' </summary>
    Private lngLargerThanSize As String
    Public Property LargerThanSize As String
        Get
            Return lngLargerThanSize
        End Get
        Set(value As String)
            lngLargerThanSize = value
        End Set
    End Property

    ''' <summary>
    ''' UseSmallerThanSize starts False, like UseLargerThanSize.
    ''' </summary>
    Private bolUseSmallerThanSize As Boolean
    Public Property UseSmallerThanSize As Boolean
        Get
            Return bolUseSmallerThanSize
        End Get
        Set(value As Boolean)
            bolUseSmallerThanSize = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text like LargerThanSize, with no initialiser, so it is Nothing until set.
    ''' </summary>
    Private lngSmallerThanSize As String
    Public Property SmallerThanSize As String
        Get
            Return lngSmallerThanSize
        End Get
        Set(value As String)
            lngSmallerThanSize = value
        End Set
    End Property

    Private typSizeOperator As ConditionClass.ConditionOperatorT = ConditionClass.ConditionOperatorT.AND
    Public Property SizeOperator As ConditionClass.ConditionOperatorT
        Get
            Return typSizeOperator
        End Get
        Set(value As ConditionClass.ConditionOperatorT)
            typSizeOperator = value
        End Set
    End Property

    ''' <summary>
    ''' Sorting is off by default; SortValue starts at Modified and SortDirection at Ascending.
    ''' </summary>
    Private bolSortResult As Boolean
    Public Property SortResult As Boolean
        Get
            Return bolSortResult
        End Get
        Set(value As Boolean)
            bolSortResult = value
        End Set
    End Property

    Private typSortValue As EnumClass.FilterSortValueT = EnumClass.FilterSortValueT.Modified
    Public Property SortValue As EnumClass.FilterSortValueT
        Get
            Return typSortValue
        End Get
        Set(value As EnumClass.FilterSortValueT)
            typSortValue = value
        End Set
    End Property

    Private typSortDirection As EnumClass.SortDirectT = EnumClass.SortDirectT.Ascending
    Public Property SortDirection As EnumClass.SortDirectT
        Get
            Return typSortDirection
        End Get
        Set(value As EnumClass.SortDirectT)
            typSortDirection = value
        End Set
    End Property

    ''' <summary>
    ''' LimitResult starts False while LimitValue already holds "10", kept as a string.
    ''' </summary>
    Private bolLimitResult As Boolean
    Public Property LimitResult As Boolean
        Get
            Return bolLimitResult
        End Get
        Set(value As Boolean)
            bolLimitResult = value
        End Set
    End Property

    Private strLimitValue As String = "10"
    Public Property LimitValue As String
        Get
            Return strLimitValue
        End Get
        Set(value As String)
            strLimitValue = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone copies every field as it is and runs no constructor or field initialiser;
    ''' the strings it shares cannot be changed in place, so editing a clone's string properties
    ''' leaves the original alone.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    ''' <summary>
    ''' CType cannot fail here, because MemberwiseClone returns an object of the same runtime type
    ''' as Me.
    ''' </summary>
    Public Function CloneType() As RemoteFileFilterClass
        Return CType(Me.Clone, RemoteFileFilterClass)
    End Function
End Class
