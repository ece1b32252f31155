''' <summary>
''' Form that displays a read-only summary of one job's settings, schedule and run statistics. The
''' caller must assign ShowJob before the form loads, because Load calls FillValues, which builds
''' every label's text from that job. If ShowJob is Nothing, that call throws.
''' </summary>
Public Class frmStats
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backing field for ShowJob. It stays Nothing until a caller assigns it.
    ''' </summary>
    Private jobShowJob As Job
    Property ShowJob() As Job
        Get
            Return jobShowJob
        End Get
        Set(ByVal Value As Job)
            jobShowJob = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs only from Load, so the labels show the job as it was at load time and won't reflect
    ''' later changes.
    ''' </summary>
    Private Sub FillValues()
        lblName.Text = "Name: " & ShowJob.Name
        lblDescription.Text = "Description: " & ShowJob.Description
        lblCommandLine.Text = "Commandline: " & ShowJob.CmdLine
        lblArguments.Text = "Arguments: " & ShowJob.Arguments
        ' The output file name appears only when redirection is on. Otherwise "No" is shown,
        ' whatever OutputFile holds.
        If ShowJob.RedirectOutput Then
            lblRedirectOutput.Text = "Redirect output: " & ShowJob.OutputFile
        Else
            lblRedirectOutput.Text = "Redirect output: No"
        End If
        If ShowJob.Active Then
            lblActive.Text = "Active: Yes"
        Else
            lblActive.Text = "Active: No"
        End If
        ' Status is used as an index into STATUS, so a value outside that array's bounds throws
        ' here.
        lblStatus.Text = "Status: " & STATUS(ShowJob.Status).Status


        lblResMonths.Text = "Month(s): " & GetVerbMonths(ShowJob)
        lblResDays.Text = "Day(s): " & GetVerbDays(ShowJob)
        lblResHours.Text = "Hour(s): " & GetVerbHours(ShowJob)
        lblResMinutes.Text = "Minute(s): " & GetVerbMinutes(ShowJob)

        lblDateCreated.Text = "Created date: " & ShowJob.GetCreatedDate()
        lblLastExecuted.Text = "Last executed: " & ShowJob.GetLastExecutedDate()
        lblNoExecutions.Text = "No. of executions: " & ShowJob.GetNoExecutes()
        lblExecutionTime.Text = "Last execution time: " & ShowJob.GetExecutionTime()
    End Sub
    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub frmStats_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reuses fmain's icon so this window matches the main form.
        Me.Icon = fmain.Icon
        FillValues()
    End Sub

    Private Sub TabPage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMainInfo.Click

    End Sub
End Class
