''' <summary>
''' Returns the job list with a success flag and an error text. Success starts False, and the
''' SQLJobs list starts Nothing until a responder assigns it, so readers must test it before
''' enumerating.
''' </summary>
<Serializable()> _
Public Class TaskSQLJobsResultClass
    Private strErrorString As String
    Private bolSuccess As Boolean
    Private lstSQLJobs As List(Of SQLJobClass)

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

    Property SQLJobs As List(Of SQLJobClass)
        Get
            Return lstSQLJobs
        End Get
        Set(value As List(Of SQLJobClass))
            lstSQLJobs = value
        End Set
    End Property
End Class
