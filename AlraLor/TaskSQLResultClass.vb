''' <summary>
''' Serializable SQL-task result with a row count and a list of name/value parameters.
''' </summary>
<Serializable()> _
Public Class TaskSQLResultClass
    ''' <summary>
    ''' This is a list rather than a dictionary, so names may repeat and entries keep their
    ''' insertion order.
    ''' </summary>
    Private dicParameters As New List(Of KeyValuePair(Of String, Object))
    Property Parameters() As List(Of KeyValuePair(Of String, Object))
        Get
            Return dicParameters
        End Get
        Set(value As List(Of KeyValuePair(Of String, Object)))
            dicParameters = value
        End Set
    End Property

    Private intNoRows As Integer = 0
    Property NoRows() As Integer
        Get
            Return intNoRows
        End Get
        Set(value As Integer)
            intNoRows = value
        End Set
    End Property
End Class
