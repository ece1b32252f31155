''' <summary>
''' A job variable: a string key, empty by default, and a raw byte value. CalcVariable wraps the key
''' in a placeholder, so the key Count gives {JOB(Active,Variable,Count)}. Clone is a shallow
''' MemberwiseClone, so a clone shares the same byte array as the original.
''' </summary>
Public Class JobVariableClass
    Implements System.ICloneable

    Private strKey As String = String.Empty
    Property Key() As String
        Get
            Return Me.strKey
        End Get
        Set(ByVal value As String)
            Me.strKey = value
        End Set
    End Property

    Private objValueObject() As Byte
    Property ValueObject() As Byte()
        Get
            Return Me.objValueObject
        End Get
        Set(ByVal value As Byte())
            Me.objValueObject = value
        End Set
    End Property

    Function CalcVariable() As String
        Return "{JOB(Active,Variable," & Me.strKey & ")}"
    End Function

    Sub New()

    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As JobVariableClass
        Return DirectCast(Clone(), JobVariableClass)
    End Function
End Class
