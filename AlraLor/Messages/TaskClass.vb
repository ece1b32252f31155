' Defines two pairs of types around a Crystal Reports task, one pair for report parameters and one
' for record filter fields. Each Get type names a job and a task by string id and carries the
' TaskCrystalReportsClass settings. Each Result type returns a list along with a Success flag and
' an ErrorString. The classes only store values and run no logic of their own.
Namespace Messages
Public Class CrystalReportParametersGetClass
    Private strJobId As String
    Property JobId As String
        Get
            Return strJobId
        End Get
        Set(value As String)
            strJobId = value
        End Set
    End Property

    Private strTaskId As String
    Property TaskId As String
        Get
            Return strTaskId
        End Get
        Set(value As String)
            strTaskId = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the reference it is given, not a copy, so later edits to that settings
    ''' object show through here unless a CloneType result was passed.
    ''' </summary>
    Private typTaskCrystalReports As TaskCrystalReportsClass
    Property TaskCrystalReports As TaskCrystalReportsClass
        Get
            Return typTaskCrystalReports
        End Get
        Set(value As TaskCrystalReportsClass)
            typTaskCrystalReports = value
        End Set
    End Property
End Class

''' <summary>
''' Parameters has no initialiser, so it stays Nothing until assigned, and readers have to check for
''' Nothing before iterating.
''' </summary>
Public Class CrystalReportParametersResultClass
    Private lstParameters As List(Of TaskCrystalReportsParameterClass)
    Property Parameters As List(Of TaskCrystalReportsParameterClass)
        Get
            Return lstParameters
        End Get
        Set(value As List(Of TaskCrystalReportsParameterClass))
            lstParameters = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False as the Boolean default, so a result counts as failed until Success is set True.
    ''' </summary>
    Private bolSuccess As Boolean
    Property Success As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Private strErrorString As String
    Property ErrorString As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property
End Class

''' <summary>
''' Same three members as CrystalReportParametersGetClass.
''' </summary>
Public Class CrystalReportRecordFilterGetClass
    Private strJobId As String
    Property JobId As String
        Get
            Return strJobId
        End Get
        Set(value As String)
            strJobId = value
        End Set
    End Property

    Private strTaskId As String
    Property TaskId As String
        Get
            Return strTaskId
        End Get
        Set(value As String)
            strTaskId = value
        End Set
    End Property

    Private typTaskCrystalReports As TaskCrystalReportsClass
    Property TaskCrystalReports As TaskCrystalReportsClass
        Get
            Return typTaskCrystalReports
        End Get
        Set(value As TaskCrystalReportsClass)
            typTaskCrystalReports = value
        End Set
    End Property
End Class

Public Class CrystalReportRecordFilterResultClass
    ''' <summary>
    ''' Unlike Parameters in CrystalReportParametersResultClass, this list is created with the
    ''' instance, so FormulaFields is empty rather than Nothing until replaced.
    ''' </summary>
    Private lstFormulaFields As New List(Of TaskCrystalReportsRecordFilterClass)
    Property FormulaFields As List(Of TaskCrystalReportsRecordFilterClass)
        Get
            Return lstFormulaFields
        End Get
        Set(value As List(Of TaskCrystalReportsRecordFilterClass))
            lstFormulaFields = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False, as in the parameters result.
    ''' </summary>
    Private bolSuccess As Boolean
    Property Success As Boolean
        Get
            Return bolSuccess
        End Get
        Set(value As Boolean)
            bolSuccess = value
        End Set
    End Property

    Private strErrorString As String
    Property ErrorString As String
        Get
            Return strErrorString
        End Get
        Set(value As String)
            strErrorString = value
        End Set
    End Property
End Class
End Namespace
