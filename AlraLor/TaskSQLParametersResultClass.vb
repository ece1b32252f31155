''' <summary>
''' Returns stored procedure parameters with a success flag and an error text. Success starts False.
''' The SQLParams list has no initializer and stays Nothing until a responder assigns it.
''' </summary>
<Serializable()> _
Public Class TaskSQLParametersResultClass
    Private strErrorString As String
    Private bolSuccess As Boolean
    Private lstSQLParams As List(Of SQLParameterClass)

    Property ErrorString As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property

    Property Success As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Property SQLParams As List(Of SQLParameterClass)
        Get
            Return lstSQLParams
        End Get
        Set(value As List(Of SQLParameterClass))
            lstSQLParams = value
        End Set
    End Property
End Class
