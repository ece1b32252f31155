''' <summary>
''' Nested enums that name the choices of an SNMP task: protocol version, security level,
''' authentication and encryption protocol, time units, value syntaxes, task and tool kinds,
''' standard trap kinds and yes/no. Each member has an explicit value that counts up from 0 with no
''' gaps, so an integer maps back to a member by its position, and reordering or renumbering members
''' changes what an integer stands for. TaskSNMPCommonClass types its version, security, protocol
''' and time unit settings with these enums.
''' </summary>
Public Class Snmp

    Public Enum AuthenticationProtocols
        MD5 = 0
        SHA = 1
    End Enum

    Public Enum Cells
        Task = 0
    End Enum

    Public Enum EncryptionProtocols
        DES = 0
    End Enum

    Public Enum SecurityLevels
        None = 0
        Authenticate = 1
        AuthenticateAndEncrypt = 2
    End Enum

    Public Enum Syntaxes
        TypeInteger = 0
        TypeOctetString = 1
        TypeObjectIdentificator = 2
        TypeNull = 3
        TypeIPAddress = 4
        TypeCounter32 = 5
        TypeGauge32 = 6
        TypeTimeTicks = 7
        TypeOpaque = 8
        TypeCounter64 = 9
        TypeUnsignedInterger32 = 10
    End Enum

    Public Enum TaskTypes
        DoGet = 0
        DoGetNext = 1
        DoGetBulk = 2
        DoSet = 3
        DoWalk = 4
        DoSendTrap = 5
        DoTrap = 6
    End Enum

    Public Enum TimeUnits
        UnitMilliseconds = 0
        UnitSeconds = 1
        UnitMinutes = 2
        UnitHours = 3
    End Enum

    Public Enum Tools
        ToolGet = 0
        ToolGetNext = 1
        ToolGetBulk = 2
        ToolSet = 3
        ToolWalk = 4
        ToolSendTrap = 5
        ToolTrap = 6
        ToolRemove = 7
        ToolEdit = 8
        ToolExecute = 9
    End Enum

    Public Enum Traps
        TrapEnterpriseSpecific = 0
        TrapColdStart = 1
        TrapWarmStart = 2
        TrapLinkDown = 3
        TrapLinkUp = 4
        TrapAuthenticationFailure = 5
        TrapEgpNeighbourLoss = 6
    End Enum

    Public Enum Use
        No = 0
        Yes = 1
    End Enum

    Public Enum Variable
        Name = 0
        Value = 1
        Syntax = 2
    End Enum

    Public Enum Versions
        Version1 = 0
        Version2c = 1
        Version3 = 2
    End Enum

End Class
