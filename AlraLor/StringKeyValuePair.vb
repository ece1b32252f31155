''' <summary>
''' Pairs a text key with a text value.
''' </summary>
<Serializable()> _
Public Class StringKeyValuePair
    Implements ICloneable

    Private strKey As String
    Private strValue As String

    Public Property Key() As String
        Get
            Return strKey
        End Get
        Set(ByVal value As String)
            strKey = value
        End Set
    End Property

    Public Property Value() As String
        Get
            Return strValue
        End Get
        Set(ByVal value As String)
            strValue = value
        End Set
    End Property

    ''' <summary>
    ''' A shallow copy is complete here, because both fields are strings.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    Public Function CloneType() As StringKeyValuePair
        Return DirectCast(Me.Clone, StringKeyValuePair)
    End Function
End Class
