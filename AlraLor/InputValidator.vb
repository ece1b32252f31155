Imports System
Imports System.Net
Imports System.ComponentModel

''' <summary>
''' Each check returns nothing on success and throws System.Exception on failure. The message is
''' msg, usually followed by the input.
''' </summary>
Public Class InputValidator
    ''' <summary>
    ''' Checks if a Int is zero 
    ''' </summary>
    ''' <param name="input">Int to compare to 0</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub CheckZero(input As Int32, msg As String)
        If input = 0 Then
            Throw New Exception(msg)
        End If
    End Sub

    ''' <summary>
    ''' Checks if a string is null or empty
    ''' </summary>
    ''' <param name="input">String to check</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub CheckNotNullOrEmpty(input As String, msg As String)
        If [String].IsNullOrEmpty(input) Then
            ' When input is Nothing, the message is just msg.
            Throw New Exception(msg & input)
        End If

    End Sub

    ''' <summary>
    ''' Checks if a string meets a minimum length
    ''' </summary>
    ''' <param name="input">String to check</param>
    ''' <param name="len">Minimum length</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub CheckStringMinmumLength(input As String, len As Int32, msg As String)
        ' Nothing fails for any len, and a len of 0 accepts "".
        If input Is Nothing OrElse input.Length < len Then
            Throw New Exception(msg & input)
        End If
    End Sub

#Region "SNMP specifics"

    ''' <summary>
    ''' Checks if a string is a valid Engine ID
    ''' </summary>
    ''' <param name="input">String to check</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub CheckValidEngineID(input As String, msg As String)
        CheckNotNullOrEmpty(input, msg)

        Dim eng As Byte() = Toolkit.HexStringToBytes(input)
        ' Input that yields no bytes is rejected.
        If eng Is Nothing Then
            Throw New Exception(msg & input)
        End If

        ' The accepted length runs from 5 to 32 bytes inclusive.
        If eng.Length < 5 OrElse eng.Length > 32 Then
            Throw New Exception(msg & input)
        End If

        Dim same As Boolean = True

        ' An ID whose bytes are all equal is rejected only when that byte is 0 or 255. Five bytes
        ' of 01 pass.
        For i As Int32 = 0 To eng.Length - 1
            If eng(0) <> eng(i) Then
                same = False
            End If
        Next

        If same Then
            If 0 = eng(0) OrElse 255 = eng(0) Then
                Throw New Exception(msg & input)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks if a string is a valid Object Identifier
    ''' </summary>
    ''' <param name="input">String to check</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub CheckOid(input As String, msg As String)
        CheckNotNullOrEmpty(input, msg)

        ' Only a Nothing result is turned into msg & input here. An exception thrown by Parse
        ' propagates unchanged.
        Dim ipat As ObjectID = ObjectID.Parse(input)
        If ipat Is Nothing Then
            Throw New Exception(msg & input)
        End If
    End Sub

    ''' <summary>
    ''' Checks if a string is a valid IP address
    ''' </summary>
    ''' <param name="input">String to check</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub CheckValidIP(input As String, msg As String)
        CheckNotNullOrEmpty(input, msg)

        Dim addr As IPAddress = Nothing
        If Toolkit.ParseIPAddress(input) Is Nothing Then
            Throw New Exception(msg & input)
        End If
    End Sub

    ''' <summary>
    ''' Checks if a string is a valid IP range
    ''' </summary>
    ''' <param name="first">String to check</param>
    ''' <param name="last">String to check</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub CheckValidIPRange(first As String, last As String, msg As String)
        ' Both ends are validated first, so the parses below get valid text. Equal ends are
        ' allowed, and a reversed range throws with msg alone.
        CheckValidIP(first, msg)
        CheckValidIP(last, msg)

        Dim s As IPAddress = Toolkit.ParseIPAddress(first)
        Dim e As IPAddress = Toolkit.ParseIPAddress(last)
        If Toolkit.IPAddressToUInt64(s) > Toolkit.IPAddressToUInt64(e) Then
            Throw New Exception(msg)
        End If
    End Sub

    ''' <summary>
    ''' Checks if a string is NOT a broadcast address
    ''' </summary>
    ''' <param name="input">String to check</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub CheckNotBroadCastIP(input As String, msg As String)
        ' There is no empty check here. Only IPAddress.Broadcast, the all-ones IPv4 address,
        ' matches; a subnet's directed broadcast passes.
        Dim ip As IPAddress = Toolkit.ParseIPAddress(input)
        If IPAddress.Broadcast.Equals(ip) Then
            Throw New Exception(msg & input)
        End If
    End Sub

    ''' <summary>
    ''' Checks if a string is convertible to the type stated
    ''' </summary>
    ''' <typeparam name="T">Generic type</typeparam>
    ''' <param name="input">String to check</param>
    ''' <param name="msg">Error message</param>
    Public Shared Sub Check(Of T As {TypeConverter, New})(input As String, msg As String)
        ' T is any TypeConverter with a parameterless constructor, and ConvertFromString uses the
        ' current culture. With Int32Converter, "42" passes and "4x2" throws.
        Try
            Dim converter As New T()
            Dim value As Object = converter.ConvertFromString(input)

            If value Is Nothing Then
                Throw New Exception()
            End If
        Catch
            Throw New Exception(msg & input)
        End Try
    End Sub

#End Region

End Class
