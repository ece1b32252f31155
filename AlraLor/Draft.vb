<Serializable()> _
Public Class Triggers
    Inherits List(Of TriggerClass)

    ''' <summary>
    ''' Lookup by trigger Id uses a linear scan, and the first element whose Id equals the key wins.
    ''' </summary>
    Default Public Property Key(ByVal Id As String) As TriggerClass
        Get 'Gets the value determined by the key.  
            For i As Integer = 0 To Me.Count - 1
                If Id = Item(i).Id Then
                    Return Item(i)
                End If
            Next
            ' An unknown Id returns Nothing rather than throwing.
            Return Nothing
        End Get
        Set(ByVal value As TriggerClass)
            For i As Integer = 0 To Me.Count - 1
                If Id = Item(i).Id Then
                    Item(i) = value
                    Exit Property
                End If
            Next
            ' The setter only replaces an existing entry. New triggers must go through Add,
            ' because an unknown key throws here.
            Throw New NullReferenceException 'No existing key to modify, before modifying. 
        End Set
    End Property

    ''' <summary>
    ''' Only the list is new. Each element is added as is, in the same order, without any
    ''' per-element clone call.
    ''' </summary>
    Function CloneType() As Triggers
        Dim ntc As Triggers = New Triggers
        For Each tc As TriggerClass In Me
            ntc.Add(tc)
        Next
        Return ntc
    End Function

    ''' <summary>
    ''' Existence is decided by Id alone, not by reference. tc must not be Nothing, since tc.Id is
    ''' read on every pass.
    ''' </summary>
    Public Function DoTriggerExist(ByVal tc As TriggerClass) As Boolean
        For Each t As TriggerClass In Me
            If t.Id = tc.Id Then Return True
        Next
        Return False
    End Function
End Class

<Serializable()> _
Public Class UserDeleteClass

    Private _Id As String
    Property [Id]() As String
        Get
            Return Me._Id
        End Get
        Set(ByVal value As String)
            Me._Id = value
        End Set
    End Property

    Private _Deleted As Boolean
    Property [Deleted]() As Boolean
        Get
            Return Me._Deleted
        End Get
        Set(ByVal value As Boolean)
            Me._Deleted = value
        End Set
    End Property

End Class


<Serializable()> _
Public Class UserVariableClass
    Implements IComparable(Of String)

    Private _Name As String
    Property [Name]() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            Me._Name = value
        End Set
    End Property

    Private _Description As String
    Property [Description]() As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            Me._Description = value
        End Set
    End Property

    Private _ValueObject As Byte()
    Property [ValueObject]() As Byte()
        Get
            Return Me._ValueObject
        End Get
        Set(ByVal value As Byte())
            Me._ValueObject = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to TypeCode.String until another type is set.
    ''' </summary>
    Private _ObjectType As TypeCode = TypeCode.String
    Property [ObjectType]() As TypeCode
        Get
            Return Me._ObjectType
        End Get
        Set(ByVal value As TypeCode)
            Me._ObjectType = value
        End Set
    End Property

    ''' <summary>
    ''' Lets a variable be compared directly with a name string. This uses String.CompareTo, which
    ''' is culture-sensitive and case-sensitive. A Nothing other sorts first (returns a positive
    ''' value), while a Nothing Name throws.
    ''' </summary>
    Public Function CompareTo(ByVal other As String) As Integer Implements IComparable(Of String).CompareTo
        Return Me.Name.CompareTo(other)
    End Function
End Class

<Serializable()> _
Public Class UserVariableDeleteClass

    Private _Name As String
    Property [Name]() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            Me._Name = value
        End Set
    End Property

    Private _Deleted As Boolean
    Property [Deleted]() As Boolean
        Get
            Return Me._Deleted
        End Get
        Set(ByVal value As Boolean)
            Me._Deleted = value
        End Set
    End Property

End Class


''' <summary>
''' Serializable record of a running job: the job's Id, a numeric Id, and its start time.
''' </summary>
<Serializable()> _
Public Class VCJobProcessClass
    Private _JobId As String
    Public Property [JobId]() As String
        Get
            Return Me._JobId
        End Get
        Set(ByVal value As String)
            Me._JobId = value
        End Set
    End Property

    Dim _Id As Integer
    Public Property [Id]() As Integer
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Integer)
            Me._Id = value
        End Set
    End Property

    Private _Started As Date
    Public Property [Started]() As Date
        Get
            Return Me._Started
        End Get
        Set(ByVal value As Date)
            Me._Started = value
        End Set
    End Property

    Public Enum JobStatusType
        Running
        Terminated
    End Enum

    ''' <summary>
    ''' A public field rather than a property. A new record starts as Running.
    ''' </summary>
    Public Status As JobStatusType = JobStatusType.Running
End Class

''' <summary>
''' Serializable record of a running task, holding the task's job and task Ids plus three numeric
''' Ids.
''' </summary>
<Serializable()> _
Public Class VCTaskProcessClass
    Private _JobId As String
    Public Property [JobId]() As String
        Get
            Return Me._JobId
        End Get
        Set(ByVal value As String)
            Me._JobId = value
        End Set
    End Property

    Private _TaskId As String
    Public Property [TaskId]() As String
        Get
            Return Me._TaskId
        End Get
        Set(ByVal value As String)
            Me._TaskId = value
        End Set
    End Property

    Private _TaskPId As Integer
    Public Property [TaskPId]() As Integer
        Get
            Return Me._TaskPId
        End Get
        Set(ByVal value As Integer)
            Me._TaskPId = value
        End Set
    End Property

    Private _JobPId As Integer
    Public Property [JobPId]() As Integer
        Get
            Return Me._JobPId
        End Get
        Set(ByVal value As Integer)
            Me._JobPId = value
        End Set
    End Property

    Private _WId As Integer
    Public Property [WId]() As Integer
        Get
            Return Me._WId
        End Get
        Set(ByVal value As Integer)
            Me._WId = value
        End Set
    End Property

    Private _Name As String
    Public Property [Name]() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            Me._Name = value
        End Set
    End Property

    Private _Started As Date
    Public Property [Started]() As Date
        Get
            Return Me._Started
        End Get
        Set(ByVal value As Date)
            Me._Started = value
        End Set
    End Property

    Public Enum TaskStatusType
        Running
        Terminated
    End Enum

    ''' <summary>
    ''' A public field rather than a property. A new record starts as Running.
    ''' </summary>
    Public Status As TaskStatusType = TaskStatusType.Running
End Class

''' <summary>
''' Static helper for matching text against patterns where * stands for any run of characters and ?
''' for a single character. It cannot be instantiated because the constructor is private.
''' </summary>
Public Class Wildcard
    Private Shared WildcardChars As Char() = New Char() {"*"c, "?"c}

    Private Sub New()
        ' Hide the default constructor for this Shared class
    End Sub

    Public Shared Function Match( _
        ByVal pattern As String, ByVal s As String) As Boolean
        ' Matching is case-insensitive unless asked otherwise.
        Return Match(pattern, s, False)
    End Function

    Public Shared Function Match( _
        ByVal pattern As String, ByVal s As String, ByVal caseSensitive As Boolean) As Boolean

        ' Case insensitve compare: convert strings to lower case
        If Not caseSensitive Then
            ' ToLower uses the current culture, so both strings are folded the same way before any
            ' comparison. A Nothing pattern or string throws here.
            pattern = pattern.ToLower()
            s = s.ToLower()
        End If

        ' If wildcard-free search return string.Compare
        If pattern.IndexOfAny(WildcardChars) = -1 Then
            ' Without * or ?, this is a plain whole-string equality test.
            Return s = pattern
        End If

        ' Shortcut if the pattern's characters other than * outnumber those of S
        If s.Length < pattern.Replace("*", "").Length Then Return False

        ' We know that Pattern contains at least one "*" or one "?"
        ' s now a substring from the beginning of which all
        ' the subpatterns must be found
        Dim SearchString As String = pattern
        Dim StartsWithStar, EndsWithStar As Boolean
        Dim SubPatterns() As String

        ' Splitting on * with empty entries removed collapses runs of stars: "a**b?" gives {"a",
        ' "b?"}. A pattern of only stars gives an empty array, so the loop is skipped and the
        ' match returns True.
        SubPatterns = SearchString.Split( _
            New Char() {"*"c}, StringSplitOptions.RemoveEmptyEntries)

        StartsWithStar = pattern.StartsWith("*")
        EndsWithStar = pattern.EndsWith("*")
        Dim s1 As String = s
        For index As Integer = 0 To SubPatterns.Length - 1
            Dim substr As String = SubPatterns(index)
            ' A single subpattern after a star is matched as the last one, at the end of s.
            If index = 0 AndAlso Not (StartsWithStar AndAlso SubPatterns.Length = 1) Then  ' First subpattern
                If Not StartsWithStar Then   ' No star at the 1st char
                    If substr.Contains("?") Then   ' There is a "?"
                        For i As Integer = 0 To substr.Length - 1
                            If substr.Chars(i) <> "?"c AndAlso _
                                substr.Chars(i) <> s.Chars(i) Then
                                Return False
                            End If
                        Next

                        ' Each "?" matches exactly 1 char
                        Dim start As Integer = substr.Length

                        s1 = s1.Substring(start)

                    Else
                        ' Pattern must be present at the beginning of s
                        If Not s.StartsWith(substr) Then
                            Return False
                        Else
                            s1 = s1.Substring(substr.Length)
                        End If
                    End If

                Else  ' Star at the 1st char
                    If substr.Contains("?") Then
                        Dim ok As Boolean
                        ' Each start position in s1 is tried in turn. A ? accepts any character
                        ' and other characters must be equal. The first position that fits wins,
                        ' and s1 is cut just past it.
                        For i As Integer = 0 To s1.Length - substr.Length
                            ok = True
                            For j As Integer = 0 To substr.Length - 1
                                If substr.Chars(j) <> "?"c AndAlso _
                                    substr.Chars(j) <> s1.Chars(j + i) Then
                                    ok = False
                                    Exit For
                                End If
                            Next
                            If ok Then
                                s1 = s1.Substring(i + substr.Length)
                                Exit For
                            End If
                        Next
                        If Not ok Then Return False

                    Else ' Look for the first occurrence of substr
                        ' Taking the first occurrence and keeping only the text after it makes
                        ' each later subpattern match to the right of this one, so the pattern's
                        ' order is kept.
                        Dim posSubpattern As Integer = s1.IndexOf(substr)
                        If posSubpattern = -1 Then
                            Return False
                        Else
                            s1 = s1.Substring(posSubpattern + substr.Length)
                        End If
                    End If
                End If

            ElseIf index = SubPatterns.Length - 1 Then
                ' Last subpattern
                If Not EndsWithStar Then   ' No star at end of pattern
                    If substr.Contains("?") Then   ' There is a "?"
                        ' The pieces before may have left less than this one needs.
                        If s1.Length < substr.Length Then Return False
                        For i As Integer = 0 To substr.Length - 1
                            If substr.Chars(i) <> "?"c AndAlso _
                                substr.Chars(i) <> s1.Chars(i + s1.Length - substr.Length) Then
                                Return False
                            End If
                        Next
                        ' Pattern matching already done: the last subpattern ends the string
                        Return True

                    Else ' No question mark
                        ' With no trailing star, a subpattern without ? must sit at the very end
                        ' of what is left of s.
                        Return s1.EndsWith(substr)
                    End If

                Else  ' There is a star at the end of the pattern
                    If substr.Contains("?") Then
                        Dim ok As Boolean
                        For i As Integer = 0 To s1.Length - substr.Length
                            ok = True
                            For j As Integer = 0 To substr.Length - 1
                                If substr.Chars(j) <> "?"c AndAlso _
                                    substr.Chars(j) <> s1.Chars(j + i) Then
                                    ok = False
                                    Exit For
                                End If
                            Next
                            If ok Then Return True
                        Next
                        ' String not found, avoid further check at the end of block
                        If Not ok Then Return False

                    Else ' Look for the Last occurrence of substr
                        ' With a trailing star, the last subpattern may appear anywhere in what is
                        ' left of s1.
                        Return s1.Contains(substr)
                    End If
                End If

            Else   ' Intermediate subpattern: there must be a "*" at each side
                If substr.Contains("?") Then
                    Dim ok As Boolean = False
                    For i As Integer = 0 To s1.Length - substr.Length
                        ok = True
                        For j As Integer = 0 To substr.Length - 1
                            If substr.Chars(j) <> "?"c AndAlso _
                                substr.Chars(j) <> s1.Chars(j + i) Then
                                ok = False
                                Exit For
                            End If
                        Next
                        If ok Then
                            s1 = s1.Substring(i + substr.Length)
                            Exit For
                        End If
                    Next
                    If Not ok Then Return False

                Else ' Look for the first occurrence of substr
                    Dim posSubpattern As Integer = s1.IndexOf(substr)
                    If posSubpattern = -1 Then
                        Return False
                    Else
                        s1 = s1.Substring(posSubpattern + substr.Length)
                    End If
                End If
            End If
        Next
        ' Reaching here means every subpattern was found in order, or the pattern held only stars.
        ' Without a star at its end, the pattern must also have used up the whole string.
        Return EndsWithStar OrElse s1.Length = 0
    End Function
End Class
