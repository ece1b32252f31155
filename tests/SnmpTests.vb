Imports System.ComponentModel
Imports System.Net
Imports AlraLor

''' <summary>
''' The SNMP library: object ids between numeric and named form, its helpers and its input checks.
''' </summary>
Public Class SnmpTests

    <Fact>
    Public Sub TranslatesObjectIdsBetweenNumbersAndNames()
        ' A full dotted name resolves to its numeric form, written with a leading dot.
        Assert.Equal(".1.3.6.1.2.1.1.3.0", OidTranslator.ToNumericalString(OidTranslator.ToKeys("iso.org.dod.internet.mgmt.mib-2.system.sysUpTime.0")))
        ' The numeric keys of the Magic constants map back to full names, each starting at iso.
        Assert.Equal(".iso.org.dod.internet.mgmt.mib-2.system.sysUpTime.0", OidTranslator.ToMonikerString(OidTranslator.ToKeys(Magic.OidSysUpTime)))
        Assert.Equal(".iso.org.dod.internet.snmpV2.snmpModules.snmpMIB.snmpMIBObjects.snmpTrap.snmpTrapOID.0", OidTranslator.ToMonikerString(OidTranslator.ToKeys(Magic.OidSnmpTrapOID)))
        Assert.Equal(".iso.org.dod.internet.snmpV2.snmpModules.snmpCommunityMIB.snmpCommunityMIBObjects.snmpTrapCommunity.0", OidTranslator.ToMonikerString(OidTranslator.ToKeys(Magic.OidSnmpTrapCommunity)))
        ' A new ObjectID is the zero-dot-zero id, and its name turns back into the same numeric
        ' string that ToString gives.
        Dim zero As New ObjectID()
        Assert.Equal(zero.ToString(), OidTranslator.ToNumericalString(OidTranslator.ToKeys(zero.Moniker)))
        Assert.True(ObjectID.IsZeroDotZeroOrNull(zero))
    End Sub

    <Fact>
    Public Sub RelativeUnknownAndInvalidIdsResolveAsTheRulesSay()
        ' A relative name is tried under mib-2, then under Microsoft's os arc; numbers start at the root.
        Assert.Equal(".1.3.6.1.2.1.1.3.0", OidTranslator.ToNumericalString(OidTranslator.ToKeys("system.sysUpTime.0")))
        ' Off the tree, numbers stay numbers and names fail.
        Assert.Equal(".iso.org.dod.999.5", OidTranslator.ToMonikerString(New UInteger() {1, 3, 6, 999, 5}))
        ' An unknown name, an empty component between dots and blank input each give Nothing
        ' instead of throwing.
        Assert.Null(OidTranslator.ToKeys(".iso.org.nosuch"))
        Assert.Null(OidTranslator.ToKeys("1..3"))
        Assert.Null(OidTranslator.ToKeys(" "))
        ' Text that starts with a digit but isn't made of numbers fails to parse.
        Assert.Null(ObjectID.Parse("3com"))
        ' A name passed to the constructor is kept as given rather than rebuilt from the keys.
        Assert.Equal("sysUpTime", New ObjectID("sysUpTime", OidTranslator.ToKeys(Magic.OidSysUpTime)).Moniker)
        ' A numeric id holds only digits and dots, so a single name component makes it
        ' non-numeric.
        Assert.True(OidTranslator.IsNumerical(".1.3.6"))
        Assert.False(OidTranslator.IsNumerical("iso.3"))
        Assert.True(OidTranslator.IsValidOID("iso.org"))
        Assert.False(OidTranslator.IsValidOID("a--b"))
    End Sub

    <Fact>
    Public Sub HelpersConvertAndLookUp()
        ' After the 0x prefix, each pair of hex digits is one byte: 0A is 10 and 1F is 31.
        Assert.Equal(New Byte() {10, 31}, Toolkit.HexStringToBytes("0x0A1F"))
        ' Input that can't be read as hex bytes gives Nothing, not an exception.
        Assert.Null(Toolkit.HexStringToBytes("ABC"))
        Assert.Null(Toolkit.HexStringToBytes("0xZZ"))
        Assert.Equal("counter 32", Toolkit.SnmpSyntaxesToString(Snmp.Syntaxes.TypeCounter32))
        Assert.Equal("cold start", Toolkit.SnmpTrapsToString(Snmp.Traps.TrapColdStart))
        Assert.Equal("SNMPv2c", Toolkit.SnmpVersionsToString(CType(1, Snmp.Versions)))
        Assert.Equal("WALK", Toolkit.SnmpTasksTypeToString(Snmp.TaskTypes.DoWalk))
        Assert.Equal("minutes", Toolkit.TimeUnitsToString(Snmp.TimeUnits.UnitMinutes))
        Assert.Equal(Magic.SecurityLevels(2), Toolkit.SecurityLevelsToString(Snmp.SecurityLevels.AuthenticateAndEncrypt))
        Assert.Equal("SHA-1", Toolkit.AuthenticationProtocolsToString(Snmp.AuthenticationProtocols.SHA))
        Assert.Equal("DES", Toolkit.EncryptionProtocolsToString(Snmp.EncryptionProtocols.DES))
        ' A trap value with no defined text gives an empty string.
        Assert.Equal(String.Empty, Toolkit.SnmpTrapsToString(CType(7, Snmp.Traps)))
        Dim syntax As Snmp.Syntaxes = Snmp.Syntaxes.TypeNull
        ' Parsing matches the display text exactly, case included, and a failed parse leaves the
        ' ByRef value as it was.
        Assert.True(Toolkit.TrySnmpSyntaxParse("time ticks", syntax))
        Assert.Equal(Snmp.Syntaxes.TypeTimeTicks, syntax)
        Assert.False(Toolkit.TrySnmpSyntaxParse("Time Ticks", syntax))
        Assert.Equal(Snmp.Syntaxes.TypeTimeTicks, syntax)
        ' 2 hours at 3,600,000 ms per hour gives 7,200,000.
        Assert.Equal(CUInt(7200000), Toolkit.ToMilliseconds(CUInt(2), Snmp.TimeUnits.UnitHours))
        Assert.Equal(90000, Toolkit.ToMilliseconds(90, Snmp.TimeUnits.UnitSeconds))
        Assert.Equal(250, Toolkit.ToMilliseconds(250, Snmp.TimeUnits.UnitMilliseconds))
        ' Time ticks are hundredths of a second, so 9,006,100 is 90,061 s: 86,400 s make one day
        ' and the remaining 3,661 s make one hour, one minute and one second.
        Assert.Equal("1 days , 1 hours , 1 minutes , 1 seconds", Toolkit.FormatTimeTick(CUInt(9006100)))
        Assert.Equal(IPAddress.Parse("10.0.0.1"), Toolkit.ParseIPAddress("10.0.0.1"))
        ' Host names resolve as well, and localhost gives the loopback address.
        Assert.Equal(IPAddress.Loopback, Toolkit.ParseIPAddress("localhost"))
        Assert.True(Toolkit.IsBroadCastAddress(IPAddress.Broadcast))
        ' Nothing is not treated as a broadcast address.
        Assert.False(Toolkit.IsBroadCastAddress(Nothing))
        ' The four bytes are packed from high to low: 192 is C0, 168 is A8, then 00 and 01.
        Assert.Equal(&HC0A80001UL, Toolkit.IPAddressToUInt64(IPAddress.Parse("192.168.0.1")))
        ' GetHost returns an IPv4 address.
        Assert.Equal(Net.Sockets.AddressFamily.InterNetwork, Toolkit.GetHost().AddressFamily)
    End Sub

    <Fact>
    Public Sub InputChecksThrowTheirMessageForBadInputOnly()
        ' Valid input passes every one of these checks without throwing.
        InputValidator.CheckZero(1, "zero")
        InputValidator.CheckNotNullOrEmpty("x", "empty")
        InputValidator.CheckStringMinmumLength("12345678", 8, "short")
        InputValidator.CheckValidEngineID("0x0102030405", "engine")
        InputValidator.CheckValidEngineID("0101010101", "engine")
        InputValidator.CheckOid("iso.org.dod", "oid")
        InputValidator.CheckValidIP("127.0.0.1", "ip")
        InputValidator.CheckValidIPRange("10.0.0.1", "10.0.0.1", "range")
        InputValidator.CheckNotBroadCastIP("10.0.0.255", "broadcast")
        ' Check parses the text with the given TypeConverter, and 42 converts to an Int32.
        InputValidator.Check(Of Int32Converter)("42", "number")

        ' A failing check throws a plain Exception whose message is the given text, with the bad
        ' value appended where the check has one, as in "short: 1234".
        Assert.Equal("zero", Assert.Throws(Of Exception)(Sub() InputValidator.CheckZero(0, "zero")).Message)
        Assert.Equal("empty", Assert.Throws(Of Exception)(Sub() InputValidator.CheckNotNullOrEmpty(Nothing, "empty")).Message)
        Assert.Equal("short: 1234", Assert.Throws(Of Exception)(Sub() InputValidator.CheckStringMinmumLength("1234", 8, "short: ")).Message)
        ' Four bytes after 0x fail, where five bytes passed above.
        Assert.Equal("engine: 0x01020304", Assert.Throws(Of Exception)(Sub() InputValidator.CheckValidEngineID("0x01020304", "engine: ")).Message)
        Assert.Equal("engine: 0000000000", Assert.Throws(Of Exception)(Sub() InputValidator.CheckValidEngineID("0000000000", "engine: ")).Message)
        Assert.Equal("oid: iso.nosuch", Assert.Throws(Of Exception)(Sub() InputValidator.CheckOid("iso.nosuch", "oid: ")).Message)
        ' A range whose start is above its end fails, and its message gets no value appended.
        Assert.Equal("range", Assert.Throws(Of Exception)(Sub() InputValidator.CheckValidIPRange("10.0.0.2", "10.0.0.1", "range")).Message)
        Assert.Equal("broadcast: 255.255.255.255", Assert.Throws(Of Exception)(Sub() InputValidator.CheckNotBroadCastIP("255.255.255.255", "broadcast: ")).Message)
        ' "4x2" can't be converted to an Int32, so Check fails.
        Assert.Equal("number: 4x2", Assert.Throws(Of Exception)(Sub() InputValidator.Check(Of Int32Converter)("4x2", "number: ")).Message)
    End Sub

End Class
