' Records the outcome of a credential provider test: the operating system version and whether it
' is Vista or higher, the server architecture, whether a DLL was found, a classes path value,
' three local machine path values each with a found flag, an error flag and message, and an
' overall ValidationSeemsOk flag. The class computes nothing; every value is written from outside
' and read back through its public property. It is marked Serializable and has no Clone.
Imports AlraLor.Messages

<Serializable()> Public Class TestCredentialProviderClass

    ''' <summary>
    ''' The public property over this field is spelled IsControlAlltDeleteDisabledEnabled, so a
    ''' search for the field name alone will not find its callers.
    ''' </summary>
    Private bolIsControlAltDeleteDisabledEnabled As Boolean
    Private bolIsVistaOrHigher As Boolean
    ''' <summary>
    ''' This starts as WindowsUnknown until a check sets it; ServerArchitecture has no initialiser
    ''' and starts at its enum's zero value.
    ''' </summary>
    Private typOperativeSystemVersion As OperativeSystemInfoClass.OperativeSystemT = OperativeSystemInfoClass.OperativeSystemT.WindowsUnknown
    Private typServerArchitecture As EnumClass.ArchitectureT
    Private bolDllFound As Boolean
    Private bolClassesPathValueFound As Boolean
    Private strClassesPathValue As String
    ''' <summary>
    ''' The three found flags are private auto-implemented properties rather than fields, and the
    ''' public LocalMachinePathValueNFound properties below wrap them, so each flag passes through
    ''' two property layers.
    ''' </summary>
    Private Property bolLocalMachinePathValue1Found() As Boolean
    Private strLocalMachinePathValue1 As String
    Private Property bolLocalMachinePathValue2Found() As Boolean
    Private strLocalMachinePathValue2 As String
    ''' <summary>
    ''' Here the digit follows Found, unlike in the first two; LocalMachinePathValue3Found is the
    ''' property that reads and writes it.
    ''' </summary>
    Private Property bolLocalMachinePathValueFound3() As Boolean
    Private strLocalMachinePathValue3 As String
    Private bolErrorOccured As Boolean
    Private strErrorString As String
    ''' <summary>
    ''' Nothing in this class derives this flag from the other values; ErrorOccured and
    ''' ValidationSeemsOk are independent, and both can be True at once.
    ''' </summary>
    Private bolValidationSeemsOk As Boolean


#Region "Properties"

    Public Property IsControlAlltDeleteDisabledEnabled As Boolean
        Get
            Return Me.bolIsControlAltDeleteDisabledEnabled
        End Get
        Set(value As Boolean)
            Me.bolIsControlAltDeleteDisabledEnabled = Value
        End Set
    End Property

    Public Property IsVistaOrHigher As Boolean
        Get
            Return Me.bolIsVistaOrHigher
        End Get
        Set(value As Boolean)
            Me.bolIsVistaOrHigher = Value
        End Set
    End Property

    Public Property OperativeSystemVersion As OperativeSystemInfoClass.OperativeSystemT
        Get
            Return Me.typOperativeSystemVersion
        End Get
        Set(value As OperativeSystemInfoClass.OperativeSystemT)
            Me.typOperativeSystemVersion = Value
        End Set
    End Property


    Public Property ServerArchitecture As EnumClass.ArchitectureT
        Get
            Return Me.typServerArchitecture
        End Get
        Set(value As EnumClass.ArchitectureT)
            Me.typServerArchitecture = Value
        End Set
    End Property

    Public Property DllFound As Boolean
        Get
            Return Me.bolDllFound
        End Get
        Set(value As Boolean)
            Me.bolDllFound = Value
        End Set
    End Property

    Public Property ClassesPathValueFound As Boolean
        Get
            Return Me.bolClassesPathValueFound
        End Get
        Set(value As Boolean)
            Me.bolClassesPathValueFound = Value
        End Set
    End Property

    Public Property ClassesPathValue As String
        Get
            Return Me.strClassesPathValue
        End Get
        Set(value As String)
            Me.strClassesPathValue = Value
        End Set
    End Property

    Public Property LocalMachinePathValue1Found As Boolean
        Get
            Return Me.bolLocalMachinePathValue1Found
        End Get
        Set(value As Boolean)
            Me.bolLocalMachinePathValue1Found = Value
        End Set
    End Property

    Public Property LocalMachinePathValue1 As String
        Get
            Return Me.strLocalMachinePathValue1
        End Get
        Set(value As String)
            Me.strLocalMachinePathValue1 = Value
        End Set
    End Property

    Public Property LocalMachinePathValue2Found As Boolean
        Get
            Return Me.bolLocalMachinePathValue2Found
        End Get
        Set(value As Boolean)
            Me.bolLocalMachinePathValue2Found = Value
        End Set
    End Property

    Public Property LocalMachinePathValue2 As String
        Get
            Return Me.strLocalMachinePathValue2
        End Get
        Set(value As String)
            Me.strLocalMachinePathValue2 = Value
        End Set
    End Property

    Public Property LocalMachinePathValue3Found As Boolean
        Get
            Return Me.bolLocalMachinePathValueFound3
        End Get
        Set(value As Boolean)
            Me.bolLocalMachinePathValueFound3 = Value
        End Set
    End Property

    Public Property LocalMachinePathValue3 As String
        Get
            Return Me.strLocalMachinePathValue3
        End Get
        Set(value As String)
            Me.strLocalMachinePathValue3 = Value
        End Set
    End Property

    Public Property ErrorOccured As Boolean
        Get
            Return Me.bolErrorOccured
        End Get
        Set(value As Boolean)
            Me.bolErrorOccured = Value
        End Set
    End Property

    ''' <summary>
    ''' It stays Nothing until set, even while ErrorOccured is False.
    ''' </summary>
    Public Property ErrorString As String
        Get
            Return Me.strErrorString
        End Get
        Set(value As String)
            Me.strErrorString = Value
        End Set
    End Property

    Public Property ValidationSeemsOk As Boolean
        Get
            Return Me.bolValidationSeemsOk
        End Get
        Set(value As Boolean)
            Me.bolValidationSeemsOk = Value
        End Set
    End Property


#End Region

End Class
