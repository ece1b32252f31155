''' <summary>
''' Serializable settings for running a macro through an Office application. They cover the run
''' type, the application, the file and its password, the macro name and its parameters, and flags
''' for saving the file afterwards and for visibility. Strings start empty rather than Nothing, so
''' they can be used without null checks until a caller assigns Nothing.
''' </summary>
<Serializable()> Public Class ProcessOfficeMacroTaskInfoClass

#Region "Variables - Public"
    'ProcessOfficeMacroTask
    Private typMacroRunType As TaskOfficeMacroClass.MacroRunT = TaskOfficeMacroClass.MacroRunT.Macro
    ''' <summary>
    ''' Defaults to Excel, with MacroRunType defaulting to Macro.
    ''' </summary>
    Private typOfficeApplicationType As TaskOfficeMacroClass.OfficeApplicationT = TaskOfficeMacroClass.OfficeApplicationT.Excel
    Private strFile As String = String.Empty
    Private strPassword As String = String.Empty
    ''' <summary>
    ''' True by default, while Visible starts False.
    ''' </summary>
    Private bolSaveFileAfterExecution As Boolean = True
    Private strName As String = String.Empty
    ''' <summary>
    ''' Starts as an empty list owned by this instance, and the setter replaces the reference rather
    ''' than copying, so a caller's list is shared after assignment. Binary serialization also
    ''' requires OfficeMacroParameterClass to be serializable.
    ''' </summary>
    Private lstParameters As New List(Of OfficeMacroParameterClass)
    Private bolVisible As Boolean
#End Region 'Variables - Public


#Region "Properties - Public"

#Region "ProcessOfficeMacroTask"
    Public Property MacroRunType() As TaskOfficeMacroClass.MacroRunT
        Get
            Return typMacroRunType
        End Get
        Set(ByVal value As TaskOfficeMacroClass.MacroRunT)
            typMacroRunType = value
        End Set
    End Property

    Public Property OfficeApplicationType() As TaskOfficeMacroClass.OfficeApplicationT
        Get
            Return typOfficeApplicationType
        End Get
        Set(ByVal value As TaskOfficeMacroClass.OfficeApplicationT)
            typOfficeApplicationType = value
        End Set
    End Property

    Public Property File() As String
        Get
            Return strFile
        End Get
        Set(ByVal value As String)
            strFile = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return strPassword
        End Get
        Set(ByVal value As String)
            strPassword = value
        End Set
    End Property

    Public Property SaveFileAfterExecution() As Boolean
        Get
            Return bolSaveFileAfterExecution
        End Get
        Set(ByVal value As Boolean)
            bolSaveFileAfterExecution = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Public Property Parameters() As List(Of OfficeMacroParameterClass)
        Get
            Return lstParameters
        End Get
        Set(ByVal value As List(Of OfficeMacroParameterClass))
            lstParameters = value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return bolVisible
        End Get
        Set(ByVal value As Boolean)
            bolVisible = value
        End Set
    End Property

#End Region 'ProcessOfficeMacroTask


#End Region 'Properties - Public

End Class
