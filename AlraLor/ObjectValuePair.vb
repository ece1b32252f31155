''' <summary>
''' Pairs a property name with a value of any type.
''' </summary>
<Serializable()> _
Public Class ObjectValuePair
    Private strName As String
    Private objValue As Object

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Return objValue
        End Get
        Set(ByVal value As Object)
            objValue = value
        End Set
    End Property
End Class
