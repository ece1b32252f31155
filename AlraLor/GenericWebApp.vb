''' <summary>
''' Three serializable settings holders for scheduled tasks. The first describes an HTTP request and
''' how its response is saved to a file. The second pairs a control action with a job id and a task
''' id. The third names a process to terminate and says how to treat several matching processes. The
''' classes only hold state behind plain properties and perform no work themselves, and each
''' implements ICloneable with MemberwiseClone, a field-by-field copy.
''' </summary>
<Serializable()> _
Public Class TaskHTTPClass
    Implements ICloneable

    ''' <summary>
    ''' Defaults to GET, and the setter stores any text as given, with no check against a set of
    ''' HTTP verbs.
    ''' </summary>
    Private _Method As String = "GET"
    Public Property Method() As String
        Get
            Return _Method
        End Get
        Set(ByVal value As String)
            _Method = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as the bare scheme prefix, so a new instance has no host until one is assigned.
    ''' </summary>
    Private _URL As String = "http://"
    Public Property URL() As String
        Get
            Return _URL
        End Get
        Set(ByVal value As String)
            _URL = value
        End Set
    End Property

    ''' <summary>
    ''' Left as Nothing until set, unlike the credential fields, which start as an empty string.
    ''' </summary>
    Private _Parameters As String
    Public Property Parameters() As String
        Get
            Return _Parameters
        End Get
        Set(ByVal value As String)
            _Parameters = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 600 and accepts any integer, including zero or negatives, because the setter
    ''' does no range check.
    ''' </summary>
    Private _TimeOut As Integer = 600
    Public Property TimeOut() As Integer
        Get
            Return _TimeOut
        End Get
        Set(ByVal value As Integer)
            _TimeOut = value
        End Set
    End Property
    ''' <summary>
    ''' Starts empty rather than Nothing, so comparing it with String.Empty works without a null
    ''' check.
    ''' </summary>
    Private _NetworkCredential As String = String.Empty
    Public Property NetworkCredential() As String
        Get
            Return _NetworkCredential
        End Get
        Set(ByVal value As String)
            _NetworkCredential = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to a fixed agent string, and any assigned value replaces it whole.
    ''' </summary>
    Private _UserAgent As String = "AlraLor"
    Public Property UserAgent() As String
        Get
            Return _UserAgent
        End Get
        Set(ByVal value As String)
            _UserAgent = value
        End Set
    End Property
    Private _SaveContent As Boolean
    Public Property SaveContent() As Boolean
        Get
            Return _SaveContent
        End Get
        Set(ByVal value As Boolean)
            _SaveContent = value
        End Set
    End Property
    Private _FileCredential As String = String.Empty
    Public Property FileCredential() As String
        Get
            Return _FileCredential
        End Get
        Set(ByVal value As String)
            _FileCredential = value
        End Set
    End Property
    Private _FileFolder As String
    Public Property FileFolder() As String
        Get
            Return _FileFolder
        End Get
        Set(ByVal value As String)
            _FileFolder = value
        End Set
    End Property
    Private _FileAutoName As Boolean = True
    Public Property FileAutoName() As Boolean
        Get
            Return _FileAutoName
        End Get
        Set(ByVal value As Boolean)
            _FileAutoName = value
        End Set
    End Property
    Private _FileName As String
    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property

    ''' <summary>
    ''' A public field rather than a property; XmlSerializer and binary serialization both still
    ''' include it, and it starts at Overwrite.
    ''' </summary>
    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim Copy As TaskHTTPClass
        ' MemberwiseClone returns Object, so assigning it to the typed variable depends on Option
        ' Strict being off for the implicit narrowing conversion.
        Copy = MyBase.MemberwiseClone()
        Return Copy
    End Function
End Class

<Serializable()> _
Public Class TaskJobTaskControlClass
    Implements ICloneable
    ''' <summary>
    ''' RunTask is the default action, and both ids start empty rather than Nothing.
    ''' </summary>
    Private _Action As ControlActionT = ControlActionT.RunTask
    Private _JobId As String = String.Empty
    Private _TaskId As String = String.Empty
    ''' <summary>
    ''' Members take implicit values 0 to 7 in declared order, and binary serialization stores these
    ''' numbers, so reordering them changes what stored values mean.
    ''' </summary>
    Public Enum ControlActionT
        RunJob
        StopJob
        ActivateJob
        InactivateJob
        RunTask
        StopTask
        ActivateTask
        InactivateTask
    End Enum
    Public Property Action() As ControlActionT
        Get
            Return _Action
        End Get
        Set(ByVal value As ControlActionT)
            _Action = value
        End Set
    End Property
    Public Property JobId() As String
        Get
            Return _JobId
        End Get
        Set(ByVal value As String)
            _JobId = value
        End Set
    End Property
    Public Property TaskId() As String
        Get
            Return _TaskId
        End Get
        Set(ByVal value As String)
            _TaskId = value
        End Set
    End Property


    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Copy As TaskJobTaskControlClass
        Copy = MyBase.MemberwiseClone()
        Return Copy
    End Function
End Class


''' <summary>
''' KillType chooses between a graceful and an immediate stop, MultipleAction chooses which matches
''' are hit when more than one process is found, and ProcessToKill names the process.
''' </summary>
<Serializable()> _
Public Class TaskKillClass
    Implements ICloneable
    Private _KillType As KillT = KillT.Kill
    Private _MultipleAction As MultipleActionT = MultipleActionT.TerminateAll
    ''' <summary>
    ''' Explicit values 1 and 2 leave 0 unnamed; the field initializer keeps a new instance at Kill
    ''' rather than at that unnamed zero.
    ''' </summary>
    Public Enum KillT
        <ComponentModel.Description("Tries to close the main window of the process first. Gives a way for the process to finish up. May not be able to close down by itself.")> CloseMainWindow = 1
        <ComponentModel.Description("Closes down the process instantly and gives not a chance for the process to finish up.")> Kill = 2
    End Enum
    ''' <summary>
    ''' Implicit values start at 0, so a zeroed value means TerminateAll, which is also the field's
    ''' default.
    ''' </summary>
    Public Enum MultipleActionT
        <ComponentModel.Description("Terminates all running processes.")> TerminateAll
        <ComponentModel.Description("Closes down the process instantly and gives not a chance for the process to finish up.")> TerminateOldest
        <ComponentModel.Description("Terminates the newest process only.")> TerminateNewest
        <ComponentModel.Description("Skips all termination if multiple process are found.")> Skip
    End Enum

    Public Property KillType() As KillT
        Get
            Return _KillType
        End Get
        Set(ByVal value As KillT)
            _KillType = value
        End Set
    End Property

    Public Property MultipleAction() As MultipleActionT
        Get
            Return _MultipleAction
        End Get
        Set(ByVal value As MultipleActionT)
            _MultipleAction = value
        End Set
    End Property

    Private _ProcessToKill As String
    Public Property ProcessToKill() As String
        Get
            Return _ProcessToKill
        End Get
        Set(ByVal value As String)
            _ProcessToKill = value
        End Set
    End Property
    Private _ProcessToKillCaseSensitive As Boolean
    Public Property ProcessToKillCaseSensitive() As Boolean
        Get
            Return _ProcessToKillCaseSensitive
        End Get
        Set(ByVal value As Boolean)
            _ProcessToKillCaseSensitive = value
        End Set
    End Property


    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Copy As TaskKillClass
        Copy = MyBase.MemberwiseClone()
        Return Copy
    End Function
End Class
