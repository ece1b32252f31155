''' <summary>
''' Folder selection filter class
''' </summary>
''' <remarks></remarks>
Public Class FolderFilterClass
    Implements System.ICloneable
#Region "General"
    ''' <summary>
    ''' Credential
    ''' </summary>
    ''' <remarks></remarks>
    Private strCredential As String = String.Empty
    ''' <summary>
    ''' Credential
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Credential() As String
        Get
            ' Starts as an empty string, like SourceFolder.
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property
#End Region
#Region "Source"
    ''' <summary>
    ''' Source folder
    ''' </summary>
    ''' <remarks></remarks>
    Private strSourceFolder As String = String.Empty
    ''' <summary>
    ''' Source folder
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SourceFolder() As String
        Get
            Return strSourceFolder
        End Get
        Set(ByVal value As String)
            strSourceFolder = value
        End Set
    End Property
#Region "Filter"
    ''' <summary>
    ''' Include the base folder in list
    ''' </summary>
    ''' <remarks></remarks>
    Private bolIncludeBaseFolder As Boolean = True
    ''' <summary>
    ''' Include the base folder in list
    ''' </summary>
    ''' <remarks></remarks>
    Public Property IncludeBaseFolder() As Boolean
        Get
            ' Defaults to True, so the source folder itself is in the list unless this is turned
            ' off.
            Return bolIncludeBaseFolder
        End Get
        Set(ByVal value As Boolean)
            bolIncludeBaseFolder = value
        End Set
    End Property

    ''' <summary>
    ''' Include only folders using regex masks?
    ''' </summary>
    ''' <remarks></remarks>
    Private bolIncludeFolderMaskIsRegEx As Boolean = False
    ''' <summary>
    ''' Include only folders using regex masks?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property IncludeFolderMaskIsRegEx() As Boolean
        Get
            ' Selects how IncludeFolderMask is read. The default False goes with the
            ' wildcard-style default "*".
            Return bolIncludeFolderMaskIsRegEx
        End Get
        Set(ByVal value As Boolean)
            bolIncludeFolderMaskIsRegEx = value
        End Set
    End Property

    ''' <summary>
    ''' Mask of which folders to include
    ''' </summary>
    ''' <remarks></remarks>
    Private strIncludeFolderMask As String = "*"
    ''' <summary>
    ''' Mask of which folders to include
    ''' </summary>
    ''' <remarks></remarks>
    Public Property IncludeFolderMask() As String
        Get
            ' Defaults to "*".
            Return strIncludeFolderMask
        End Get
        Set(ByVal value As String)
            strIncludeFolderMask = value
        End Set
    End Property

    ''' <summary>
    ''' Exclude folders from include filter
    ''' </summary>
    ''' <remarks></remarks>
    Private bolExludeFolders As Boolean = False
    ''' <summary>
    ''' Exclude folders from include filter
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ExcludeFolders() As Boolean
        Get
            ' Defaults to False. ExcludeFolderMask, ExcludeFoldersCaseSensitive and
            ' ExcludeFolderMaskIsRegEx are stored whatever this flag holds.
            Return bolExludeFolders
        End Get
        Set(ByVal value As Boolean)
            bolExludeFolders = value
        End Set
    End Property

    ''' <summary>
    ''' Case sensitive folder exclude mask?
    ''' </summary>
    ''' <remarks></remarks>
    Private bolExcludeFoldersCaseSensitive As Boolean
    ''' <summary>
    ''' Case sensitive folder exclude mask?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ExcludeFoldersCaseSensitive() As Boolean
        Get
            ' No initializer, so this starts as False.
            Return bolExcludeFoldersCaseSensitive
        End Get
        Set(ByVal value As Boolean)
            bolExcludeFoldersCaseSensitive = value
        End Set
    End Property

    ''' <summary>
    ''' Exclude only folders using regex masks?
    ''' </summary>
    ''' <remarks></remarks>
    Private bolExcludeFolderMaskIsRegEx As Boolean = False
    ''' <summary>
    ''' Exclude only folders using regex masks?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ExcludeFolderMaskIsRegEx() As Boolean
        Get
            Return bolExcludeFolderMaskIsRegEx
        End Get
        Set(ByVal value As Boolean)
            bolExcludeFolderMaskIsRegEx = value
        End Set
    End Property

    ''' <summary>
    ''' Filter mask for which folders to exclude
    ''' </summary>
    ''' <remarks></remarks>
    Private strExcludeFolderMask As String = "*.txt"
    ''' <summary>
    ''' Filter mask for which folders to exclude
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ExcludeFolderMask() As String
        Get
            ' Defaults to "*.txt".
            Return strExcludeFolderMask
        End Get
        Set(ByVal value As String)
            strExcludeFolderMask = value
        End Set
    End Property

    ''' <summary>
    ''' Include folders in subfolders during search?
    ''' </summary>
    ''' <remarks></remarks>
    Private bolIncludeSubFolders As Boolean = False
    ''' <summary>
    ''' Include folders in subfolders during search?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property IncludeSubFolders() As Boolean
        Get
            ' Defaults to False.
            Return bolIncludeSubFolders
        End Get
        Set(ByVal value As Boolean)
            bolIncludeSubFolders = value
        End Set
    End Property

    ''' <summary>
    ''' Filter on folders older than NOW - TimeSpan?
    ''' </summary>
    ''' <remarks></remarks>
    Private typOlderThanCheckType As ConditionFolderClass.FolderConditionCheckT = ConditionFolderClass.FolderConditionCheckT.NotCheck
    ''' <summary>
    ''' Filter on folders older than NOW - TimeSpan?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property OlderThanCheckType() As ConditionFolderClass.FolderConditionCheckT
        Get
            ' OlderThanCheckType and NewerThanCheckType both default to NotCheck.
            Return typOlderThanCheckType
        End Get
        Set(ByVal value As ConditionFolderClass.FolderConditionCheckT)
            typOlderThanCheckType = value
        End Set
    End Property

    ''' <summary>
    ''' Filter on folders newer than NOW - TimeSpan?
    ''' </summary>
    ''' <remarks></remarks>
    Private typNewerThanCheckType As ConditionFolderClass.FolderConditionCheckT = ConditionFolderClass.FolderConditionCheckT.NotCheck
    ''' <summary>
    ''' Filter on folders newer than NOW - TimeSpan?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property NewerThanCheckType() As ConditionFolderClass.FolderConditionCheckT
        Get
            Return typNewerThanCheckType
        End Get
        Set(ByVal value As ConditionFolderClass.FolderConditionCheckT)
            typNewerThanCheckType = value
        End Set
    End Property

    ''' <summary>
    ''' Filter on folders older than VALUE
    ''' </summary>
    ''' <remarks></remarks>
    Private strOlderThanVariable As String
    ''' <summary>
    ''' Filter on folders older than VALUE
    ''' </summary>
    ''' <remarks></remarks>
    Public Property OlderThanVariable() As String
        Get
            ' No initializer, so this starts as Nothing, unlike the other strings here, which
            ' start as String.Empty. It is stored as text with no format check.
            Return strOlderThanVariable
        End Get
        Set(ByVal value As String)
            strOlderThanVariable = value
        End Set
    End Property


    ''' <summary>
    ''' Filter on folders newer than VALUE
    ''' </summary>
    ''' <remarks></remarks>
    Private strNewerThanVariable As String
    ''' <summary>
    ''' Filter on folders newer than VALUE
    ''' </summary>
    ''' <remarks></remarks>
    Public Property NewerThanVariable() As String
        Get
            ' Also starts as Nothing and is not checked here.
            Return strNewerThanVariable
        End Get
        Set(ByVal value As String)
            strNewerThanVariable = value
        End Set
    End Property
    ''' <summary>
    ''' Operator between NewerThan and OlderThan filters
    ''' </summary>
    ''' <remarks></remarks>
    Private typDateOperator As ConditionClass.ConditionOperatorT = ConditionClass.ConditionOperatorT.AND
    ''' <summary>
    ''' Operator between NewerThan and OlderThan filters
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DateOperator() As ConditionClass.ConditionOperatorT
        Get
            ' Defaults to AND, which combines the older-than and newer-than checks.
            Return typDateOperator
        End Get
        Set(ByVal value As ConditionClass.ConditionOperatorT)
            typDateOperator = value
        End Set
    End Property
    ''' <summary>
    ''' Case sensitive folder mask?
    ''' </summary>
    ''' <remarks></remarks>
    Private bolCaseSensitive As Boolean
    ''' <summary>
    ''' Case sensitive folder mask?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property CaseSensitive() As Boolean
        Get
            ' No initializer, so this defaults to False.
            Return bolCaseSensitive
        End Get
        Set(ByVal value As Boolean)
            bolCaseSensitive = value
        End Set
    End Property

#Region "Size"


    ''' <summary>
    ''' File must be smaller than size?
    ''' </summary>
    ''' <remarks></remarks>
    Private typSmallerThanSizeT As FileFilterClass.SizeT = FileFilterClass.SizeT.kB
    ''' <summary>
    ''' File must be smaller than size?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SmallerThanSizeType() As FileFilterClass.SizeT
        Get
            ' The unit and the number are stored separately. LargerThanSize and SmallerThanSize
            ' hold the count, and these hold the unit, which is kB by default on both sides.
            Return typSmallerThanSizeT
        End Get
        Set(ByVal value As FileFilterClass.SizeT)
            typSmallerThanSizeT = value
        End Set
    End Property


    ''' <summary>
    ''' File must be larger than size?
    ''' </summary>
    ''' <remarks></remarks>
    Private typLargerThanSizeT As FileFilterClass.SizeT = FileFilterClass.SizeT.kB
    ''' <summary>
    ''' File must be larger than size?
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LargerThanSizeType() As FileFilterClass.SizeT
        Get
            Return typLargerThanSizeT
        End Get
        Set(ByVal value As FileFilterClass.SizeT)
            typLargerThanSizeT = value
        End Set
    End Property

    ''' <summary>
    ''' Filter on files larger than value
    ''' </summary>
    ''' <remarks></remarks>
    Private bolUseLargerThanSize As Boolean
    ''' <summary>
    ''' Filter on files larger than value
    ''' </summary>
    ''' <remarks></remarks>
    Public Property UseLargerThanSize() As Boolean
        Get
            ' UseLargerThanSize and UseSmallerThanSize default to False, and both sizes default to
            ' 0.
            Return bolUseLargerThanSize
        End Get
        Set(ByVal value As Boolean)
            bolUseLargerThanSize = value
        End Set
    End Property

    ''' <summary>
    ''' A value used in comparison with larger than filter
    ''' </summary>
    ''' <remarks></remarks>
    Private lngLargerThanSize As Long
    ''' <summary>
    ''' A value used in comparison with larger than filter
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LargerThanSize() As Long
        Get
            ' A Long, so values past Integer's 2,147,483,647 fit. Negative values are not rejected
            ' here.
            Return lngLargerThanSize
        End Get
        Set(ByVal value As Long)
            lngLargerThanSize = value
        End Set
    End Property

    ''' <summary>
    ''' Filter on files smaller than value
    ''' </summary>
    ''' <remarks></remarks>
    Private bolUseSmallerThanSize As Boolean
    ''' <summary>
    ''' Filter on files smaller than value
    ''' </summary>
    ''' <remarks></remarks>
    Public Property UseSmallerThanSize() As Boolean
        Get
            Return bolUseSmallerThanSize
        End Get
        Set(ByVal value As Boolean)
            bolUseSmallerThanSize = value
        End Set
    End Property

    ''' <summary>
    ''' A value used in comparison with smaller than filter
    ''' </summary>
    ''' <remarks></remarks>
    Private lngSmallerThanSize As Long
    ''' <summary>
    ''' A value used in comparison with smaller than filter
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SmallerThanSize() As Long
        Get
            ' Same as LargerThanSize: a Long, 0 by default, and not range-checked.
            Return lngSmallerThanSize
        End Get
        Set(ByVal value As Long)
            lngSmallerThanSize = value
        End Set
    End Property

    ''' <summary>
    ''' Operator between larger and smaller size conditions
    ''' </summary>
    ''' <remarks></remarks>
    Private typSizeOperator As ConditionClass.ConditionOperatorT = ConditionClass.ConditionOperatorT.AND
    ''' <summary>
    ''' Operator between larger and smaller size conditions
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SizeOperator() As ConditionClass.ConditionOperatorT
        Get
            ' Defaults to AND, which combines the larger-than and smaller-than checks.
            Return typSizeOperator
        End Get
        Set(ByVal value As ConditionClass.ConditionOperatorT)
            typSizeOperator = value
        End Set
    End Property
#End Region
#End Region
#End Region
    ''' <summary>
    ''' This is a shallow copy, but the class holds no lists or nested filter objects, only strings,
    ''' Booleans, Longs and option fields. Strings are immutable, so sharing them is harmless.
    ''' </summary>
    Public Function Clone() As System.Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    Public Function CloneType() As FolderFilterClass
        ' The cast cannot fail because MemberwiseClone keeps the runtime type.
        Return CType(Me.Clone, FolderFilterClass)
    End Function
End Class
''' <summary>
''' Folder filter result class
''' </summary>
''' <remarks></remarks>
Public Class FolderFilterResultClass
    ''' <summary>
    ''' Job ID
    ''' </summary>
    ''' <remarks></remarks>
    Private strJobId As String = String.Empty
    ''' <summary>
    ''' Job ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property JobId() As String
        Get
            ' JobId, TaskId and CredentialId start as empty strings, and Folders starts as an
            ' empty list, so a new result has no Nothing values.
            Return strJobId
        End Get
        Set(ByVal value As String)
            strJobId = value
        End Set
    End Property

    ''' <summary>
    ''' Task ID
    ''' </summary>
    ''' <remarks></remarks>
    Private strTaskId As String = String.Empty
    ''' <summary>
    ''' Task ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(ByVal value As String)
            strTaskId = value
        End Set
    End Property

    ''' <summary>
    ''' Credential ID
    ''' </summary>
    ''' <remarks></remarks>
    Private strCredentialId As String = String.Empty
    ''' <summary>
    ''' Credential ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Property CredentialId() As String
        Get
            Return strCredentialId
        End Get
        Set(ByVal value As String)
            strCredentialId = value
        End Set
    End Property

    ''' <summary>
    ''' Folder filter containing the criteria used
    ''' </summary>
    ''' <remarks></remarks>
    Private objFolderFilter As FolderFilterClass = New FolderFilterClass
    ''' <summary>
    ''' Folder filter containing the criteria used
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FolderFilter() As FolderFilterClass
        Get
            ' This class has no Clone method. Any copy made by reference shares FolderFilter and
            ' Folders with the original.
            Return objFolderFilter
        End Get
        Set(ByVal value As FolderFilterClass)
            objFolderFilter = value
        End Set
    End Property

    ''' <summary>
    ''' The folders matching the criteria provided
    ''' </summary>
    ''' <remarks></remarks>
    Private lstFolders As List(Of String) = New List(Of String)
    ''' <summary>
    ''' The folders matching the criteria provided
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Folders() As List(Of String)
        Get
            ' Starts empty; the setter accepts Nothing.
            Return lstFolders
        End Get
        Set(ByVal value As List(Of String))
            lstFolders = value
        End Set
    End Property
End Class
