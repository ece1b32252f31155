''' <summary>
''' Reply data describing a scanned machine. It records whether the scan succeeded and its error
''' text, the server and protocol versions, license status, host and domain details, and the Windows
''' version, edition and the architectures of the operating system and processor. Fields are plain
''' values set by whoever builds the reply, and nothing here derives one from another.
''' </summary>
Public Class ScanResultClass

#Region "Variables - Public"
    Private bolSuccess As Boolean
    Private strErrorString As String
    ''' <summary>
    ''' ServerVersion and ProtocolVersion are plain strings, Nothing until set, and nothing here
    ''' parses or compares them.
    ''' </summary>
    Private strServerVersion As String
    Private strProtocolVersion As String
    ''' <summary>
    ''' No initialiser, so an unset status holds the LicStatus value numbered 0, whatever member
    ''' that is.
    ''' </summary>
    Private typLicenseStatus As LicenseClass.LicStatus
    Private strHostName As String
    Private strDomain As String
    ''' <summary>
    ''' False by default and independent of Domain, so a Domain string can be set while this stays
    ''' False.
    ''' </summary>
    Private bolIsPartOfDomain As Boolean
    ''' <summary>
    ''' The OS, edition and both architecture fields start at their Unknown members, so a reply that
    ''' never sets them reads as unknown rather than as whatever member is numbered 0.
    ''' </summary>
    Private typWindowsVersion As Messages.OperativeSystemInfoClass.OperativeSystemT = Messages.OperativeSystemInfoClass.OperativeSystemT.WindowsUnknown
    Private typEditionVersion As Messages.OperativeSystemInfoClass.EditionVersionT = Messages.OperativeSystemInfoClass.EditionVersionT.Unknown
    Private typOSArchitecture As EnumClass.ArchitectureT = EnumClass.ArchitectureT.xUnknown
    Private typProcessorArchitecture As EnumClass.ArchitectureT = EnumClass.ArchitectureT.xUnknown
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property Success() As Boolean
        Get
            Return bolSuccess
        End Get
        Set(ByVal value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Public Property ErrorString() As String
        Get
            Return strErrorString
        End Get
        Set(ByVal value As String)
            strErrorString = value
        End Set
    End Property

    Public Property ServerVersion() As String
        Get
            Return strServerVersion
        End Get
        Set(ByVal value As String)
            strServerVersion = value
        End Set
    End Property

    Public Property ProtocolVersion() As String
        Get
            Return strProtocolVersion
        End Get
        Set(ByVal value As String)
            strProtocolVersion = value
        End Set
    End Property

    Public Property LicenseStatus() As LicenseClass.LicStatus
        Get
            Return typLicenseStatus
        End Get
        Set(ByVal value As LicenseClass.LicStatus)
            typLicenseStatus = value
        End Set
    End Property

    Public Property HostName() As String
        Get
            Return strHostName
        End Get
        Set(ByVal value As String)
            strHostName = value
        End Set
    End Property

    Public Property Domain() As String
        Get
            Return strDomain
        End Get
        Set(ByVal value As String)
            strDomain = value
        End Set
    End Property

    Public Property IsPartOfDomain() As Boolean
        Get
            Return bolIsPartOfDomain
        End Get
        Set(ByVal value As Boolean)
            bolIsPartOfDomain = value
        End Set
    End Property

    Public Property WindowsVersion() As Messages.OperativeSystemInfoClass.OperativeSystemT
        Get
            Return typWindowsVersion
        End Get
        Set(ByVal value As Messages.OperativeSystemInfoClass.OperativeSystemT)
            typWindowsVersion = value
        End Set
    End Property

    Public Property EditionVersion() As Messages.OperativeSystemInfoClass.EditionVersionT
        Get
            Return typEditionVersion
        End Get
        Set(ByVal value As Messages.OperativeSystemInfoClass.EditionVersionT)
            typEditionVersion = value
        End Set
    End Property

    Public Property OSArchitecture() As EnumClass.ArchitectureT
        Get
            Return typOSArchitecture
        End Get
        Set(ByVal value As EnumClass.ArchitectureT)
            typOSArchitecture = value
        End Set
    End Property

    Public Property ProcessorArchitecture() As EnumClass.ArchitectureT
        Get
            Return typProcessorArchitecture
        End Get
        Set(ByVal value As EnumClass.ArchitectureT)
            typProcessorArchitecture = value
        End Set
    End Property
#End Region 'Properties - Public

    ''' <summary>
    ''' Has one member, FullResponse, numbered 0.
    ''' </summary>
    Public Enum ScanResultT
        FullResponse
    End Enum
End Class
