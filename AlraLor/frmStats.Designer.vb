<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStats
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblActive As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblDateCreated As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblResMinutes As System.Windows.Forms.Label
    Friend WithEvents lblResHours As System.Windows.Forms.Label
    Friend WithEvents lblResDays As System.Windows.Forms.Label
    Friend WithEvents lblResMonths As System.Windows.Forms.Label
    Friend WithEvents lblCommandLine As System.Windows.Forms.Label
    Friend WithEvents lblArguments As System.Windows.Forms.Label
    Friend WithEvents lblLastExecuted As System.Windows.Forms.Label
    Friend WithEvents lblNoExecutions As System.Windows.Forms.Label
    Friend WithEvents lblExecutionTime As System.Windows.Forms.Label
    Friend WithEvents tabStats As System.Windows.Forms.TabControl
    Friend WithEvents tabMainInfo As System.Windows.Forms.TabPage
    Friend WithEvents tabTime As System.Windows.Forms.TabPage
    Friend WithEvents tabStatistics As System.Windows.Forms.TabPage
    Friend WithEvents lblRedirectOutput As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabStats = New System.Windows.Forms.TabControl
        Me.tabMainInfo = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblArguments = New System.Windows.Forms.Label
        Me.lblCommandLine = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblActive = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.tabTime = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblResMinutes = New System.Windows.Forms.Label
        Me.lblResHours = New System.Windows.Forms.Label
        Me.lblResDays = New System.Windows.Forms.Label
        Me.lblResMonths = New System.Windows.Forms.Label
        Me.tabStatistics = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblExecutionTime = New System.Windows.Forms.Label
        Me.lblNoExecutions = New System.Windows.Forms.Label
        Me.lblLastExecuted = New System.Windows.Forms.Label
        Me.lblDateCreated = New System.Windows.Forms.Label
        Me.lblRedirectOutput = New System.Windows.Forms.Label
        Me.tabStats.SuspendLayout()
        Me.tabMainInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabTime.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tabStatistics.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabStats
        '
        Me.tabStats.Controls.Add(Me.tabMainInfo)
        Me.tabStats.Controls.Add(Me.tabTime)
        Me.tabStats.Controls.Add(Me.tabStatistics)
        Me.tabStats.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabStats.Location = New System.Drawing.Point(0, 0)
        Me.tabStats.Name = "tabStats"
        Me.tabStats.SelectedIndex = 0
        Me.tabStats.Size = New System.Drawing.Size(480, 224)
        Me.tabStats.TabIndex = 0
        '
        'tabMainInfo
        '
        Me.tabMainInfo.Controls.Add(Me.GroupBox1)
        Me.tabMainInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabMainInfo.Name = "tabMainInfo"
        Me.tabMainInfo.Size = New System.Drawing.Size(472, 198)
        Me.tabMainInfo.TabIndex = 0
        Me.tabMainInfo.Text = "Main information"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblRedirectOutput)
        Me.GroupBox1.Controls.Add(Me.lblArguments)
        Me.GroupBox1.Controls.Add(Me.lblCommandLine)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.lblActive)
        Me.GroupBox1.Controls.Add(Me.lblDescription)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 196)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblArguments
        '
        Me.lblArguments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArguments.Location = New System.Drawing.Point(8, 120)
        Me.lblArguments.Name = "lblArguments"
        Me.lblArguments.Size = New System.Drawing.Size(456, 16)
        Me.lblArguments.TabIndex = 9
        Me.lblArguments.Text = "Arguments:"
        '
        'lblCommandLine
        '
        Me.lblCommandLine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommandLine.Location = New System.Drawing.Point(8, 96)
        Me.lblCommandLine.Name = "lblCommandLine"
        Me.lblCommandLine.Size = New System.Drawing.Size(456, 16)
        Me.lblCommandLine.TabIndex = 8
        Me.lblCommandLine.Text = "Commandline:"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(240, 172)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(224, 16)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = "Status:"
        '
        'lblActive
        '
        Me.lblActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(8, 172)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(224, 16)
        Me.lblActive.TabIndex = 6
        Me.lblActive.Text = "Active:"
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(8, 40)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(456, 48)
        Me.lblDescription.TabIndex = 5
        Me.lblDescription.Text = "Description:"
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(8, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(456, 16)
        Me.lblName.TabIndex = 4
        Me.lblName.Text = "Name:"
        '
        'tabTime
        '
        Me.tabTime.Controls.Add(Me.GroupBox3)
        Me.tabTime.Location = New System.Drawing.Point(4, 22)
        Me.tabTime.Name = "tabTime"
        Me.tabTime.Size = New System.Drawing.Size(472, 198)
        Me.tabTime.TabIndex = 2
        Me.tabTime.Text = "Time settings"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblResMinutes)
        Me.GroupBox3.Controls.Add(Me.lblResHours)
        Me.GroupBox3.Controls.Add(Me.lblResDays)
        Me.GroupBox3.Controls.Add(Me.lblResMonths)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(472, 192)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'lblResMinutes
        '
        Me.lblResMinutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResMinutes.Location = New System.Drawing.Point(8, 88)
        Me.lblResMinutes.Name = "lblResMinutes"
        Me.lblResMinutes.Size = New System.Drawing.Size(330, 74)
        Me.lblResMinutes.TabIndex = 15
        Me.lblResMinutes.Text = "Every minute"
        '
        'lblResHours
        '
        Me.lblResHours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResHours.Location = New System.Drawing.Point(8, 64)
        Me.lblResHours.Name = "lblResHours"
        Me.lblResHours.Size = New System.Drawing.Size(330, 16)
        Me.lblResHours.TabIndex = 14
        Me.lblResHours.Text = "Every hour"
        '
        'lblResDays
        '
        Me.lblResDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResDays.Location = New System.Drawing.Point(8, 40)
        Me.lblResDays.Name = "lblResDays"
        Me.lblResDays.Size = New System.Drawing.Size(330, 16)
        Me.lblResDays.TabIndex = 13
        Me.lblResDays.Text = "Every day"
        '
        'lblResMonths
        '
        Me.lblResMonths.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResMonths.Location = New System.Drawing.Point(8, 16)
        Me.lblResMonths.Name = "lblResMonths"
        Me.lblResMonths.Size = New System.Drawing.Size(330, 16)
        Me.lblResMonths.TabIndex = 12
        Me.lblResMonths.Text = "Every month"
        '
        'tabStatistics
        '
        Me.tabStatistics.Controls.Add(Me.GroupBox2)
        Me.tabStatistics.Location = New System.Drawing.Point(4, 22)
        Me.tabStatistics.Name = "tabStatistics"
        Me.tabStatistics.Size = New System.Drawing.Size(472, 182)
        Me.tabStatistics.TabIndex = 1
        Me.tabStatistics.Text = "Statistics"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblExecutionTime)
        Me.GroupBox2.Controls.Add(Me.lblNoExecutions)
        Me.GroupBox2.Controls.Add(Me.lblLastExecuted)
        Me.GroupBox2.Controls.Add(Me.lblDateCreated)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(472, 176)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'lblExecutionTime
        '
        Me.lblExecutionTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExecutionTime.Location = New System.Drawing.Point(8, 88)
        Me.lblExecutionTime.Name = "lblExecutionTime"
        Me.lblExecutionTime.Size = New System.Drawing.Size(440, 16)
        Me.lblExecutionTime.TabIndex = 3
        Me.lblExecutionTime.Text = "Last execution time::"
        '
        'lblNoExecutions
        '
        Me.lblNoExecutions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoExecutions.Location = New System.Drawing.Point(8, 64)
        Me.lblNoExecutions.Name = "lblNoExecutions"
        Me.lblNoExecutions.Size = New System.Drawing.Size(440, 16)
        Me.lblNoExecutions.TabIndex = 2
        Me.lblNoExecutions.Text = "No. executions:"
        '
        'lblLastExecuted
        '
        Me.lblLastExecuted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastExecuted.Location = New System.Drawing.Point(8, 40)
        Me.lblLastExecuted.Name = "lblLastExecuted"
        Me.lblLastExecuted.Size = New System.Drawing.Size(440, 16)
        Me.lblLastExecuted.TabIndex = 1
        Me.lblLastExecuted.Text = "Last executed:"
        '
        'lblDateCreated
        '
        Me.lblDateCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateCreated.Location = New System.Drawing.Point(8, 16)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(440, 16)
        Me.lblDateCreated.TabIndex = 0
        Me.lblDateCreated.Text = "Created date:"
        '
        'lblRedirectOutput
        '
        Me.lblRedirectOutput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRedirectOutput.Location = New System.Drawing.Point(8, 144)
        Me.lblRedirectOutput.Name = "lblRedirectOutput"
        Me.lblRedirectOutput.Size = New System.Drawing.Size(456, 16)
        Me.lblRedirectOutput.TabIndex = 10
        Me.lblRedirectOutput.Text = "Redirect output:"
        '
        'frmStats
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(482, 227)
        Me.Controls.Add(Me.tabStats)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmStats"
        Me.Text = "Information & Statistics"
        Me.tabStats.ResumeLayout(False)
        Me.tabMainInfo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tabTime.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.tabStatistics.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
