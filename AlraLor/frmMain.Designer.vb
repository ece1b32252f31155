Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If EndProgram(SKIPSAVE) Then
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End If
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIcon As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuIconShow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIconExit As System.Windows.Forms.MenuItem
    Friend WithEvents grpAction As System.Windows.Forms.GroupBox
    Friend WithEvents grpList As System.Windows.Forms.GroupBox
    Friend WithEvents mnuCronjob As System.Windows.Forms.MenuItem
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents stsEasyCron As System.Windows.Forms.StatusBar
    Friend WithEvents tmrSeconds As System.Windows.Forms.Timer
    Friend WithEvents tmrThirdSecond As System.Windows.Forms.Timer
    Friend WithEvents mnuOpenAllenex As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAddJob As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lvJobs As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuJobList As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuExecuteNow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditJob As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDeleteJob As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetInactive As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowStatistics As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainDeleteJob As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainDeleteAllJobs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainExecuteJob As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainEditJob As System.Windows.Forms.MenuItem
    Friend WithEvents btnExecuteJob As System.Windows.Forms.Button
    Friend WithEvents tmrMinute As System.Windows.Forms.Timer
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAboutVC As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenHelpFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVisitHomepage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowInfo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainShowStatistics As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents picStatus As System.Windows.Forms.PictureBox
    Friend WithEvents btnStartStop As System.Windows.Forms.Button
    Friend WithEvents mnuIconStartStop As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStartStop As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCheckForUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents tmrHalfSecond As System.Timers.Timer
    Friend WithEvents mnuSubmit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLangTool As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuStartStop = New System.Windows.Forms.MenuItem
        Me.mnuSettings = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuCronjob = New System.Windows.Forms.MenuItem
        Me.mnuAddJob = New System.Windows.Forms.MenuItem
        Me.mnuMainEditJob = New System.Windows.Forms.MenuItem
        Me.mnuMainExecuteJob = New System.Windows.Forms.MenuItem
        Me.mnuMainDeleteJob = New System.Windows.Forms.MenuItem
        Me.mnuMainDeleteAllJobs = New System.Windows.Forms.MenuItem
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuMainShowStatistics = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuOpenHelpFile = New System.Windows.Forms.MenuItem
        Me.mnuVisitHomepage = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuCheckForUpdate = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuAboutVC = New System.Windows.Forms.MenuItem
        Me.mnuOpenAllenex = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuSubmit = New System.Windows.Forms.MenuItem
        Me.mnuLangTool = New System.Windows.Forms.MenuItem
        Me.mnuIcon = New System.Windows.Forms.ContextMenu
        Me.mnuIconShow = New System.Windows.Forms.MenuItem
        Me.mnuIconStartStop = New System.Windows.Forms.MenuItem
        Me.mnuIconExit = New System.Windows.Forms.MenuItem
        Me.grpAction = New System.Windows.Forms.GroupBox
        Me.btnExecuteJob = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.grpList = New System.Windows.Forms.GroupBox
        Me.lvJobs = New System.Windows.Forms.ListView
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colStatus = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.mnuJobList = New System.Windows.Forms.ContextMenu
        Me.mnuShowInfo = New System.Windows.Forms.MenuItem
        Me.mnuExecuteNow = New System.Windows.Forms.MenuItem
        Me.mnuEditJob = New System.Windows.Forms.MenuItem
        Me.mnuDeleteJob = New System.Windows.Forms.MenuItem
        Me.mnuSetInactive = New System.Windows.Forms.MenuItem
        Me.mnuShowStatistics = New System.Windows.Forms.MenuItem
        Me.stsEasyCron = New System.Windows.Forms.StatusBar
        Me.tmrSeconds = New System.Windows.Forms.Timer(Me.components)
        Me.tmrThirdSecond = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMinute = New System.Windows.Forms.Timer(Me.components)
        Me.tmrHalfSecond = New System.Timers.Timer
        Me.btnStartStop = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.picStatus = New System.Windows.Forms.PictureBox
        Me.grpAction.SuspendLayout()
        Me.grpList.SuspendLayout()
        CType(Me.tmrHalfSecond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuCronjob, Me.MenuItem3, Me.MenuItem4})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuStartStop, Me.mnuSettings, Me.MenuItem5, Me.mnuExit})
        Me.mnuFile.Text = "File"
        '
        'mnuStartStop
        '
        Me.mnuStartStop.Index = 0
        Me.mnuStartStop.Text = "Start service"
        '
        'mnuSettings
        '
        Me.mnuSettings.Index = 1
        Me.mnuSettings.Text = "Settings"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 3
        Me.mnuExit.Text = "Exit"
        '
        'mnuCronjob
        '
        Me.mnuCronjob.Index = 1
        Me.mnuCronjob.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddJob, Me.mnuMainEditJob, Me.mnuMainExecuteJob, Me.mnuMainDeleteJob, Me.mnuMainDeleteAllJobs, Me.mnuPrint, Me.MenuItem1, Me.mnuMainShowStatistics})
        Me.mnuCronjob.Text = "Cronjobs"
        '
        'mnuAddJob
        '
        Me.mnuAddJob.Index = 0
        Me.mnuAddJob.Text = "Add job"
        '
        'mnuMainEditJob
        '
        Me.mnuMainEditJob.Index = 1
        Me.mnuMainEditJob.Text = "Edit job"
        '
        'mnuMainExecuteJob
        '
        Me.mnuMainExecuteJob.Index = 2
        Me.mnuMainExecuteJob.Text = "Execute job"
        '
        'mnuMainDeleteJob
        '
        Me.mnuMainDeleteJob.Index = 3
        Me.mnuMainDeleteJob.Text = "Delete job"
        '
        'mnuMainDeleteAllJobs
        '
        Me.mnuMainDeleteAllJobs.Index = 4
        Me.mnuMainDeleteAllJobs.Text = "Delete ALL jobs"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 5
        Me.mnuPrint.Text = "Print joblist"
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = False
        Me.MenuItem1.Index = 6
        Me.MenuItem1.Text = "Show processes"
        Me.MenuItem1.Visible = False
        '
        'mnuMainShowStatistics
        '
        Me.mnuMainShowStatistics.Index = 7
        Me.mnuMainShowStatistics.Text = "Show statistics"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpenHelpFile, Me.mnuVisitHomepage})
        Me.MenuItem3.Text = "Help"
        '
        'mnuOpenHelpFile
        '
        Me.mnuOpenHelpFile.Index = 0
        Me.mnuOpenHelpFile.Text = "Show helpfile"
        '
        'mnuVisitHomepage
        '
        Me.mnuVisitHomepage.Index = 1
        Me.mnuVisitHomepage.Text = "Visit supportpage of AlraLor"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCheckForUpdate, Me.MenuItem2, Me.mnuAboutVC, Me.mnuOpenAllenex, Me.MenuItem6, Me.mnuSubmit, Me.mnuLangTool})
        Me.MenuItem4.Text = "About"
        '
        'mnuCheckForUpdate
        '
        Me.mnuCheckForUpdate.Index = 0
        Me.mnuCheckForUpdate.Text = "Check for updates"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuAboutVC
        '
        Me.mnuAboutVC.Index = 2
        Me.mnuAboutVC.Text = "About AlraLor"
        '
        'mnuOpenAllenex
        '
        Me.mnuOpenAllenex.Index = 3
        Me.mnuOpenAllenex.Text = "About allenex.com"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'mnuSubmit
        '
        Me.mnuSubmit.Index = 5
        Me.mnuSubmit.Text = "Submit feedback! / Suggest feature!"
        '
        'mnuLangTool
        '
        Me.mnuLangTool.Index = 6
        Me.mnuLangTool.Text = "AlraLor in your language!"
        '
        'mnuIcon
        '
        Me.mnuIcon.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuIconShow, Me.mnuIconStartStop, Me.mnuIconExit})
        '
        'mnuIconShow
        '
        Me.mnuIconShow.Index = 0
        Me.mnuIconShow.Text = "Show AlraLor"
        '
        'mnuIconStartStop
        '
        Me.mnuIconStartStop.Index = 1
        Me.mnuIconStartStop.Text = "Start service"
        '
        'mnuIconExit
        '
        Me.mnuIconExit.Index = 2
        Me.mnuIconExit.Text = "Exit"
        '
        'grpAction
        '
        Me.grpAction.Controls.Add(Me.btnExecuteJob)
        Me.grpAction.Controls.Add(Me.btnPrint)
        Me.grpAction.Controls.Add(Me.btnDelete)
        Me.grpAction.Controls.Add(Me.btnEdit)
        Me.grpAction.Controls.Add(Me.btnAdd)
        Me.grpAction.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAction.Location = New System.Drawing.Point(80, 4)
        Me.grpAction.Name = "grpAction"
        Me.grpAction.Size = New System.Drawing.Size(400, 48)
        Me.grpAction.TabIndex = 0
        Me.grpAction.TabStop = False
        Me.grpAction.Text = "Cronjob actions"
        '
        'btnExecuteJob
        '
        Me.btnExecuteJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExecuteJob.Location = New System.Drawing.Point(164, 18)
        Me.btnExecuteJob.Name = "btnExecuteJob"
        Me.btnExecuteJob.Size = New System.Drawing.Size(72, 24)
        Me.btnExecuteJob.TabIndex = 5
        Me.btnExecuteJob.Text = "Execute job"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(320, 18)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(72, 24)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "Print list"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(242, 18)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 24)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete job"
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(86, 18)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(72, 24)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "Edit job"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(8, 18)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 24)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add job"
        '
        'grpList
        '
        Me.grpList.Controls.Add(Me.lvJobs)
        Me.grpList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpList.Location = New System.Drawing.Point(8, 56)
        Me.grpList.Name = "grpList"
        Me.grpList.Size = New System.Drawing.Size(472, 320)
        Me.grpList.TabIndex = 1
        Me.grpList.TabStop = False
        Me.grpList.Text = "Cronjob list"
        '
        'lvJobs
        '
        Me.lvJobs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvJobs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colStatus, Me.colDescription})
        Me.lvJobs.ContextMenu = Me.mnuJobList
        Me.lvJobs.FullRowSelect = True
        Me.lvJobs.GridLines = True
        Me.lvJobs.Location = New System.Drawing.Point(8, 16)
        Me.lvJobs.Name = "lvJobs"
        Me.lvJobs.Size = New System.Drawing.Size(456, 296)
        Me.lvJobs.TabIndex = 0
        Me.lvJobs.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        '
        'colStatus
        '
        Me.colStatus.Text = "Status"
        '
        'colDescription
        '
        Me.colDescription.Text = "Description"
        Me.colDescription.Width = 100
        '
        'mnuJobList
        '
        Me.mnuJobList.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShowInfo, Me.mnuExecuteNow, Me.mnuEditJob, Me.mnuDeleteJob, Me.mnuSetInactive, Me.mnuShowStatistics})
        '
        'mnuShowInfo
        '
        Me.mnuShowInfo.Index = 0
        Me.mnuShowInfo.Text = "Show information"
        '
        'mnuExecuteNow
        '
        Me.mnuExecuteNow.Index = 1
        Me.mnuExecuteNow.Text = "Execute now"
        '
        'mnuEditJob
        '
        Me.mnuEditJob.Index = 2
        Me.mnuEditJob.Text = "Edit job"
        '
        'mnuDeleteJob
        '
        Me.mnuDeleteJob.Index = 3
        Me.mnuDeleteJob.Text = "Delete job"
        '
        'mnuSetInactive
        '
        Me.mnuSetInactive.Index = 4
        Me.mnuSetInactive.Text = "Set Inactive"
        '
        'mnuShowStatistics
        '
        Me.mnuShowStatistics.Index = 5
        Me.mnuShowStatistics.Text = "Show statistics"
        '
        'stsEasyCron
        '
        Me.stsEasyCron.Location = New System.Drawing.Point(0, 381)
        Me.stsEasyCron.Name = "stsEasyCron"
        Me.stsEasyCron.Size = New System.Drawing.Size(484, 20)
        Me.stsEasyCron.TabIndex = 2
        Me.stsEasyCron.Text = "Status: N/A"
        '
        'tmrSeconds
        '
        Me.tmrSeconds.Enabled = True
        Me.tmrSeconds.Interval = 1
        '
        'tmrThirdSecond
        '
        Me.tmrThirdSecond.Enabled = True
        Me.tmrThirdSecond.Interval = 300
        '
        'tmrMinute
        '
        Me.tmrMinute.Enabled = True
        Me.tmrMinute.Interval = 60000
        '
        'tmrHalfSecond
        '
        Me.tmrHalfSecond.Interval = 500
        Me.tmrHalfSecond.SynchronizingObject = Me
        '
        'btnStartStop
        '
        Me.btnStartStop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartStop.Location = New System.Drawing.Point(8, 10)
        Me.btnStartStop.Name = "btnStartStop"
        Me.btnStartStop.Size = New System.Drawing.Size(68, 42)
        Me.btnStartStop.TabIndex = 4
        Me.btnStartStop.Text = "Start"
        Me.btnStartStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(22, 22)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'picStatus
        '
        Me.picStatus.Image = CType(resources.GetObject("picStatus.Image"), System.Drawing.Image)
        Me.picStatus.Location = New System.Drawing.Point(16, 20)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(22, 22)
        Me.picStatus.TabIndex = 5
        Me.picStatus.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(484, 401)
        Me.Controls.Add(Me.picStatus)
        Me.Controls.Add(Me.btnStartStop)
        Me.Controls.Add(Me.stsEasyCron)
        Me.Controls.Add(Me.grpList)
        Me.Controls.Add(Me.grpAction)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.Text = "AlraLor"
        Me.grpAction.ResumeLayout(False)
        Me.grpList.ResumeLayout(False)
        CType(Me.tmrHalfSecond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
