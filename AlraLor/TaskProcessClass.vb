''' <summary>
''' Pairs a job and a task for one run with a result holder and with a VCTaskProcessClass that Init
''' builds from the job and task ids.
''' </summary>
<Serializable()> _
Public Class TaskProcessClass
    Public Active As Boolean = True
    Public Job As JobClass
    Public Task As TaskClass
    Public TriggerResultId As String = String.Empty
    Public PrevTask As TaskClass
    ''' <summary>
    ''' NonSerialized lets this class serialize even though TaskProcessResultClass is not marked
    ''' Serializable, but a copy deserialized by a formatter holds Nothing here.
    ''' </summary>
    <NonSerialized()> Public TPCResult As TaskProcessResultClass = New TaskProcessResultClass
    Public VCProcess As VCTaskProcessClass
    ''' <summary>
    ''' Job and Task must be set first, because their Id values are read.
    ''' </summary>
    Public Sub Init()
        VCProcess = New VCTaskProcessClass
        VCProcess.JobId = Job.Id
        VCProcess.TaskId = Task.Id
    End Sub
End Class

Public Class TaskProcessResultClass
    Public Property ExitCode As Integer
    Public Property [Exception] As OnTaskErrorClass.ErrorT = OnTaskErrorClass.ErrorT.NoError
End Class
