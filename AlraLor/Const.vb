''' <summary>
''' Holds the shared constants and display tables for the SNMP code, plus the ObjectID type that
''' pairs an OID's text with its numeric keys. The string arrays are positional. Toolkit turns an
''' Snmp enum into text by using the enum's ordinal as an index into the matching array, and
''' TrySnmpSyntaxParse maps text back the same way, so each array's order must follow its enum.
''' ObjectID relies on OidTranslator to turn text into keys and to turn keys into the dotted numeric
''' form it caches for ToString. The Error, Descr and Label strings are message fragments and format
''' templates.
''' </summary>
Public Class Magic
    Public Shared ReadOnly Property TranslationTreePath() As String
        Get
            Return String.Empty
        End Get
    End Property
    Public Shared ReadOnly Property TasksPath() As String
        Get
            Return String.Empty
        End Get
    End Property
    Public Const DefaultCommunity = "public"
    Public Const DefaultAgentPort As UInt16 = 161
    Public Const DefaultTrapPort As UInt16 = 162
    Public Const DefaultBroadCastDelay = 3
    Public Const DefaultTimeOut = 30
    Public Const DefaultTrapCode = 0
    Public Const DefaultCustomTimeStamp = 0
    ''' <summary>
    ''' With this unit, Toolkit.ToMilliseconds turns DefaultTimeOut of 30 into 30000 and
    ''' DefaultBroadCastDelay of 3 into 3000.
    ''' </summary>
    Public Const DefaultTimeUnit = Snmp.TimeUnits.UnitSeconds
    Public Const DefaultSecurityLevel = Snmp.SecurityLevels.None
    Public Const DefaultAuthenticationProtocol = Snmp.AuthenticationProtocols.MD5
    Public Const DefaultEncryptionProtocol = Snmp.EncryptionProtocols.DES
    Public Const DefaultMinimumPassphase As UInteger = 8
    Public Const DefaultMaximumMessageSize As UInteger = 65507
    Public Const UserBasedSecurityModel As UInteger = 3

    ''' <summary>
    ''' Toolkit.SnmpTasksTypeToString indexes this by the Snmp.TaskTypes ordinal, so entries must
    ''' stay in enum order; a task type with no entry here renders as an empty string.
    ''' </summary>
    Public Shared ReadOnly Property SnmpTaskTypes() As String()
        Get
            ' Every getter in this class builds a fresh array, so a caller may change the returned
            ' array without affecting later reads; Toolkit reads each property twice per lookup,
            ' allocating twice.
            Return New String() { _
                "GET", _
                "GET NEXT", _
                "GET BULK", _
                "SET", _
                "WALK", _
                "TRAP", _
                "TRAP"}
        End Get
    End Property

    ''' <summary>
    ''' Toolkit.TimeUnitsToString indexes this by the Snmp.TimeUnits ordinal, so the order must
    ''' match that enum.
    ''' </summary>
    Public Shared ReadOnly Property TimeUnits() As String()
        Get
            Return New String() { _
                "milliseconds", _
                "seconds", _
                "minutes", _
                "hours"}
        End Get
    End Property

    ''' <summary>
    ''' Toolkit.SnmpVersionsToString indexes this by the Snmp.Versions ordinal.
    ''' </summary>
    Public Shared ReadOnly Property SnmpVersions() As String()
        Get
            Return New String() {"SNMPv1", "SNMPv2c", "SNMPv3"}
        End Get
    End Property

    ''' <summary>
    ''' This is SnmpVersions without SNMPv1, so every position is shifted by one, for example
    ''' SNMPv2c sits at 0 here and at 1 there; an index into this list is not a Versions ordinal.
    ''' </summary>
    Public Shared ReadOnly Property SnmpBulkGetVersions() As String()
        Get
            Return New String() {"SNMPv2c", "SNMPv3"}
        End Get
    End Property

    ''' <summary>
    ''' SnmpSyntaxesToString and TrySnmpSyntaxParse both use this list, and a label's position is
    ''' its Snmp.Syntaxes value, so parsing "null" yields the value 3. Labels must match exactly,
    ''' including case and spacing.
    ''' </summary>
    Public Shared ReadOnly Property SnmpSyntaxes() As String()
        Get
            Return New String() { _
                "integer", _
                "octet string", _
                "object identificator", _
                "null", _
                "IP address", _
                "counter 32", _
                "gauge 32", _
                "time ticks", _
                "opaque", _
                "counter 64", _
                "unsigned integer 32"}
        End Get
    End Property

    ''' <summary>
    ''' Toolkit.SnmpTrapsToString indexes this by the Snmp.Traps ordinal, with "enterprise specific"
    ''' at position 0.
    ''' </summary>
    Public Shared ReadOnly Property TrapGenericTypes() As String()
        Get
            Return New String() { _
                "enterprise specific", _
                "cold start", _
                "warm start", _
                "link down", _
                "link up", _
                "authentication failure", _
                "egp neighbour loss"}
        End Get
    End Property

    ''' <summary>
    ''' The two-choice option lists here and below put the "any" choice at index 0 and the specific
    ''' choice at index 1.
    ''' </summary>
    Public Shared ReadOnly Property SpecifyRemoteAddressOptions() As String()
        Get
            Return New String() {"Any host", _
                "A specific host"}
        End Get
    End Property

    Public Shared ReadOnly Property SpecifyCommunityOptions() As String()
        Get
            Return New String() {"Any community or user", _
                "A specific community or user"}
        End Get
    End Property

    Public Shared ReadOnly Property SpecifyEnterpriseOIDOptions() As String()
        Get
            Return New String() {"Any enterprise OID", _
                "A specific enterprise OID"}
        End Get
    End Property

    ''' <summary>
    ''' These are the TrapGenericTypes labels shifted down by one, with "any type" at index 0, so
    ''' subtracting 1 gives the TrapGenericTypes index; for example, 2 ("cold start") maps to 1.
    ''' </summary>
    Public Shared ReadOnly Property SpecifyTrapGenericTypeOptions() As String()
        Get
            Return New String() {"any type", _
                "enterprise specific", _
                "cold start", _
                "warm start", _
                "link down", _
                "link up", _
                "authentication failure", _
                "egp neighbour loss"}
        End Get
    End Property

    Public Shared ReadOnly Property SpecifyTrapCodeOptions() As String()
        Get
            Return New String() {"any code", _
                "a specific code"}
        End Get
    End Property

    ''' <summary>
    ''' Toolkit.SecurityLevelsToString indexes this by the Snmp.SecurityLevels ordinal.
    ''' </summary>
    Public Shared ReadOnly Property SecurityLevels() As String()
        Get
            Return New String() {"None", _
                "Authenticate", _
                "Authenticate and Encrypt"}
        End Get
    End Property

    ''' <summary>
    ''' Toolkit.AuthenticationProtocolsToString indexes this by ordinal, so only ordinals 0 and 1
    ''' produce a label.
    ''' </summary>
    Public Shared ReadOnly Property AuthenticationProtocols() As String()
        Get
            Return New String() {"MD5", _
                "SHA-1"}
        End Get
    End Property

    ''' <summary>
    ''' With a single entry, EncryptionProtocolsToString returns an empty string for every ordinal
    ''' except 0.
    ''' </summary>
    Public Shared ReadOnly Property EncryptionProtocols() As String()
        Get
            Return New String() {"DES"}
        End Get
    End Property

    ' OID constants
    Public Const OidZeroDotZero = ".0.0"
    ''' <summary>
    ''' These constants start with a dot, which OidTranslator.ToKeys treats as absolute, so it never
    ''' retries them under its built-in prefixes. This prefix also ends in a dot, so a number
    ''' appended to it forms a complete dotted OID.
    ''' </summary>
    Public Const OidGenericTrapsPrefix = ".1.3.6.1.6.3.1.1.5."
    ''' <summary>
    ''' This one has no leading dot, so if ToKeys gets Nothing from the tree root it also tries the
    ''' text under each prefix in OidTranslator's prefix list.
    ''' </summary>
    Public Const OidSysUpTime = "1.3.6.1.2.1.1.3.0"
    Public Const OidSnmpTrapOID = ".1.3.6.1.6.3.1.1.4.1.0"
    Public Const OidSnmpTrapEnterprise = ".1.3.6.1.6.3.1.1.4.3.0"
    Public Const OidSnmpTrapAddress = ".1.3.6.1.6.3.18.1.3.0"
    Public Const OidSnmpTrapCommunity = ".1.3.6.1.6.3.18.1.4.0"

    ' Labels

    Public Const LabelUser = "&User"
    ''' <summary>
    ''' The &amp; marks the next letter as the keyboard access key when the text is shown on a
    ''' Windows Forms label.
    ''' </summary>
    Public Const LabelCommunity = "&Community"

    ' Error Strings

    Public Const ErrorTranslation = "Could not translate OID. Make sure it is correct (for textual form, OID is case sensitive)"
    ''' <summary>
    ''' Error texts ending in " : " or ": " have the offending value appended after them; the others
    ''' are complete messages.
    ''' </summary>
    Public Const ErrorAgentIpAddress = "Invalid Agent IP Address Value : "
    Public Const ErrorVariableName = "Invalid Variable Name Value : "
    Public Const ErrorRemotePort = "Invalid Remote Port Value : "
    Public Const ErrorTimeOut = "Invalid Timout Value : "
    Public Const ErrorBroadCastDelay = "Invalid Broadcast Delay Value : "
    Public Const ErrorSyntax = "Invalid Syntax Value : "
    Public Const ErrorEnterpriseOID = "Invalid Enterprise OID Value : "
    Public Const ErrorTrapSpecific = "Invalid Trap Specific Value : "
    Public Const ErrorCustomTimeStamp = "Invalid Custom Timestamp Value : "
    Public Const ErrorVariableBinding = "Invalid Variable Binding : "
    Public Const ErrorNonRepeaters = "Invalid Non-Repeaters Value: "
    Public Const ErrorMaxRepetition = "Invalid Max Repetition Value: "
    Public Const ErrorIpAddress = "Invalid Ip Address Value : "
    Public Const ErrorIpAddressRange = "Invalid Ip Address Range"
    Public Const ErrorValidationCaption = "Error"
    Public Const ErrorSpecifyBindings = "You must specify the variable bindings in the request."

    Public Const ErrorAuthenticationPassphrase = "Invalid Authentication Passphrase : "
    Public Const ErrorEncryptionPassphrase = "Invalid Encryption Passphrase : "
    Public Const ErrorSnmpV3BroadCast = "SnmpV3 does not not support broadcasting : "
    Public Const ErrorAuthoritativeEngineID = "Invalid Authoritative Engine ID : "
    Public Const ErrorContextEngineID = "Invalid Context Engine ID : "

    ' Parameter descriptions

    Public Const DescrCommunity = "Community or user is ""{0}"". "
    Public Const DescrStringForOIDs = "Do not translate OIDs returned by the agent. "
    Public Const DescrStringForTimeTicks = "Do not translate time values returned by the agent. "
    Public Const DescrSnmpVersion = "Use SNMP version ""{0}"" to send the message. "
    Public Const DescrTimeOut = "Request times out after {0} {1}. "
    Public Const DescrBroadCastDelay = "Wait {0} {1} for responds after issuing a broadcast request. "
    Public Const DescrRemotePort = "Use remote port {0}. "
    Public Const DescrSecurityLevel = "Use security level ""{0}"". "
    Public Const DescrAuthentication = "Authentication protocol is ""{0}"" and passphrase is ""{1}"". "
    Public Const DescrEncryption = "Encryption protocol is ""{0}"" and passphrase ""{1}"". "
    Public Const DescrContext = "Context name is ""{0}"" and engine ID ""{1}"". "
    Public Const DescrAuthoritativeEngineID = "Authoritative engine ID is ""{0}"". "
   
End Class

''' <summary>
''' The public parameterless constructor and the read/write Moniker and Keys let XmlSerializer
''' (Toolkit.SerializeToFile) write and read it. The private cached text is not written and is
''' rebuilt when Keys is assigned.
''' </summary>
<Serializable()> Public Class ObjectID

    ''' <summary>
    ''' The three defaults describe the same zero-dot-zero OID, so a fresh instance's Moniker, Keys
    ''' and ToString agree, and IsZeroDotZeroOrNull returns True for it.
    ''' </summary>
    Private _moniker As String = ".ccitt.zeroDotZero"

    Public Property Moniker() As String
        Get
            Return _moniker
        End Get
        Set(ByVal value As String)
            ' Only the label changes here; Keys and the cached ToString text stay as they were, so
            ' the two can come to describe different OIDs.
            _moniker = value
        End Set
    End Property

    Private _keys As UInt32() = New UInt32() {0, 0}

    Public Property Keys() As UInt32()
        Get
            Return _keys
        End Get
        Set(ByVal value As UInt32())
            _keys = value
            ' Keeps ToString in step with the keys; assigning Nothing or an empty array makes
            ' ToString return an empty string.
            _string = OidTranslator.ToNumericalString(_keys)
        End Set
    End Property

    Private _string As String = ".0.0"

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Nothing here checks that moniker and keys describe the same OID.
    ''' </summary>
    Public Sub New(ByVal moniker As String, ByVal keys() As UInt32)
        Me._moniker = moniker
        Me._keys = keys
        Me._string = OidTranslator.ToNumericalString(Me._keys)
    End Sub

    ''' <summary>
    ''' This is always the numeric form, never the moniker; for example, keys {1, 3, 6} give
    ''' ".1.3.6".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me._string
    End Function

    ''' <summary>
    ''' Returns Nothing when OidTranslator.ToKeys cannot resolve the text. Otherwise the input,
    ''' untrimmed, becomes the moniker and the resolved keys drive ToString.
    ''' </summary>
    Public Shared Function Parse(ByVal input As String) As ObjectID
        Dim keys As UInt32() = OidTranslator.ToKeys(input)
        If Not keys Is Nothing Then
            Return New ObjectID(input, keys)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True for Nothing, for an empty ToString (no keys) and for exactly ".0.0". Only the
    ''' keys' text is compared; the moniker is never looked at.
    ''' </summary>
    Public Shared Function IsZeroDotZeroOrNull(ByVal oid As ObjectID) As Boolean

        If oid Is Nothing Then
            Return True
        End If

        Dim s As String = oid.ToString()

        If Not String.IsNullOrEmpty(s) AndAlso Magic.OidZeroDotZero <> s Then
            Return False
        End If

        Return True

    End Function

End Class
