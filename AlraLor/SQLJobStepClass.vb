''' <summary>
''' Describes one step of a job: its number, its name, the query text it runs and the database it
''' runs against. The class is marked Serializable, and its fields are an Integer and strings, so
''' binary serialization captures its whole state.
''' </summary>
<Serializable()> _
Public Class SQLJobStepClass
    Private intStepNumber As Integer
    Private strStepName As String
    Private strQuery As String
    Private strDatabaseName As String

    ''' <summary>
    ''' StepNumber is 0 until assigned; this class does not check that step numbers are ordered or
    ''' unique.
    ''' </summary>
    Property StepNumber As Integer
        Get
            Return intStepNumber
        End Get
        Set(value As Integer)
            intStepNumber = value
        End Set
    End Property

    Property StepName As String
        Get
            Return strStepName
        End Get
        Set(value As String)
            strStepName = value
        End Set
    End Property

    Property Query As String
        Get
            Return strQuery
        End Get
        Set(value As String)
            strQuery = value
        End Set
    End Property

    Property DatabaseName As String
        Get
            Return strDatabaseName
        End Get
        Set(value As String)
            strDatabaseName = value
        End Set
    End Property
End Class
