''' <summary>
''' Title match settings for finding a top-level window; WindowsLocatorWithMemory keys its cache on
''' a copy of this object.
''' </summary>
<Serializable()> _
Public Class WindowDescriptor
    Implements ICloneable

    ''' <summary>
    ''' Equals and GetHashCode both use the pattern and both flags, so descriptors built from the
    ''' same values act as one key. The parameterless constructor leaves the pattern Nothing and
    ''' both flags False, while the one-argument constructor selects exact, case-sensitive matching.
    ''' Clone is a memberwise copy.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal titlePattern As String)
        _TitlePattern = titlePattern
        _UseWildcards = False
        _CaseSensitive = True
    End Sub

    Public Sub New(ByVal titlePattern As String, ByVal useWildcards As Boolean, ByVal _caseSensitive As Boolean)
        _TitlePattern = titlePattern
        _UseWildcards = useWildcards
        Me._CaseSensitive = _caseSensitive
    End Sub

    Public Property TitlePattern As String
    Public Property UseWildcards As Boolean
    Public Property CaseSensitive As Boolean

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Overrides Function GetHashCode() As Integer
        ' Example: wildcards False, case True, pattern "Calc" hashes the string "FalseTrueCalc".
        Return (_UseWildcards.ToString + _CaseSensitive.ToString + _TitlePattern).GetHashCode()
    End Function

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Dim other As WindowDescriptor = TryCast(obj, WindowDescriptor)
        If other Is Nothing Then Return False
        Return _UseWildcards = other._UseWildcards AndAlso _CaseSensitive = other._CaseSensitive AndAlso String.Equals(_TitlePattern, other._TitlePattern)
    End Function

End Class
