''' <summary>
''' Holds one named string value with a flag for whether it is in use. Items order themselves by
''' name and copy themselves field by field, and CloneType just casts the result of Clone.
''' </summary>
<Serializable()> _
Public Class FieldValueClass
    Implements IComparable(Of FieldValueClass)
    Implements ICloneable

    Private bolUse As Boolean
    Property Use() As Boolean
        Get
            Return bolUse
        End Get
        Set(value As Boolean)
            bolUse = value
        End Set
    End Property

    Private strName As String
    Property Name() As String
        Get
            Return strName
        End Get
        Set(value As String)
            strName = value
        End Set
    End Property

    Private strValue As String
    Property StringValue() As String
        Get
            Return strValue
        End Get
        Set(value As String)
            strValue = value
        End Set
    End Property

    Public Sub New(useField As Boolean, fieldName As String, fieldValue As String)
        bolUse = useField
        strName = fieldName
        strValue = fieldValue
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Only Name decides the order, through culture-sensitive String.CompareTo, so items with equal
    ''' names but different values compare as 0. A Nothing Name on this instance, or a Nothing
    ''' other, throws.
    ''' </summary>
    Public Function CompareTo(other As FieldValueClass) As Integer Implements System.IComparable(Of FieldValueClass).CompareTo
        Return Name.CompareTo(other.Name)
    End Function

    Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Function CloneType() As FieldValueClass
        Return CType(Me.Clone(), FieldValueClass)
    End Function
End Class
