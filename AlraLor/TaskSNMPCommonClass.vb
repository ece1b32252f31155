' Settings shared by the SNMP task kinds: target address and port, community, variable bindings, a
' timeout and a broadcast delay each paired with a unit, the version, version 3 security fields
' and two output flags. Each member is a property over a private field with a default, and no
' setter checks or converts its value, so ranges and formats have to be checked before assigning.
' The derived Get, GetNext, GetBulk, Set and Walk classes clone with MemberwiseClone, so every
' copy shares this class's list and byte arrays with its source.
Imports System

<Serializable()> Public Class TaskSNMPCommonClass

    ''' <summary>
    ''' Kept as unparsed text, so nothing here checks that it is an address.
    ''' </summary>
    Private _remoteAddress As String = String.Empty

    Public Property RemoteAddress() As String
        Get
            Return Me._remoteAddress
        End Get

        Set(ByVal value As String)
            Me._remoteAddress = value
        End Set
    End Property


    ''' <summary>
    ''' "public" is the well-known default SNMP community string.
    ''' </summary>
    Private _community As String = "public"

    Public Property Community() As String
        Get
            Return Me._community
        End Get

        Set(ByVal value As String)
            Me._community = value
        End Set
    End Property


    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so bindings can be added right away, though the
    ''' setter accepts Nothing.
    ''' </summary>
    Private _variableBindings As New List(Of VarBind)

    Public Property VariableBindings() As List(Of VarBind)
        Get
            Return Me._variableBindings
        End Get

        Set(ByVal value As List(Of VarBind))
            Me._variableBindings = value
        End Set
    End Property

    ''' <summary>
    ''' 162 is the standard SNMP trap port, and UInt16 keeps any value within 0 to 65535.
    ''' </summary>
    Private _remotePort As UInt16 = 162

    Public Property RemotePort() As UInt16
        Get
            Return Me._remotePort
        End Get

        Set(ByVal value As UInt16)
            Me._remotePort = value
        End Set
    End Property


    ''' <summary>
    ''' Paired with TimeOutUnit, so the defaults read as 30 seconds, and switching the unit to
    ''' UnitMinutes without touching this number gives 30 minutes.
    ''' </summary>
    Private _timeout As Int32 = 30

    Public Property TimeOut() As Int32
        Get
            Return Me._timeout
        End Get

        Set(ByVal value As Int32)
            Me._timeout = value
        End Set
    End Property


    Private _timeOutUnit As Snmp.TimeUnits = Snmp.TimeUnits.UnitSeconds

    Public Property TimeOutUnit() As Snmp.TimeUnits
        Get
            Return Me._timeOutUnit
        End Get

        Set(ByVal value As Snmp.TimeUnits)
            Me._timeOutUnit = value
        End Set
    End Property


    ''' <summary>
    ''' Paired with BroadCastDelayUnit the same way, so the default reads as 3 seconds.
    ''' </summary>
    Private _broadCastDelay As Int32 = 3

    Public Property BroadCastDelay() As Int32
        Get
            Return Me._broadCastDelay
        End Get

        Set(ByVal value As Int32)
            Me._broadCastDelay = value
        End Set
    End Property


    Private _broadCastDelayUnit As Snmp.TimeUnits = Snmp.TimeUnits.UnitSeconds

    Public Property BroadCastDelayUnit() As Snmp.TimeUnits
        Get
            Return Me._broadCastDelayUnit
        End Get

        Set(ByVal value As Snmp.TimeUnits)
            Me._broadCastDelayUnit = value
        End Set
    End Property


    ''' <summary>
    ''' Version 3 is the SNMP version with user-based security, which the level, protocol,
    ''' passphrase, context and engine ID fields below describe.
    ''' </summary>
    Private _snmpVersion As Snmp.Versions = Snmp.Versions.Version1

    Public Property SnmpVersion() As Snmp.Versions
        Get
            Return Me._snmpVersion
        End Get

        Set(ByVal value As Snmp.Versions)
            Me._snmpVersion = value
        End Set
    End Property


    ''' <summary>
    ''' With the default None, the passphrase arrays may stay Nothing.
    ''' </summary>
    Private _securityLevel As Snmp.SecurityLevels = Snmp.SecurityLevels.None

    Public Property SecurityLevel() As Snmp.SecurityLevels
        Get
            Return Me._securityLevel
        End Get

        Set(ByVal value As Snmp.SecurityLevels)
            Me._securityLevel = value
        End Set
    End Property


    Private _encryptionProtocol As Snmp.EncryptionProtocols = Snmp.EncryptionProtocols.DES

    Public Property EncryptionProtocol() As Snmp.EncryptionProtocols
        Get
            Return Me._encryptionProtocol
        End Get

        Set(ByVal value As Snmp.EncryptionProtocols)
            Me._encryptionProtocol = value
        End Set
    End Property


    Private _authenticationProtocol As Snmp.AuthenticationProtocols = Snmp.AuthenticationProtocols.MD5

    Public Property AuthenticationProtocol() As Snmp.AuthenticationProtocols
        Get
            Return Me._authenticationProtocol
        End Get

        Set(ByVal value As Snmp.AuthenticationProtocols)
            Me._authenticationProtocol = value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the caller's array itself, so later changes to that array show up here and
    ''' in every clone.
    ''' </summary>
    Private _authenticationPassphrase As Byte()

    Public Property AuthenticationPassphrase() As Byte()
        Get
            Return Me._authenticationPassphrase
        End Get

        Set(ByVal value As Byte())
            Me._authenticationPassphrase = value
        End Set
    End Property

    Private _encryptionPassphrase As Byte()

    Public Property EncryptionPassphrase() As Byte()
        Get
            Return Me._encryptionPassphrase
        End Get

        Set(ByVal value As Byte())
            Me._encryptionPassphrase = value
        End Set
    End Property

    Private _useCustomContext As Boolean = False

    Public Property UseCustomContext() As Boolean
        Get
            Return Me._useCustomContext
        End Get

        Set(ByVal value As Boolean)
            Me._useCustomContext = value
        End Set
    End Property


    Private _contextName As String = String.Empty

    Public Property ContextName() As String
        Get
            Return Me._contextName
        End Get

        Set(ByVal value As String)
            Me._contextName = value
        End Set
    End Property


    ''' <summary>
    ''' Kept as text, and InputValidator.CheckValidEngineID rejects text that decodes to fewer than
    ''' 5 or more than 32 bytes, or to bytes that are all 0 or all 255.
    ''' </summary>
    Private _contextEngineID As String = String.Empty

    Public Property ContextEngineID() As String
        Get
            Return Me._contextEngineID
        End Get

        Set(ByVal value As String)
            Me._contextEngineID = value
        End Set
    End Property


    Private _useAuthoritativeEngineID As Boolean = False

    Public Property UseAuthoritativeEngineID() As Boolean
        Get
            Return Me._useAuthoritativeEngineID
        End Get

        Set(ByVal value As Boolean)
            Me._useAuthoritativeEngineID = value
        End Set
    End Property


    ''' <summary>
    ''' Paired with UseAuthoritativeEngineID, which defaults to False.
    ''' </summary>
    Private _authoritativeEngineID As String = String.Empty

    Public Property AuthoritativeEngineID() As String
        Get
            Return Me._authoritativeEngineID
        End Get

        Set(ByVal value As String)
            Me._authoritativeEngineID = value
        End Set
    End Property


    Private _useStringForOIDs As Boolean = True

    Public Property UseStringForOIDs() As Boolean
        Get
            Return Me._useStringForOIDs
        End Get

        Set(ByVal value As Boolean)
            Me._useStringForOIDs = value
        End Set
    End Property


    Private _useStringForTimeTicks As Boolean = True

    Public Property UseStringForTimeTicks() As Boolean
        Get
            Return Me._useStringForTimeTicks
        End Get

        Set(ByVal value As Boolean)
            Me._useStringForTimeTicks = value
        End Set
    End Property

End Class
