' Collects stateless helpers for the SNMP code. They parse hex text to bytes and turn Snmp enum
' values into labels through the positional arrays in Magic, and syntax labels back into values.
' They also save and load objects as XML files, wrap a string list in a one-column DataTable,
' convert time units to milliseconds, resolve host addresses, format time ticks and pack an IP
' address into an integer.
Imports System.Globalization
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text
Imports System.Net.Sockets
Imports System.Net

Public Class Toolkit

    ''' <summary>
    ''' Accepts an optional 0x or 0X prefix followed by pairs of hex digits in either case; "0x1A2b"
    ''' gives {26, 43}, that is 1*16+10 and 2*16+11. Empty input, a bare prefix, an odd digit count
    ''' or any non-hex character returns Nothing rather than throwing.
    ''' </summary>
    Public Shared Function HexStringToBytes(ByVal input As String) As Byte()

        If String.IsNullOrEmpty(input) Then
            Return Nothing
        End If

        If input.StartsWith("0x") OrElse input.StartsWith("0X") Then
            input = input.Substring(2)
        End If

        If String.IsNullOrEmpty(input) Then
            Return Nothing
        End If


        If 1 = input.Length Mod 2 Then
            Return Nothing
        End If

        Dim keep As New List(Of Byte)()

        Dim i, left, right As Integer

        Try
            For i = 0 To CInt(input.Length / 2 - 1)
                left = Int32.Parse(input(2 * i), Globalization.NumberStyles.HexNumber, CultureInfo.InvariantCulture)
                right = Int32.Parse(input(2 * i + 1), Globalization.NumberStyles.HexNumber, CultureInfo.InvariantCulture)
                ' The high digit is shifted four bits and ORed with the low one; the result is at
                ' most 255, so it fits the Byte list.
                keep.Add(left << 4 Or right)
            Next
        Catch ex As Exception
            Return Nothing
        End Try

        Return keep.ToArray

    End Function

    ''' <summary>
    ''' The enum's ordinal is the array index, and values outside the array give an empty string
    ''' instead of an exception. The other label helpers below follow the same pattern, each with
    ''' its own Magic array.
    ''' </summary>
    Public Shared Function SnmpSyntaxesToString(ByVal input As Snmp.Syntaxes) As String
        If CInt(input) >= 0 AndAlso CInt(input) < Magic.SnmpSyntaxes.Length Then
            Return Magic.SnmpSyntaxes(CInt(input))
        End If
        Return String.Empty
    End Function

    Public Shared Function SnmpTasksTypeToString(ByVal input As Snmp.TaskTypes) As String
        If CInt(input) >= 0 AndAlso CInt(input) < Magic.SnmpTaskTypes.Length Then
            Return Magic.SnmpTaskTypes(CInt(input))
        End If
        Return String.Empty
    End Function

    Public Shared Function SnmpTrapsToString(ByVal input As Snmp.Traps) As String
        If CInt(input) >= 0 AndAlso CInt(input) < Magic.TrapGenericTypes.Length Then
            Return Magic.TrapGenericTypes(CInt(input))
        End If
        Return String.Empty
    End Function

    Public Shared Function TimeUnitsToString(ByVal input As Snmp.TimeUnits) As String
        If CInt(input) >= 0 AndAlso CInt(input) < Magic.TimeUnits.Length Then
            Return Magic.TimeUnits(CInt(input))
        End If
        Return String.Empty
    End Function

    Public Shared Function SnmpVersionsToString(ByVal input As Snmp.Versions) As String
        If CInt(input) >= 0 AndAlso CInt(input) < Magic.SnmpVersions.Length Then
            Return Magic.SnmpVersions(CInt(input))
        End If
        Return String.Empty
    End Function

    Public Shared Function SecurityLevelsToString(ByVal input As Snmp.SecurityLevels) As String
        If CInt(input) >= 0 AndAlso CInt(input) < Magic.SecurityLevels.Length Then
            Return Magic.SecurityLevels(CInt(input))
        End If
        Return String.Empty
    End Function

    Public Shared Function AuthenticationProtocolsToString(ByVal input As Snmp.AuthenticationProtocols) As String
        If CInt(input) >= 0 AndAlso CInt(input) < Magic.AuthenticationProtocols.Length Then
            Return Magic.AuthenticationProtocols(CInt(input))
        End If
        Return String.Empty
    End Function

    Public Shared Function EncryptionProtocolsToString(ByVal input As Snmp.EncryptionProtocols) As String
        If CInt(input) >= 0 AndAlso CInt(input) < Magic.EncryptionProtocols.Length Then
            Return Magic.EncryptionProtocols(CInt(input))
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Creates or overwrites the file at path and writes obj with an XmlSerializer for T. Any
    ''' exception, such as a bad path or a type XmlSerializer cannot handle, returns False, and the
    ''' writer is closed either way.
    ''' </summary>
    Public Shared Function SerializeToFile(Of T)(ByVal path As String, ByVal obj As T) As Boolean

        Dim writer As StreamWriter = Nothing

        Try

            writer = New StreamWriter(path)

            Dim xx As New XmlSerializer(GetType(T))

            xx.Serialize(writer, obj)

        Catch ex As Exception

            Return False

        Finally

            If Not writer Is Nothing Then
                writer.Close()
            End If

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns T's default value (Nothing for classes, zero for numbers) when the file is missing
    ''' or reading or deserializing fails. The Return inside Try still runs the Finally that closes
    ''' the reader.
    ''' </summary>
    Public Shared Function DeserializeFromFile(Of T)(ByVal path As String) As T

        If File.Exists(path) Then

            Dim reader As StreamReader = Nothing

            Try

                reader = New StreamReader(path)

                Dim xx As New XmlSerializer(GetType(T))

                Return CType(xx.Deserialize(reader), T)

            Catch ex As Exception

            Finally

                If Not reader Is Nothing Then
                    reader.Close()
                End If

            End Try

        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Builds one column with a default name, holding one row per string in list order; the column
    ''' is read-only, so rows cannot be edited once added. A Nothing list returns Nothing, and an
    ''' empty list returns an empty table.
    ''' </summary>
    Public Shared Function CreateTable(ByVal list As String()) As DataTable

        If list Is Nothing Then
            Return Nothing
        End If

        Dim o As New DataTable()

        Dim col As DataColumn = o.Columns.Add()
        col.AllowDBNull = False
        col.ReadOnly = True

        For i As Integer = 0 To list.Length - 1
            o.Rows.Add(New Object() {list(i)})
        Next

        Return o

    End Function

    Public Shared Function IsBroadCastAddress(ByVal ip As System.Net.IPAddress) As Boolean

        If Not ip Is Nothing Then
            Return System.Net.IPAddress.Broadcast.Equals(ip)
        End If

        Return False

    End Function

    ''' <summary>
    ''' Seconds, minutes and hours are scaled; milliseconds and any other unit are returned
    ''' unchanged. Large inputs do not fit: 1200 hours is 4,320,000,000 ms, above UInteger's
    ''' 4,294,967,295.
    ''' </summary>
    Public Shared Function ToMilliseconds(ByVal input As UInteger, ByVal unit As Snmp.TimeUnits) As UInteger

        Select Case unit

            Case Snmp.TimeUnits.UnitSeconds
                Return 1000 * input

            Case Snmp.TimeUnits.UnitMinutes
                Return 60 * 1000 * input

            Case Snmp.TimeUnits.UnitHours
                Return 60 * 60 * 1000 * input

            Case Else
                Return input
        End Select

    End Function

    ''' <summary>
    ''' The same conversion in Integer; here 600 hours is 2,160,000,000 ms, already past
    ''' Integer.MaxValue.
    ''' </summary>
    Public Shared Function ToMilliseconds(ByVal input As Integer, ByVal unit As Snmp.TimeUnits) As Integer

        Select Case unit

            Case Snmp.TimeUnits.UnitSeconds
                Return 1000 * input

            Case Snmp.TimeUnits.UnitMinutes
                Return 60 * 1000 * input

            Case Snmp.TimeUnits.UnitHours
                Return 60 * 60 * 1000 * input

            Case Else
                Return input
        End Select

    End Function

    Public Shared Function GetHost() As System.Net.IPAddress

        Try

            Dim list As System.Net.IPAddress() = System.Net.Dns.GetHostAddresses(System.Net.Dns.GetHostName())

            For Each address In list

                If AddressFamily.InterNetwork = address.AddressFamily Then
                    Return address
                End If

            Next

        Catch ex As Exception

        End Try

        Return IPAddress.Loopback


    End Function

    Public Shared Function FormatTimeTick(ByVal timetick As UInt32) As String

        ' Each time tick counts as 10 ms, which is 100,000 TimeSpan ticks of 100 ns, so 360000
        ' gives "0 days , 1 hours , 0 minutes , 0 seconds". Parts smaller than a second are
        ' dropped.
        Dim t As TimeSpan = New TimeSpan(timetick * 10 * 10000)

        Dim sb As New StringBuilder()

        sb.AppendFormat("{0} days , {1} hours , {2} minutes , {3} seconds", t.Days, t.Hours, t.Minutes, t.Seconds)

        Return sb.ToString()

    End Function

    ''' <summary>
    ''' The inverse of SnmpSyntaxesToString: an exact, case-sensitive label match sets result to
    ''' that label's index, and result is left untouched when nothing matches.
    ''' </summary>
    Public Shared Function TrySnmpSyntaxParse(ByVal value As String, ByRef result As Snmp.Syntaxes) As Boolean

        For i = 0 To Magic.SnmpSyntaxes.Length - 1

            If Magic.SnmpSyntaxes(i) = value Then
                result = CType(i, Snmp.Syntaxes)
                Return True
            End If

        Next

        Return False

    End Function

    ''' <summary>
    ''' An IPv4 or IPv6 literal is returned as parsed. Anything else is resolved through DNS and the
    ''' first IPv4 address is used; Dns.GetHostAddresses throws for an unresolvable name, and
    ''' nothing here catches it.
    ''' </summary>
    Public Shared Function ParseIPAddress(ByVal input As String) As IPAddress

        Dim ip As IPAddress = Nothing

        If IPAddress.TryParse(input, ip) Then
            Return ip
        End If

        Dim addresses As IPAddress() = Dns.GetHostAddresses(input)

        For Each address In addresses

            If AddressFamily.InterNetwork = address.AddressFamily Then
                Return address
            End If

        Next

        Return Nothing

    End Function

    Public Shared Function IPAddressToUInt64(ByVal ip As IPAddress) As UInt64

        Dim authoritativeEngineID As UInt64 = 0

        Dim tokens As Byte() = ip.GetAddressBytes()

        For i = 0 To tokens.Length - 1

            authoritativeEngineID = authoritativeEngineID Or tokens(i)

            If Not tokens.Length - 1 = i Then
                ' There is no shift after the last byte; shifting there would make the result 256
                ' times too large.
                authoritativeEngineID = authoritativeEngineID << 8
            End If


        Next

        Return authoritativeEngineID

    End Function

End Class
