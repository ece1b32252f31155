' Converts object identifiers between dotted text and UInt32 key arrays by walking an XML tree
' loaded once from the TranslationTree resource, where each element's name is a label and its key
' attribute is the number. Public ToKeys validates and trims the text and resolves it from the
' tree root. For input without a leading dot, it then retries under each numeric prefix in
' _prefixes. The private ToKeys and ToMonikerString walk the tree one part at a time; numeric
' parts may run past the tree's known nodes, but named parts must match. ToNumericalString needs
' no tree.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Text.RegularExpressions

Public Class OidTranslator

    Private Shared _root As XmlNode = Nothing
    Private Const KeyAttributeName = "key"

    Private Const _defaultNumericalPrefix As String = "1.3.6.1.2.1."
    Private Const _defaultFriendlyPrefix As String = "iso.org.dod.internet.mgmt.mib-2."
    Private Const _microsoftNumericalPrefix As String = "1.3.6.1.4.1.311.1.1.3."
    Private Const _microsoftFriendlyPrefix As String = "iso.org.dod.internet.private.enterprises.microsoft.software.systems.os."

    ''' <summary>
    ''' ToKeys tries these in this order for relative input, so the first prefix wins when both
    ''' would resolve.
    ''' </summary>
    Private Shared _prefixes As String() = New String() {_defaultNumericalPrefix, _microsoftNumericalPrefix}

    ''' <summary>
    ''' Runs once before first use. If the resource is missing or is not well-formed XML, the error
    ''' is swallowed and _root stays Nothing; then only all-numeric OIDs translate, and
    ''' ToMonikerString yields numbers only.
    ''' </summary>
    Shared Sub New()

        Try

            Dim xml As String = My.Resources.TranslationTree

            Dim doc As New XmlDocument()

            Dim s As New MemoryStream(System.Text.Encoding.UTF8.GetBytes(xml))

            doc.Load(s)

            _root = doc.DocumentElement

        Catch ex As Exception

        End Try

    End Sub

    Public Shared Function ToKeys(ByVal moniker As String) As UInt32()

        Dim input As String = moniker

        If String.IsNullOrEmpty(input) Then
            Return Nothing
        End If

        input = input.Trim()

        If String.IsNullOrEmpty(input) Then
            Return Nothing
        End If

        If Not IsValidOID(input) Then
            Return Nothing
        End If

        ' A lone dot passes IsValidOID but splits into no parts, so it is rejected here.
        If "." = input Then
            Return Nothing
        End If

        Dim keys As UInt32() = Nothing

        ' RemoveEmptyEntries drops the leading dot and any trailing dot, so ".1.3" and "1.3" both
        ' give the parts 1 and 3.
        keys = ToKeys(_root, input.Split(New Char() {"."c}, StringSplitOptions.RemoveEmptyEntries))

        If Not keys Is Nothing Then
            Return keys
        End If

        ' A leading dot marks the OID as absolute, so a failed lookup from the root is final.
        If input.StartsWith(".") Then
            Return keys
        End If


        ' For example, "a.b" not found from the root is retried as "1.3.6.1.2.1.a.b", then under
        ' the second prefix.
        For i = 0 To _prefixes.Length - 1

            Dim s As String = _prefixes(i) + input

            keys = ToKeys(_root, s.Split(New Char() {"."c}, StringSplitOptions.RemoveEmptyEntries))

            If Not keys Is Nothing Then
                Return keys
            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Walks the tree alongside the parts. A numeric part is always appended and moves to the
    ''' single child with that key, or leaves the tree when none matches. A named part must match
    ''' exactly one child element and contributes that child's key attribute. Two children sharing a
    ''' key or name, a named part after the walk has left the tree, or a key attribute that is not a
    ''' UInt32 all give Nothing.
    ''' </summary>
    Private Shared Function ToKeys(ByVal root As XmlNode, ByVal moniker() As String) As UInt32()

        If moniker Is Nothing Then
            Return Nothing
        End If

        If moniker.Length < 1 Then
            Return Nothing
        End If

        For i = 0 To moniker.Length - 1
            ' Trims in place, which is harmless because the caller passes a fresh Split result.
            moniker(i) = moniker(i).Trim()
            If String.IsNullOrEmpty(moniker(i)) Then
                Return Nothing
            End If
            If Not IsValidOID(moniker(i)) Then
                Return Nothing
            End If
        Next


        Dim node As XmlNode = root

        Dim keys As List(Of UInt32) = New List(Of UInt32)()

        For i = 0 To moniker.Length - 1

            Dim key As UInt32 = 0

            ' A number too large for UInt32 fails TryParse and falls to the name branch, which
            ' then rejects it.
            If UInt32.TryParse(moniker(i), key) Then

                keys.Add(key)

                If Not node Is Nothing Then

                    Dim nodes = node.SelectNodes(String.Format("*[@key='{0}']", moniker(i)))

                    If 0 = nodes.Count Then
                        node = Nothing
                    ElseIf 1 = nodes.Count Then
                        node = nodes(0)
                    Else
                        Return Nothing
                    End If

                End If


            Else

                If Not node Is Nothing Then

                    Dim nodes As XmlNodeList = Nothing

                    ' A part that XPath cannot read as a node selection makes SelectNodes throw,
                    ' and that counts as no match.
                    Try
                        nodes = node.SelectNodes(moniker(i))
                    Catch ex As Exception
                        Return Nothing
                    End Try

                    If 1 = nodes.Count Then

                        Dim attr = nodes(0).Attributes.GetNamedItem(KeyAttributeName)

                        If attr Is Nothing Then
                            Return Nothing
                        End If

                        Dim value As UInt32 = 0

                        If UInt32.TryParse(attr.Value, value) Then
                            keys.Add(value)
                            node = nodes(0)
                        Else
                            Return Nothing
                        End If

                    Else
                        Return Nothing
                    End If

                Else
                    Return Nothing
                End If

            End If

        Next

        Return keys.ToArray

    End Function

    ''' <summary>
    ''' For example, {1, 3, 6} gives ".1.3.6"; Nothing or an empty array gives an empty string.
    ''' </summary>
    Public Shared Function ToNumericalString(ByVal keys() As UInt32) As String

        If keys Is Nothing OrElse 0 = keys.Length Then
            Return String.Empty
        End If

        Dim sb As New StringBuilder()

        For i = 0 To keys.Length - 1
            sb.Append(".").Append(keys(i))
        Next

        Return sb.ToString()

    End Function

    Public Shared Function ToMonikerString(ByVal keys() As UInt32) As String
        Return ToMonikerString(_root, keys)
    End Function

    ''' <summary>
    ''' Names each key with its matching child element's name until some key has no match; from then
    ''' on the rest are written as numbers. With a tree holding keys 1 and 3 but not 99, {1, 3, 99,
    ''' 5} gives those two element names followed by ".99.5". Two children sharing a key give
    ''' Nothing, not an empty string.
    ''' </summary>
    Private Shared Function ToMonikerString(ByVal root As XmlNode, ByVal keys() As UInt32) As String

        If keys Is Nothing Then
            Return String.Empty
        End If

        If keys.Length < 1 Then
            Return String.Empty
        End If

        Dim node As XmlNode = root

        Dim list As New List(Of String)()

        For i = 0 To keys.Length - 1

            If Not node Is Nothing Then

                Dim nodes = node.SelectNodes(String.Format("*[@key='{0}']", keys(i).ToString()))

                If 0 = nodes.Count Then
                    list.Add(keys(i).ToString())
                    node = Nothing
                ElseIf 1 = nodes.Count Then
                    list.Add(nodes(0).Name)
                    node = nodes(0)
                Else
                    Return Nothing
                End If
            Else
                list.Add(keys(i).ToString())
            End If
        Next

        Dim sb As New StringBuilder()

        For i = 0 To list.Count - 1
            sb.Append(".").Append(list(i))
        Next

        Return sb.ToString()

    End Function

    ''' <summary>
    ''' Returns True when the text has only digits and dots, so an empty string also counts as
    ''' numerical; Nothing makes Regex.IsMatch throw.
    ''' </summary>
    Public Shared Function IsNumerical(ByVal oid As String) As Boolean
        Return Not Regex.IsMatch(oid, "[^\d\.]")
    End Function

    ''' <summary>
    ''' Rejects any character other than word characters, dots and hyphens. It also rejects two dots
    ''' in a row, a double hyphen, and a part that starts with digits followed by a letter or
    ''' hyphen, such as "1.3abc" or "3-x". An empty string passes.
    ''' </summary>
    Public Shared Function IsValidOID(ByVal oid As String) As Boolean
        Return Not Regex.IsMatch(oid, "[^-\w\.]|(\.\.)|(--)|(\.\d+[-a-zA-z]+)|(^\d+[-a-zA-z]+)")
    End Function

End Class
