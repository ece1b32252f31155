''' <summary>
''' Folder starts as Nothing, while Credential starts as an empty string.
''' </summary>
<Serializable()> _
Public Class TaskFolderCreateClass
    Implements ICloneable

    ''' <summary>
    ''' Folder is Nothing on a new instance, and the setter stores whatever it is given, including
    ''' Nothing or an empty string, without checking it.
    ''' </summary>
    Private _Folder As String
    Public Property Folder() As String
        Get
            Return _Folder
        End Get
        Set(ByVal value As String)
            _Folder = value
        End Set
    End Property

    ''' <summary>
    ''' Because this initialiser sets an empty string, reading Credential on a newly built instance
    ''' never returns Nothing, though the setter still accepts Nothing and stores it.
    ''' </summary>
    Private _Credential As String = ""
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property

    ''' <summary>
    ''' All fields are strings or Booleans, so the member-wise copy shares nothing that can change
    ''' in place. The same holds for every Clone in this file.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        ' MemberwiseClone builds the copy without running a constructor or field initialisers, so
        ' the copy holds the source's current values, not the defaults. Assigning its Object
        ' result to a typed variable without a cast compiles only when Option Strict is off.
        Dim Copy As TaskFolderCreateClass = Me.MemberwiseClone()
        Return Copy
    End Function
End Class

<Serializable()> _
Public Class TaskFolderDeleteClass
    Implements ICloneable

    ''' <summary>
    ''' Starts as Nothing, and no accessor here checks the value, so an empty string or Nothing
    ''' reaches any reader of Folder unchanged.
    ''' </summary>
    Private _Folder As String
    Public Property Folder() As String
        Get
            Return _Folder
        End Get
        Set(ByVal value As String)
            _Folder = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False. Recursive below starts True.
    ''' </summary>
    Private _PlaceInRecycleBin As Boolean
    ''' <summary>
    ''' Nothing in this class links PlaceInRecycleBin to Recursive, so all four combinations of the
    ''' two flags can be stored.
    ''' </summary>
    Public Property PlaceInRecycleBin() As Boolean
        Get
            Return _PlaceInRecycleBin
        End Get
        Set(ByVal value As Boolean)
            _PlaceInRecycleBin = value
        End Set
    End Property

    Private _Credential As String = ""
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property
    ''' <summary>
    ''' The True default comes from this initialiser, which runs when the object is constructed.
    ''' Deserialising this Serializable class with a formatter skips constructors, so the stored
    ''' value is restored instead.
    ''' </summary>
    Private _Recursive As Boolean = True
    Public Property Recursive() As Boolean
        Get
            Return _Recursive
        End Get
        Set(ByVal value As Boolean)
            _Recursive = value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        ' If Recursive was set to False before cloning, the copy also has False, because every
        ' field is copied as it currently stands.
        Dim Copy As TaskFolderDeleteClass = Me.MemberwiseClone()
        Return Copy
    End Function
End Class

''' <summary>
''' Unlike TaskFileRenameClass, this class has no ExistAction field.
''' </summary>
<Serializable()> _
Public Class TaskFolderRenameClass
    Implements ICloneable

    ''' <summary>
    ''' OldPath and NewPath both start as Nothing, and no check is made that either is set or that
    ''' the two differ.
    ''' </summary>
    Private _OldPath As String
    Public Property OldPath() As String
        Get
            Return _OldPath
        End Get
        Set(ByVal value As String)
            _OldPath = value
        End Set
    End Property

    Private _NewPath As String
    Public Property NewPath() As String
        Get
            Return _NewPath
        End Get
        Set(ByVal value As String)
            _NewPath = value
        End Set
    End Property
    ''' <summary>
    ''' Same empty-string default as the other Credential fields here, so a rename built without a
    ''' credential carries "" rather than Nothing.
    ''' </summary>
    Private _Credential As String = ""
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property
    Public Function Clone() As Object Implements ICloneable.Clone
        ' Clone returns Object, so a caller must cast the result back to TaskFolderRenameClass to
        ' reach OldPath and NewPath.
        Dim Copy As TaskFolderRenameClass = Me.MemberwiseClone()
        Return Copy
    End Function
End Class

''' <summary>
''' The touch, read and write classes share one shape: a file path that starts as Nothing and a
''' credential name that starts empty.
''' </summary>
<Serializable()> _
Public Class TaskFileTouchClass
    Implements ICloneable

    Private _Credential As String = ""
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property

    ''' <summary>
    ''' FilePath has no initialiser, so a touch task holds Nothing here until FilePath is assigned.
    ''' </summary>
    Private _FilePath As String
    Public Property FilePath() As String
        Get
            Return _FilePath
        End Get
        Set(ByVal value As String)
            _FilePath = value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        ' The copy and the source can then be changed independently, since a later assignment to
        ' one object's property replaces only that object's field.
        Dim Copy As TaskFileTouchClass = Me.MemberwiseClone()
        Return Copy
    End Function
End Class

<Serializable()> _
Public Class TaskFileReadClass
    Implements ICloneable

    Private _Credential As String = ""
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given; nothing here checks that the path exists or is well formed.
    ''' </summary>
    Private _FilePath As String
    Public Property FilePath() As String
        Get
            Return _FilePath
        End Get
        Set(ByVal value As String)
            _FilePath = value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim Copy As TaskFileReadClass = Me.MemberwiseClone()
        Return Copy
    End Function
End Class

<Serializable()> _
Public Class TaskFileWriteClass
    Implements ICloneable

    ''' <summary>
    ''' As in every class here, Credential is initialised before any constructor code runs, so it is
    ''' already "" when the object is first visible.
    ''' </summary>
    Private _Credential As String = ""
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property

    ''' <summary>
    ''' FilePath starts as Nothing while WriteValue below starts empty, so a fresh write task has a
    ''' text to write but no target path.
    ''' </summary>
    Private _FilePath As String
    Public Property FilePath() As String
        Get
            Return _FilePath
        End Get
        Set(ByVal value As String)
            _FilePath = value
        End Set
    End Property
    ''' <summary>
    ''' Starts True, so a new write task has Append set unless it is changed.
    ''' </summary>
    Private _Append As Boolean = True
    Public Property Append() As Boolean
        Get
            Return _Append
        End Get
        Set(ByVal value As Boolean)
            _Append = value
        End Set
    End Property
    ''' <summary>
    ''' Starts empty rather than Nothing.
    ''' </summary>
    Private _WriteValue As String = String.Empty
    ''' <summary>
    ''' Setting WriteValue to Nothing is accepted, so the non-Nothing start value gives no lasting
    ''' guarantee.
    ''' </summary>
    Public Property WriteValue() As String
        Get
            Return _WriteValue
        End Get
        Set(ByVal value As String)
            _WriteValue = value
        End Set
    End Property


    Public Function Clone() As Object Implements ICloneable.Clone
        ' Append and WriteValue are copied with their current values, so a clone of an edited task
        ' keeps the edited text and flag.
        Dim Copy As TaskFileWriteClass = Me.MemberwiseClone()
        Return Copy
    End Function
End Class

<Serializable()> _
Public Class TaskFileRenameClass
    Implements ICloneable
    ''' <summary>
    ''' Public field that starts at Skip. TaskHTTPClass starts its ExistAction at Overwrite instead.
    ''' </summary>
    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Skip
    ''' <summary>
    ''' ExistAction is a public field rather than a property, yet MemberwiseClone and serialisation
    ''' still copy it like the private fields. It is an enum value type, so each copy holds its own
    ''' value.
    ''' </summary>
    Private _OldPath As String
    Public Property OldPath() As String
        Get
            Return _OldPath
        End Get
        Set(ByVal value As String)
            _OldPath = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing, like OldPath, and is stored without checks.
    ''' </summary>
    Private _NewPath As String
    Public Property NewPath() As String
        Get
            Return _NewPath
        End Get
        Set(ByVal value As String)
            _NewPath = value
        End Set
    End Property
    Private _Credential As String = ""
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        ' The copy keeps the source's ExistAction, which may differ from the Skip default if the
        ' field was changed.
        Dim Copy As TaskFileRenameClass = Me.MemberwiseClone()
        Return Copy
    End Function
End Class

''' <summary>
''' Selects files by Folder plus Mask rather than by a single file path.
''' </summary>
<Serializable()> _
Public Class TaskFileDeleteClass
    Implements ICloneable

    Private _Folder As String
    Public Property Folder() As String
        Get
            Return _Folder
        End Get
        Set(ByVal value As String)
            _Folder = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as "*.*". An empty or Nothing mask is not replaced here.
    ''' </summary>
    Private _Mask As String = "*.*"
    ''' <summary>
    ''' The setter applies no check to the mask, so any value, including one without wildcards, is
    ''' stored as given.
    ''' </summary>
    Public Property Mask() As String
        Get
            Return _Mask
        End Get
        Set(ByVal value As String)
            _Mask = value
        End Set
    End Property
    ''' <summary>
    ''' Starts False, unlike Recursive on TaskFolderDeleteClass, which starts True.
    ''' </summary>
    Private _IncludeSubfolders As Boolean
    ''' <summary>
    ''' IncludeSubfolders and PlaceInRecycleBin both start False, so a new instance has neither flag
    ''' set.
    ''' </summary>
    Public Property IncludeSubfolders() As Boolean
        Get
            Return _IncludeSubfolders
        End Get
        Set(ByVal value As Boolean)
            _IncludeSubfolders = value
        End Set
    End Property
    Private _PlaceInRecycleBin As Boolean
    Public Property PlaceInRecycleBin() As Boolean
        Get
            Return _PlaceInRecycleBin
        End Get
        Set(ByVal value As Boolean)
            _PlaceInRecycleBin = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as "", matching the other task classes in this file.
    ''' </summary>
    Private _Credential As String = ""
    Public Property Credential() As String
        Get
            Return _Credential
        End Get
        Set(ByVal value As String)
            _Credential = value
        End Set
    End Property

    Public Function Clone() As Object Implements ICloneable.Clone
        ' Folder, Mask, both flags and Credential are all copied with their current values, so a
        ' clone matches the source field for field.
        Dim Copy As TaskFileDeleteClass = Me.MemberwiseClone()
        Return Copy
    End Function
End Class
