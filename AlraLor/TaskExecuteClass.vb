''' <summary>
''' Task execute settings.
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class TaskExecuteClass
    Implements ICloneable
    ''' <summary>
    ''' Chooses how the process is launched, either by a direct Win32 API call or through the
    ''' managed wrapper; _RunAsType starts at API.
    ''' </summary>
    Public Enum RunAsT
        <ComponentModel.Description("When using this option all processes as started through an API call of Win32 API.")> API
        <ComponentModel.Description("When using this option the all processes are started through the managed wrapper of the API. Don't use to this setting unless you get problems with Access Denied when opening Desktop in the log file.")> Managed
    End Enum
    ''' <summary>
    ''' Explicit values 1 and 2 leave 0 unnamed, and _LogonType starts at WithProfile, so a new
    ''' instance never holds that zero.
    ''' </summary>
    Public Enum LogonT
        <ComponentModel.Description("Log on, but use the specified credentials on the network only.")> NetworkCredentialsOnly = 1
        <ComponentModel.Description("Log on, then load the user profile in the ""HKEY_USERS"" registry key. The function returns after the profile is loaded.")> WithProfile = 2
    End Enum
    Private _RunAsType As RunAsT = RunAsT.API
    Private _UseCredentials As Boolean
    ''' <summary>
    ''' Starts empty rather than Nothing, whereas _WorkingDirectory, _ProcessName, _CmdLine and
    ''' _Arguments start as Nothing.
    ''' </summary>
    Private _NetworkCredential As String = String.Empty
    Private _LogonType As LogonT = LogonT.WithProfile
    Public Property UseCredentials() As Boolean
        Get
            Return _UseCredentials
        End Get
        Set(ByVal value As Boolean)
            _UseCredentials = value
        End Set
    End Property
    Public Property NetworkCredential() As String
        Get
            Return _NetworkCredential
        End Get
        Set(ByVal value As String)
            _NetworkCredential = value
        End Set
    End Property
    Private _UseWorkingDirectory As Boolean
    Public Property UseWorkingDirectory() As Boolean
        Get
            Return _UseWorkingDirectory
        End Get
        Set(ByVal value As Boolean)
            _UseWorkingDirectory = value
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing until assigned, so code that reads it must allow for a missing value even when
    ''' UseWorkingDirectory is True.
    ''' </summary>
    Private _WorkingDirectory As String
    Public Property WorkingDirectory() As String
        Get
            Return _WorkingDirectory
        End Get
        Set(ByVal value As String)
            _WorkingDirectory = value
        End Set
    End Property
    ''' <summary>
    ''' Uses the System.Diagnostics ProcessPriorityClass enumeration and defaults to Normal.
    ''' </summary>
    Private _Priority As ProcessPriorityClass = ProcessPriorityClass.Normal
    Public Property Priority() As ProcessPriorityClass
        Get
            Return _Priority
        End Get
        Set(ByVal value As ProcessPriorityClass)
            _Priority = value
        End Set
    End Property
    Private _CheckIfRunning As Boolean
    Public Property CheckIfRunning() As Boolean
        Get
            Return _CheckIfRunning
        End Get
        Set(ByVal value As Boolean)
            _CheckIfRunning = value
        End Set
    End Property

    Private _ProcessName As String
    Public Property ProcessName() As String
        Get
            Return _ProcessName
        End Get
        Set(ByVal value As String)
            _ProcessName = value
        End Set
    End Property
#Region "ExecuteProcess"
    ''' <summary>
    ''' The command line.
    ''' </summary>
    ''' <remarks></remarks>
    Private _CmdLine As String
    Public Property CmdLine() As String
        Get
            Return _CmdLine
        End Get
        Set(ByVal value As String)
            _CmdLine = value
        End Set
    End Property

    ''' <summary>
    ''' False unless set, and the setter accepts either value with no check against the other
    ''' fields.
    ''' </summary>
    Private _UseShellExecute As Boolean = False
    Public Property UseShellExecute() As Boolean
        Get
            Return _UseShellExecute
        End Get
        Set(ByVal value As Boolean)
            _UseShellExecute = value
        End Set
    End Property
    ''' <summary>
    ''' The arguments to append to the command line.
    ''' </summary>
    ''' <remarks></remarks>
    Private _Arguments As String
    Public Property Arguments() As String
        Get
            Return _Arguments
        End Get
        Set(ByVal value As String)
            _Arguments = value
        End Set
    End Property
#End Region
    Public Property LogonType() As LogonT
        Get
            Return _LogonType
        End Get
        Set(ByVal value As LogonT)
            _LogonType = value
        End Set
    End Property

    Public Property RunAsType() As RunAsT
        Get
            Return _RunAsType
        End Get
        Set(ByVal value As RunAsT)
            _RunAsType = value
        End Set
    End Property

    ''' <summary>
    ''' The field is named _Hidden while the property is RunHidden; XML output uses the property
    ''' name and binary serialization uses the field name, so renaming either one changes the stored
    ''' form.
    ''' </summary>
    Private _Hidden As Boolean
    Public Property RunHidden() As Boolean
        Get
            Return _Hidden
        End Get
        Set(ByVal value As Boolean)
            _Hidden = value
        End Set
    End Property

    ''' <summary>
    ''' A field-by-field copy is enough here because every field is a string, Boolean or enum, so
    ''' the copy shares nothing mutable with the source.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Copy As TaskExecuteClass
        ' Assigning the Object returned by MemberwiseClone to a typed variable needs Option Strict
        ' to be off.
        Copy = MyBase.MemberwiseClone()
        Return Copy
    End Function
End Class
