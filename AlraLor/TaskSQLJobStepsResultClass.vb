''' <summary>
''' Returns the steps of a job with a success flag and an error text. Unlike several other result
''' classes, the step list has no initializer and starts Nothing. A reader should therefore check
''' Success or test the list before enumerating it.
''' </summary>
<Serializable()> _
Public Class TaskSQLJobStepsResultClass
    Private strErrorString As String
    Private bolSuccess As Boolean
    Private lstSQLJobSteps As List(Of SQLJobStepClass)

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

    Property SQLJobSteps As List(Of SQLJobStepClass)
        Get
            Return lstSQLJobSteps
        End Get
        Set(value As List(Of SQLJobStepClass))
            lstSQLJobSteps = value
        End Set
    End Property
End Class
