''' <summary>
''' Pairs a Boolean with a string and orders pairs by the string alone, so sorting a list of them
''' ignores the Boolean. Copies are shallow, but both fields are a value type or an immutable
''' string, so a copy can be changed without touching the original.
''' </summary>
Public Class BooleanKeyValuePair
    Implements IComparable(Of BooleanKeyValuePair)
    Implements ICloneable

#Region "Variables - Runtime"

#End Region 'Variables - Runtime

#Region "Variables - Public"
    Private bolBoolValue As Boolean
    Private strStringValue As String
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property BoolValue() As Boolean
        Get
            Return bolBoolValue
        End Get
        Set(ByVal value As Boolean)
            bolBoolValue = value
        End Set
    End Property

    Public Property StringValue() As String
        Get
            Return strStringValue
        End Get
        Set(ByVal value As String)
            strStringValue = value
        End Set
    End Property

#End Region 'Properties - Public

#Region "Constructors"
    Public Sub New(ByVal b As Boolean, ByVal v As String)
        bolBoolValue = b
        strStringValue = v
    End Sub
    ''' <summary>
    ''' Leaves StringValue as Nothing, so such an instance must get a string before CompareTo is
    ''' called on it.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region 'Constructors

#Region "Functions - Public"
    ''' <summary>
    ''' Uses String.CompareTo, which compares with the current culture. For example, "b" against "a"
    ''' gives a positive number, and two pairs with equal strings but different BoolValue compare as
    ''' 0.
    ''' </summary>
    Public Function CompareTo(ByVal other As BooleanKeyValuePair) As Integer Implements System.IComparable(Of BooleanKeyValuePair).CompareTo
        Return StringValue.CompareTo(other.StringValue)
    End Function

#End Region 'Functions - Public

#Region "ICloneable Members"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As BooleanKeyValuePair
        ' Typed wrapper over Clone, so callers get a BooleanKeyValuePair without casting.
        Return DirectCast(Me.Clone, BooleanKeyValuePair)
    End Function

#End Region 'ICloneable Members
End Class
