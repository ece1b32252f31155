Partial Class frmAdd
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAddJob As System.Windows.Forms.Button
    Friend WithEvents tabAdd As System.Windows.Forms.TabControl
    Friend WithEvents grpMainInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtArguments As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtCmdLine As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabMain As System.Windows.Forms.TabPage
    Friend WithEvents tabTime As System.Windows.Forms.TabPage
    Friend WithEvents tabSummary As System.Windows.Forms.TabPage
    Friend WithEvents grpExtraSettings As System.Windows.Forms.GroupBox
    Friend WithEvents chkLogToFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkActivateNow As System.Windows.Forms.CheckBox
    Friend WithEvents chkRunHidden As System.Windows.Forms.CheckBox
    Friend WithEvents chkRunOnce As System.Windows.Forms.CheckBox
    Friend WithEvents grpBetweenMonths As System.Windows.Forms.GroupBox
    Friend WithEvents cboToMonth As System.Windows.Forms.ComboBox
    Friend WithEvents anda As System.Windows.Forms.Label
    Friend WithEvents cboFromMonth As System.Windows.Forms.ComboBox
    Friend WithEvents grpChooseMonths As System.Windows.Forms.GroupBox
    Friend WithEvents chkListChooseMonths As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpMonths As System.Windows.Forms.GroupBox
    Friend WithEvents rdoBetweenMonths As System.Windows.Forms.RadioButton
    Friend WithEvents rdoChooseMonths As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEveryMonth As System.Windows.Forms.RadioButton
    Friend WithEvents grpDays As System.Windows.Forms.GroupBox
    Friend WithEvents grpBetweenDays As System.Windows.Forms.GroupBox
    Friend WithEvents rdoBetweenWeekdays As System.Windows.Forms.RadioButton
    Friend WithEvents rdoChooseWeekdays As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBetweenDays As System.Windows.Forms.RadioButton
    Friend WithEvents rdoChooseDays As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEveryDay As System.Windows.Forms.RadioButton
    Friend WithEvents grpChooseDays As System.Windows.Forms.GroupBox
    Friend WithEvents chkListChooseDays As System.Windows.Forms.CheckedListBox
    Friend WithEvents cboToDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboFromDay As System.Windows.Forms.ComboBox
    Friend WithEvents grpChooseWeekdays As System.Windows.Forms.GroupBox
    Friend WithEvents chkListChooseWeekdays As System.Windows.Forms.CheckedListBox
    Friend WithEvents grpBetweenWeekdays As System.Windows.Forms.GroupBox
    Friend WithEvents cboToWeekday As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboFromWeekday As System.Windows.Forms.ComboBox
    Friend WithEvents grpHours As System.Windows.Forms.GroupBox
    Friend WithEvents rdoBetweenHours As System.Windows.Forms.RadioButton
    Friend WithEvents rdoChooseHours As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEveryHour As System.Windows.Forms.RadioButton
    Friend WithEvents grpMinutes As System.Windows.Forms.GroupBox
    Friend WithEvents rdoBetweenMinutes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoChooseMinutes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEveryMinute As System.Windows.Forms.RadioButton
    Friend WithEvents grpChooseMinutes As System.Windows.Forms.GroupBox
    Friend WithEvents chkListChooseMinutes As System.Windows.Forms.CheckedListBox
    Friend WithEvents grpBetweenMinutes As System.Windows.Forms.GroupBox
    Friend WithEvents cboToMinute As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboFromMinute As System.Windows.Forms.ComboBox
    Friend WithEvents grpBetweenHours As System.Windows.Forms.GroupBox
    Friend WithEvents cboToHour As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboFromHour As System.Windows.Forms.ComboBox
    Friend WithEvents grpChooseHours As System.Windows.Forms.GroupBox
    Friend WithEvents chkListChooseHours As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblArguments As System.Windows.Forms.Label
    Friend WithEvents lblCommandLine As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblResRunOnce As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblResMinutes As System.Windows.Forms.Label
    Friend WithEvents lblResHours As System.Windows.Forms.Label
    Friend WithEvents lblResDays As System.Windows.Forms.Label
    Friend WithEvents lblResMonths As System.Windows.Forms.Label
    Friend WithEvents lblResRunHidden As System.Windows.Forms.Label
    Friend WithEvents lblResLogToFile As System.Windows.Forms.Label
    Friend WithEvents lblResActivateNow As System.Windows.Forms.Label
    Friend WithEvents btnTestJob As System.Windows.Forms.Button
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents chkAppendToFile As System.Windows.Forms.CheckBox
    Friend WithEvents txtOutputFile As System.Windows.Forms.TextBox
    Friend WithEvents lblOutputFile As System.Windows.Forms.Label
    Friend WithEvents chkRedirectOutput As System.Windows.Forms.CheckBox
    Friend WithEvents lblRedirectOutput As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAdd))
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAddJob = New System.Windows.Forms.Button()
        Me.tabAdd = New System.Windows.Forms.TabControl()
        Me.tabMain = New System.Windows.Forms.TabPage()
        Me.grpExtraSettings = New System.Windows.Forms.GroupBox()
        Me.chkAppendToFile = New System.Windows.Forms.CheckBox()
        Me.txtOutputFile = New System.Windows.Forms.TextBox()
        Me.lblOutputFile = New System.Windows.Forms.Label()
        Me.chkRedirectOutput = New System.Windows.Forms.CheckBox()
        Me.chkLogToFile = New System.Windows.Forms.CheckBox()
        Me.chkActivateNow = New System.Windows.Forms.CheckBox()
        Me.chkRunHidden = New System.Windows.Forms.CheckBox()
        Me.chkRunOnce = New System.Windows.Forms.CheckBox()
        Me.grpMainInfo = New System.Windows.Forms.GroupBox()
        Me.btnTestJob = New System.Windows.Forms.Button()
        Me.txtArguments = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.txtCmdLine = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabTime = New System.Windows.Forms.TabPage()
        Me.grpBetweenHours = New System.Windows.Forms.GroupBox()
        Me.cboToHour = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboFromHour = New System.Windows.Forms.ComboBox()
        Me.grpChooseHours = New System.Windows.Forms.GroupBox()
        Me.chkListChooseHours = New System.Windows.Forms.CheckedListBox()
        Me.grpBetweenMinutes = New System.Windows.Forms.GroupBox()
        Me.cboToMinute = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboFromMinute = New System.Windows.Forms.ComboBox()
        Me.grpChooseMinutes = New System.Windows.Forms.GroupBox()
        Me.chkListChooseMinutes = New System.Windows.Forms.CheckedListBox()
        Me.grpMinutes = New System.Windows.Forms.GroupBox()
        Me.rdoBetweenMinutes = New System.Windows.Forms.RadioButton()
        Me.rdoChooseMinutes = New System.Windows.Forms.RadioButton()
        Me.rdoEveryMinute = New System.Windows.Forms.RadioButton()
        Me.grpHours = New System.Windows.Forms.GroupBox()
        Me.rdoBetweenHours = New System.Windows.Forms.RadioButton()
        Me.rdoChooseHours = New System.Windows.Forms.RadioButton()
        Me.rdoEveryHour = New System.Windows.Forms.RadioButton()
        Me.grpBetweenWeekdays = New System.Windows.Forms.GroupBox()
        Me.cboToWeekday = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboFromWeekday = New System.Windows.Forms.ComboBox()
        Me.grpChooseWeekdays = New System.Windows.Forms.GroupBox()
        Me.chkListChooseWeekdays = New System.Windows.Forms.CheckedListBox()
        Me.grpBetweenDays = New System.Windows.Forms.GroupBox()
        Me.cboToDay = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboFromDay = New System.Windows.Forms.ComboBox()
        Me.grpChooseDays = New System.Windows.Forms.GroupBox()
        Me.chkListChooseDays = New System.Windows.Forms.CheckedListBox()
        Me.grpDays = New System.Windows.Forms.GroupBox()
        Me.rdoBetweenWeekdays = New System.Windows.Forms.RadioButton()
        Me.rdoChooseWeekdays = New System.Windows.Forms.RadioButton()
        Me.rdoBetweenDays = New System.Windows.Forms.RadioButton()
        Me.rdoChooseDays = New System.Windows.Forms.RadioButton()
        Me.rdoEveryDay = New System.Windows.Forms.RadioButton()
        Me.grpBetweenMonths = New System.Windows.Forms.GroupBox()
        Me.cboToMonth = New System.Windows.Forms.ComboBox()
        Me.anda = New System.Windows.Forms.Label()
        Me.cboFromMonth = New System.Windows.Forms.ComboBox()
        Me.grpChooseMonths = New System.Windows.Forms.GroupBox()
        Me.chkListChooseMonths = New System.Windows.Forms.CheckedListBox()
        Me.grpMonths = New System.Windows.Forms.GroupBox()
        Me.rdoBetweenMonths = New System.Windows.Forms.RadioButton()
        Me.rdoChooseMonths = New System.Windows.Forms.RadioButton()
        Me.rdoEveryMonth = New System.Windows.Forms.RadioButton()
        Me.tabSummary = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblResMinutes = New System.Windows.Forms.Label()
        Me.lblResHours = New System.Windows.Forms.Label()
        Me.lblResDays = New System.Windows.Forms.Label()
        Me.lblResMonths = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblResActivateNow = New System.Windows.Forms.Label()
        Me.lblResLogToFile = New System.Windows.Forms.Label()
        Me.lblResRunHidden = New System.Windows.Forms.Label()
        Me.lblResRunOnce = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblArguments = New System.Windows.Forms.Label()
        Me.lblCommandLine = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.lblRedirectOutput = New System.Windows.Forms.Label()
        Me.tabAdd.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.grpExtraSettings.SuspendLayout()
        Me.grpMainInfo.SuspendLayout()
        Me.tabTime.SuspendLayout()
        Me.grpBetweenHours.SuspendLayout()
        Me.grpChooseHours.SuspendLayout()
        Me.grpBetweenMinutes.SuspendLayout()
        Me.grpChooseMinutes.SuspendLayout()
        Me.grpMinutes.SuspendLayout()
        Me.grpHours.SuspendLayout()
        Me.grpBetweenWeekdays.SuspendLayout()
        Me.grpChooseWeekdays.SuspendLayout()
        Me.grpBetweenDays.SuspendLayout()
        Me.grpChooseDays.SuspendLayout()
        Me.grpDays.SuspendLayout()
        Me.grpBetweenMonths.SuspendLayout()
        Me.grpChooseMonths.SuspendLayout()
        Me.grpMonths.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dlgOpenFile
        '
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(232, 520)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 24)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "Cancel"
        '
        'btnAddJob
        '
        Me.btnAddJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddJob.Location = New System.Drawing.Point(332, 520)
        Me.btnAddJob.Name = "btnAddJob"
        Me.btnAddJob.Size = New System.Drawing.Size(96, 24)
        Me.btnAddJob.TabIndex = 38
        Me.btnAddJob.Text = "Add job"
        '
        'tabAdd
        '
        Me.tabAdd.Controls.Add(Me.tabMain)
        Me.tabAdd.Controls.Add(Me.tabTime)
        Me.tabAdd.Controls.Add(Me.tabSummary)
        Me.tabAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAdd.Location = New System.Drawing.Point(4, 4)
        Me.tabAdd.Name = "tabAdd"
        Me.tabAdd.SelectedIndex = 0
        Me.tabAdd.Size = New System.Drawing.Size(432, 508)
        Me.tabAdd.TabIndex = 39
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.grpExtraSettings)
        Me.tabMain.Controls.Add(Me.grpMainInfo)
        Me.tabMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabMain.Location = New System.Drawing.Point(4, 22)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Size = New System.Drawing.Size(424, 482)
        Me.tabMain.TabIndex = 0
        Me.tabMain.Text = "Main settings"
        '
        'grpExtraSettings
        '
        Me.grpExtraSettings.Controls.Add(Me.chkAppendToFile)
        Me.grpExtraSettings.Controls.Add(Me.txtOutputFile)
        Me.grpExtraSettings.Controls.Add(Me.lblOutputFile)
        Me.grpExtraSettings.Controls.Add(Me.chkRedirectOutput)
        Me.grpExtraSettings.Controls.Add(Me.chkLogToFile)
        Me.grpExtraSettings.Controls.Add(Me.chkActivateNow)
        Me.grpExtraSettings.Controls.Add(Me.chkRunHidden)
        Me.grpExtraSettings.Controls.Add(Me.chkRunOnce)
        Me.grpExtraSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpExtraSettings.Location = New System.Drawing.Point(4, 156)
        Me.grpExtraSettings.Name = "grpExtraSettings"
        Me.grpExtraSettings.Size = New System.Drawing.Size(416, 148)
        Me.grpExtraSettings.TabIndex = 39
        Me.grpExtraSettings.TabStop = False
        Me.grpExtraSettings.Text = "Extra settings"
        '
        'chkAppendToFile
        '
        Me.chkAppendToFile.Checked = True
        Me.chkAppendToFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAppendToFile.Enabled = False
        Me.chkAppendToFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAppendToFile.Location = New System.Drawing.Point(208, 100)
        Me.chkAppendToFile.Name = "chkAppendToFile"
        Me.chkAppendToFile.Size = New System.Drawing.Size(132, 16)
        Me.chkAppendToFile.TabIndex = 45
        Me.chkAppendToFile.Text = "Append to file"
        '
        'txtOutputFile
        '
        Me.txtOutputFile.Enabled = False
        Me.txtOutputFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutputFile.Location = New System.Drawing.Point(72, 116)
        Me.txtOutputFile.Name = "txtOutputFile"
        Me.txtOutputFile.Size = New System.Drawing.Size(336, 21)
        Me.txtOutputFile.TabIndex = 44
        Me.txtOutputFile.Text = ""
        '
        'lblOutputFile
        '
        Me.lblOutputFile.Enabled = False
        Me.lblOutputFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputFile.Location = New System.Drawing.Point(4, 120)
        Me.lblOutputFile.Name = "lblOutputFile"
        Me.lblOutputFile.Size = New System.Drawing.Size(64, 16)
        Me.lblOutputFile.TabIndex = 43
        Me.lblOutputFile.Text = "Output file:"
        Me.lblOutputFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRedirectOutput
        '
        Me.chkRedirectOutput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRedirectOutput.Location = New System.Drawing.Point(4, 100)
        Me.chkRedirectOutput.Name = "chkRedirectOutput"
        Me.chkRedirectOutput.Size = New System.Drawing.Size(200, 16)
        Me.chkRedirectOutput.TabIndex = 31
        Me.chkRedirectOutput.Text = "Redirect output to file"
        '
        'chkLogToFile
        '
        Me.chkLogToFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogToFile.Location = New System.Drawing.Point(4, 60)
        Me.chkLogToFile.Name = "chkLogToFile"
        Me.chkLogToFile.Size = New System.Drawing.Size(164, 16)
        Me.chkLogToFile.TabIndex = 30
        Me.chkLogToFile.Text = "Log to file (when executed)"
        '
        'chkActivateNow
        '
        Me.chkActivateNow.Checked = True
        Me.chkActivateNow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActivateNow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActivateNow.Location = New System.Drawing.Point(4, 80)
        Me.chkActivateNow.Name = "chkActivateNow"
        Me.chkActivateNow.Size = New System.Drawing.Size(200, 16)
        Me.chkActivateNow.TabIndex = 29
        Me.chkActivateNow.Text = "Activate (when added)"
        '
        'chkRunHidden
        '
        Me.chkRunHidden.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRunHidden.Location = New System.Drawing.Point(4, 40)
        Me.chkRunHidden.Name = "chkRunHidden"
        Me.chkRunHidden.Size = New System.Drawing.Size(144, 16)
        Me.chkRunHidden.TabIndex = 28
        Me.chkRunHidden.Text = "Run in hidden window"
        '
        'chkRunOnce
        '
        Me.chkRunOnce.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRunOnce.Location = New System.Drawing.Point(4, 20)
        Me.chkRunOnce.Name = "chkRunOnce"
        Me.chkRunOnce.Size = New System.Drawing.Size(200, 16)
        Me.chkRunOnce.TabIndex = 27
        Me.chkRunOnce.Text = "Run once (can be reactivated later)"
        '
        'grpMainInfo
        '
        Me.grpMainInfo.Controls.Add(Me.btnTestJob)
        Me.grpMainInfo.Controls.Add(Me.txtArguments)
        Me.grpMainInfo.Controls.Add(Me.Label9)
        Me.grpMainInfo.Controls.Add(Me.btnFind)
        Me.grpMainInfo.Controls.Add(Me.txtCmdLine)
        Me.grpMainInfo.Controls.Add(Me.Label3)
        Me.grpMainInfo.Controls.Add(Me.txtDescription)
        Me.grpMainInfo.Controls.Add(Me.txtName)
        Me.grpMainInfo.Controls.Add(Me.Label2)
        Me.grpMainInfo.Controls.Add(Me.Label1)
        Me.grpMainInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMainInfo.Location = New System.Drawing.Point(4, 4)
        Me.grpMainInfo.Name = "grpMainInfo"
        Me.grpMainInfo.Size = New System.Drawing.Size(416, 144)
        Me.grpMainInfo.TabIndex = 37
        Me.grpMainInfo.TabStop = False
        Me.grpMainInfo.Text = "Main information"
        '
        'btnTestJob
        '
        Me.btnTestJob.Location = New System.Drawing.Point(328, 116)
        Me.btnTestJob.Name = "btnTestJob"
        Me.btnTestJob.Size = New System.Drawing.Size(80, 20)
        Me.btnTestJob.TabIndex = 44
        Me.btnTestJob.Text = "Test job"
        '
        'txtArguments
        '
        Me.txtArguments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArguments.Location = New System.Drawing.Point(78, 88)
        Me.txtArguments.Name = "txtArguments"
        Me.txtArguments.Size = New System.Drawing.Size(330, 21)
        Me.txtArguments.TabIndex = 43
        Me.txtArguments.Text = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Arguments:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(348, 64)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(60, 20)
        Me.btnFind.TabIndex = 41
        Me.btnFind.Text = "Find file"
        '
        'txtCmdLine
        '
        Me.txtCmdLine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCmdLine.Location = New System.Drawing.Point(78, 64)
        Me.txtCmdLine.Name = "txtCmdLine"
        Me.txtCmdLine.Size = New System.Drawing.Size(266, 21)
        Me.txtCmdLine.TabIndex = 40
        Me.txtCmdLine.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Command:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(78, 40)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(330, 21)
        Me.txtDescription.TabIndex = 38
        Me.txtDescription.Text = ""
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(78, 16)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(154, 21)
        Me.txtName.TabIndex = 37
        Me.txtName.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabTime
        '
        Me.tabTime.BackColor = System.Drawing.SystemColors.Control
        Me.tabTime.Controls.Add(Me.grpBetweenHours)
        Me.tabTime.Controls.Add(Me.grpChooseHours)
        Me.tabTime.Controls.Add(Me.grpBetweenMinutes)
        Me.tabTime.Controls.Add(Me.grpChooseMinutes)
        Me.tabTime.Controls.Add(Me.grpMinutes)
        Me.tabTime.Controls.Add(Me.grpHours)
        Me.tabTime.Controls.Add(Me.grpBetweenWeekdays)
        Me.tabTime.Controls.Add(Me.grpChooseWeekdays)
        Me.tabTime.Controls.Add(Me.grpBetweenDays)
        Me.tabTime.Controls.Add(Me.grpChooseDays)
        Me.tabTime.Controls.Add(Me.grpDays)
        Me.tabTime.Controls.Add(Me.grpBetweenMonths)
        Me.tabTime.Controls.Add(Me.grpChooseMonths)
        Me.tabTime.Controls.Add(Me.grpMonths)
        Me.tabTime.Location = New System.Drawing.Point(4, 22)
        Me.tabTime.Name = "tabTime"
        Me.tabTime.Size = New System.Drawing.Size(424, 482)
        Me.tabTime.TabIndex = 1
        Me.tabTime.Text = "Time settings"
        '
        'grpBetweenHours
        '
        Me.grpBetweenHours.Controls.Add(Me.cboToHour)
        Me.grpBetweenHours.Controls.Add(Me.Label6)
        Me.grpBetweenHours.Controls.Add(Me.cboFromHour)
        Me.grpBetweenHours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBetweenHours.Location = New System.Drawing.Point(292, 286)
        Me.grpBetweenHours.Name = "grpBetweenHours"
        Me.grpBetweenHours.Size = New System.Drawing.Size(128, 96)
        Me.grpBetweenHours.TabIndex = 65
        Me.grpBetweenHours.TabStop = False
        Me.grpBetweenHours.Text = "Between hours"
        '
        'cboToHour
        '
        Me.cboToHour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToHour.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboToHour.ItemHeight = 13
        Me.cboToHour.Location = New System.Drawing.Point(8, 64)
        Me.cboToHour.Name = "cboToHour"
        Me.cboToHour.Size = New System.Drawing.Size(112, 21)
        Me.cboToHour.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 24)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "and:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFromHour
        '
        Me.cboFromHour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromHour.ItemHeight = 13
        Me.cboFromHour.Location = New System.Drawing.Point(8, 16)
        Me.cboFromHour.Name = "cboFromHour"
        Me.cboFromHour.Size = New System.Drawing.Size(112, 21)
        Me.cboFromHour.TabIndex = 0
        '
        'grpChooseHours
        '
        Me.grpChooseHours.Controls.Add(Me.chkListChooseHours)
        Me.grpChooseHours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChooseHours.Location = New System.Drawing.Point(164, 286)
        Me.grpChooseHours.Name = "grpChooseHours"
        Me.grpChooseHours.Size = New System.Drawing.Size(120, 96)
        Me.grpChooseHours.TabIndex = 64
        Me.grpChooseHours.TabStop = False
        Me.grpChooseHours.Text = "Choose hours(s)"
        '
        'chkListChooseHours
        '
        Me.chkListChooseHours.CheckOnClick = True
        Me.chkListChooseHours.Location = New System.Drawing.Point(8, 16)
        Me.chkListChooseHours.Name = "chkListChooseHours"
        Me.chkListChooseHours.Size = New System.Drawing.Size(104, 68)
        Me.chkListChooseHours.TabIndex = 11
        '
        'grpBetweenMinutes
        '
        Me.grpBetweenMinutes.Controls.Add(Me.cboToMinute)
        Me.grpBetweenMinutes.Controls.Add(Me.Label7)
        Me.grpBetweenMinutes.Controls.Add(Me.cboFromMinute)
        Me.grpBetweenMinutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBetweenMinutes.Location = New System.Drawing.Point(292, 384)
        Me.grpBetweenMinutes.Name = "grpBetweenMinutes"
        Me.grpBetweenMinutes.Size = New System.Drawing.Size(128, 96)
        Me.grpBetweenMinutes.TabIndex = 63
        Me.grpBetweenMinutes.TabStop = False
        Me.grpBetweenMinutes.Text = "Between minutes"
        '
        'cboToMinute
        '
        Me.cboToMinute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToMinute.ItemHeight = 13
        Me.cboToMinute.Location = New System.Drawing.Point(8, 64)
        Me.cboToMinute.Name = "cboToMinute"
        Me.cboToMinute.Size = New System.Drawing.Size(112, 21)
        Me.cboToMinute.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "and:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFromMinute
        '
        Me.cboFromMinute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromMinute.ItemHeight = 13
        Me.cboFromMinute.Location = New System.Drawing.Point(8, 16)
        Me.cboFromMinute.Name = "cboFromMinute"
        Me.cboFromMinute.Size = New System.Drawing.Size(112, 21)
        Me.cboFromMinute.TabIndex = 0
        '
        'grpChooseMinutes
        '
        Me.grpChooseMinutes.Controls.Add(Me.chkListChooseMinutes)
        Me.grpChooseMinutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChooseMinutes.Location = New System.Drawing.Point(164, 384)
        Me.grpChooseMinutes.Name = "grpChooseMinutes"
        Me.grpChooseMinutes.Size = New System.Drawing.Size(120, 96)
        Me.grpChooseMinutes.TabIndex = 62
        Me.grpChooseMinutes.TabStop = False
        Me.grpChooseMinutes.Text = "Choose minute(s)"
        '
        'chkListChooseMinutes
        '
        Me.chkListChooseMinutes.CheckOnClick = True
        Me.chkListChooseMinutes.Location = New System.Drawing.Point(8, 16)
        Me.chkListChooseMinutes.Name = "chkListChooseMinutes"
        Me.chkListChooseMinutes.Size = New System.Drawing.Size(104, 68)
        Me.chkListChooseMinutes.TabIndex = 11
        '
        'grpMinutes
        '
        Me.grpMinutes.Controls.Add(Me.rdoBetweenMinutes)
        Me.grpMinutes.Controls.Add(Me.rdoChooseMinutes)
        Me.grpMinutes.Controls.Add(Me.rdoEveryMinute)
        Me.grpMinutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMinutes.Location = New System.Drawing.Point(4, 384)
        Me.grpMinutes.Name = "grpMinutes"
        Me.grpMinutes.Size = New System.Drawing.Size(152, 96)
        Me.grpMinutes.TabIndex = 61
        Me.grpMinutes.TabStop = False
        Me.grpMinutes.Text = "Minute(s)"
        '
        'rdoBetweenMinutes
        '
        Me.rdoBetweenMinutes.Location = New System.Drawing.Point(8, 72)
        Me.rdoBetweenMinutes.Name = "rdoBetweenMinutes"
        Me.rdoBetweenMinutes.Size = New System.Drawing.Size(112, 16)
        Me.rdoBetweenMinutes.TabIndex = 2
        Me.rdoBetweenMinutes.Text = "Between minutes"
        '
        'rdoChooseMinutes
        '
        Me.rdoChooseMinutes.Location = New System.Drawing.Point(8, 48)
        Me.rdoChooseMinutes.Name = "rdoChooseMinutes"
        Me.rdoChooseMinutes.Size = New System.Drawing.Size(112, 16)
        Me.rdoChooseMinutes.TabIndex = 1
        Me.rdoChooseMinutes.Text = "Choose minute(s)"
        '
        'rdoEveryMinute
        '
        Me.rdoEveryMinute.Checked = True
        Me.rdoEveryMinute.Location = New System.Drawing.Point(8, 24)
        Me.rdoEveryMinute.Name = "rdoEveryMinute"
        Me.rdoEveryMinute.Size = New System.Drawing.Size(96, 16)
        Me.rdoEveryMinute.TabIndex = 0
        Me.rdoEveryMinute.TabStop = True
        Me.rdoEveryMinute.Text = "Every minute"
        '
        'grpHours
        '
        Me.grpHours.Controls.Add(Me.rdoBetweenHours)
        Me.grpHours.Controls.Add(Me.rdoChooseHours)
        Me.grpHours.Controls.Add(Me.rdoEveryHour)
        Me.grpHours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHours.Location = New System.Drawing.Point(4, 286)
        Me.grpHours.Name = "grpHours"
        Me.grpHours.Size = New System.Drawing.Size(152, 96)
        Me.grpHours.TabIndex = 60
        Me.grpHours.TabStop = False
        Me.grpHours.Text = "Hour(s)"
        '
        'rdoBetweenHours
        '
        Me.rdoBetweenHours.Location = New System.Drawing.Point(8, 72)
        Me.rdoBetweenHours.Name = "rdoBetweenHours"
        Me.rdoBetweenHours.Size = New System.Drawing.Size(112, 16)
        Me.rdoBetweenHours.TabIndex = 2
        Me.rdoBetweenHours.Text = "Between hours"
        '
        'rdoChooseHours
        '
        Me.rdoChooseHours.Location = New System.Drawing.Point(8, 48)
        Me.rdoChooseHours.Name = "rdoChooseHours"
        Me.rdoChooseHours.Size = New System.Drawing.Size(112, 16)
        Me.rdoChooseHours.TabIndex = 1
        Me.rdoChooseHours.Text = "Choose hour(s)"
        '
        'rdoEveryHour
        '
        Me.rdoEveryHour.Checked = True
        Me.rdoEveryHour.Location = New System.Drawing.Point(8, 24)
        Me.rdoEveryHour.Name = "rdoEveryHour"
        Me.rdoEveryHour.Size = New System.Drawing.Size(96, 16)
        Me.rdoEveryHour.TabIndex = 0
        Me.rdoEveryHour.TabStop = True
        Me.rdoEveryHour.Text = "Every hour"
        '
        'grpBetweenWeekdays
        '
        Me.grpBetweenWeekdays.Controls.Add(Me.cboToWeekday)
        Me.grpBetweenWeekdays.Controls.Add(Me.Label5)
        Me.grpBetweenWeekdays.Controls.Add(Me.cboFromWeekday)
        Me.grpBetweenWeekdays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBetweenWeekdays.Location = New System.Drawing.Point(292, 198)
        Me.grpBetweenWeekdays.Name = "grpBetweenWeekdays"
        Me.grpBetweenWeekdays.Size = New System.Drawing.Size(128, 86)
        Me.grpBetweenWeekdays.TabIndex = 59
        Me.grpBetweenWeekdays.TabStop = False
        Me.grpBetweenWeekdays.Text = "Between weekdays"
        '
        'cboToWeekday
        '
        Me.cboToWeekday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToWeekday.ItemHeight = 13
        Me.cboToWeekday.Location = New System.Drawing.Point(8, 56)
        Me.cboToWeekday.Name = "cboToWeekday"
        Me.cboToWeekday.Size = New System.Drawing.Size(112, 21)
        Me.cboToWeekday.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 8)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "and:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFromWeekday
        '
        Me.cboFromWeekday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromWeekday.ItemHeight = 13
        Me.cboFromWeekday.Location = New System.Drawing.Point(8, 16)
        Me.cboFromWeekday.Name = "cboFromWeekday"
        Me.cboFromWeekday.Size = New System.Drawing.Size(112, 21)
        Me.cboFromWeekday.TabIndex = 0
        '
        'grpChooseWeekdays
        '
        Me.grpChooseWeekdays.Controls.Add(Me.chkListChooseWeekdays)
        Me.grpChooseWeekdays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChooseWeekdays.Location = New System.Drawing.Point(292, 102)
        Me.grpChooseWeekdays.Name = "grpChooseWeekdays"
        Me.grpChooseWeekdays.Size = New System.Drawing.Size(128, 88)
        Me.grpChooseWeekdays.TabIndex = 58
        Me.grpChooseWeekdays.TabStop = False
        Me.grpChooseWeekdays.Text = "Choose weekday(s)"
        '
        'chkListChooseWeekdays
        '
        Me.chkListChooseWeekdays.CheckOnClick = True
        Me.chkListChooseWeekdays.Location = New System.Drawing.Point(8, 24)
        Me.chkListChooseWeekdays.Name = "chkListChooseWeekdays"
        Me.chkListChooseWeekdays.Size = New System.Drawing.Size(112, 52)
        Me.chkListChooseWeekdays.TabIndex = 11
        '
        'grpBetweenDays
        '
        Me.grpBetweenDays.Controls.Add(Me.cboToDay)
        Me.grpBetweenDays.Controls.Add(Me.Label4)
        Me.grpBetweenDays.Controls.Add(Me.cboFromDay)
        Me.grpBetweenDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBetweenDays.Location = New System.Drawing.Point(164, 198)
        Me.grpBetweenDays.Name = "grpBetweenDays"
        Me.grpBetweenDays.Size = New System.Drawing.Size(120, 86)
        Me.grpBetweenDays.TabIndex = 57
        Me.grpBetweenDays.TabStop = False
        Me.grpBetweenDays.Text = "Between days"
        '
        'cboToDay
        '
        Me.cboToDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToDay.ItemHeight = 13
        Me.cboToDay.Location = New System.Drawing.Point(8, 56)
        Me.cboToDay.Name = "cboToDay"
        Me.cboToDay.Size = New System.Drawing.Size(72, 21)
        Me.cboToDay.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 8)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "and:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFromDay
        '
        Me.cboFromDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromDay.ItemHeight = 13
        Me.cboFromDay.Location = New System.Drawing.Point(8, 16)
        Me.cboFromDay.Name = "cboFromDay"
        Me.cboFromDay.Size = New System.Drawing.Size(72, 21)
        Me.cboFromDay.TabIndex = 0
        '
        'grpChooseDays
        '
        Me.grpChooseDays.Controls.Add(Me.chkListChooseDays)
        Me.grpChooseDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChooseDays.Location = New System.Drawing.Point(164, 102)
        Me.grpChooseDays.Name = "grpChooseDays"
        Me.grpChooseDays.Size = New System.Drawing.Size(120, 88)
        Me.grpChooseDays.TabIndex = 56
        Me.grpChooseDays.TabStop = False
        Me.grpChooseDays.Text = "Choose day(s)"
        '
        'chkListChooseDays
        '
        Me.chkListChooseDays.CheckOnClick = True
        Me.chkListChooseDays.Location = New System.Drawing.Point(8, 24)
        Me.chkListChooseDays.Name = "chkListChooseDays"
        Me.chkListChooseDays.Size = New System.Drawing.Size(104, 52)
        Me.chkListChooseDays.TabIndex = 11
        '
        'grpDays
        '
        Me.grpDays.BackColor = System.Drawing.SystemColors.Control
        Me.grpDays.Controls.Add(Me.rdoBetweenWeekdays)
        Me.grpDays.Controls.Add(Me.rdoChooseWeekdays)
        Me.grpDays.Controls.Add(Me.rdoBetweenDays)
        Me.grpDays.Controls.Add(Me.rdoChooseDays)
        Me.grpDays.Controls.Add(Me.rdoEveryDay)
        Me.grpDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDays.Location = New System.Drawing.Point(4, 102)
        Me.grpDays.Name = "grpDays"
        Me.grpDays.Size = New System.Drawing.Size(152, 182)
        Me.grpDays.TabIndex = 55
        Me.grpDays.TabStop = False
        Me.grpDays.Text = "Day(s) or weekday(s)"
        '
        'rdoBetweenWeekdays
        '
        Me.rdoBetweenWeekdays.Location = New System.Drawing.Point(8, 120)
        Me.rdoBetweenWeekdays.Name = "rdoBetweenWeekdays"
        Me.rdoBetweenWeekdays.Size = New System.Drawing.Size(128, 16)
        Me.rdoBetweenWeekdays.TabIndex = 4
        Me.rdoBetweenWeekdays.Text = "Between weekday(s)"
        '
        'rdoChooseWeekdays
        '
        Me.rdoChooseWeekdays.Location = New System.Drawing.Point(8, 96)
        Me.rdoChooseWeekdays.Name = "rdoChooseWeekdays"
        Me.rdoChooseWeekdays.Size = New System.Drawing.Size(120, 16)
        Me.rdoChooseWeekdays.TabIndex = 3
        Me.rdoChooseWeekdays.Text = "Choose weekday(s)"
        '
        'rdoBetweenDays
        '
        Me.rdoBetweenDays.Location = New System.Drawing.Point(8, 72)
        Me.rdoBetweenDays.Name = "rdoBetweenDays"
        Me.rdoBetweenDays.Size = New System.Drawing.Size(96, 16)
        Me.rdoBetweenDays.TabIndex = 2
        Me.rdoBetweenDays.Text = "Between days"
        '
        'rdoChooseDays
        '
        Me.rdoChooseDays.Location = New System.Drawing.Point(8, 48)
        Me.rdoChooseDays.Name = "rdoChooseDays"
        Me.rdoChooseDays.Size = New System.Drawing.Size(104, 16)
        Me.rdoChooseDays.TabIndex = 1
        Me.rdoChooseDays.Text = "Choose day(s)"
        '
        'rdoEveryDay
        '
        Me.rdoEveryDay.Checked = True
        Me.rdoEveryDay.Location = New System.Drawing.Point(8, 24)
        Me.rdoEveryDay.Name = "rdoEveryDay"
        Me.rdoEveryDay.Size = New System.Drawing.Size(96, 16)
        Me.rdoEveryDay.TabIndex = 0
        Me.rdoEveryDay.TabStop = True
        Me.rdoEveryDay.Text = "Every day"
        '
        'grpBetweenMonths
        '
        Me.grpBetweenMonths.Controls.Add(Me.cboToMonth)
        Me.grpBetweenMonths.Controls.Add(Me.anda)
        Me.grpBetweenMonths.Controls.Add(Me.cboFromMonth)
        Me.grpBetweenMonths.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBetweenMonths.Location = New System.Drawing.Point(292, 4)
        Me.grpBetweenMonths.Name = "grpBetweenMonths"
        Me.grpBetweenMonths.Size = New System.Drawing.Size(128, 96)
        Me.grpBetweenMonths.TabIndex = 54
        Me.grpBetweenMonths.TabStop = False
        Me.grpBetweenMonths.Text = "Between  months"
        '
        'cboToMonth
        '
        Me.cboToMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToMonth.Location = New System.Drawing.Point(8, 64)
        Me.cboToMonth.Name = "cboToMonth"
        Me.cboToMonth.Size = New System.Drawing.Size(112, 21)
        Me.cboToMonth.TabIndex = 2
        '
        'anda
        '
        Me.anda.Location = New System.Drawing.Point(8, 40)
        Me.anda.Name = "anda"
        Me.anda.Size = New System.Drawing.Size(80, 24)
        Me.anda.TabIndex = 1
        Me.anda.Text = "and:"
        Me.anda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFromMonth
        '
        Me.cboFromMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromMonth.Location = New System.Drawing.Point(8, 16)
        Me.cboFromMonth.Name = "cboFromMonth"
        Me.cboFromMonth.Size = New System.Drawing.Size(112, 21)
        Me.cboFromMonth.TabIndex = 0
        '
        'grpChooseMonths
        '
        Me.grpChooseMonths.Controls.Add(Me.chkListChooseMonths)
        Me.grpChooseMonths.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChooseMonths.Location = New System.Drawing.Point(164, 4)
        Me.grpChooseMonths.Name = "grpChooseMonths"
        Me.grpChooseMonths.Size = New System.Drawing.Size(120, 96)
        Me.grpChooseMonths.TabIndex = 53
        Me.grpChooseMonths.TabStop = False
        Me.grpChooseMonths.Text = "Choose month(s)"
        '
        'chkListChooseMonths
        '
        Me.chkListChooseMonths.CheckOnClick = True
        Me.chkListChooseMonths.Location = New System.Drawing.Point(8, 16)
        Me.chkListChooseMonths.Name = "chkListChooseMonths"
        Me.chkListChooseMonths.Size = New System.Drawing.Size(104, 68)
        Me.chkListChooseMonths.TabIndex = 11
        '
        'grpMonths
        '
        Me.grpMonths.BackColor = System.Drawing.SystemColors.Control
        Me.grpMonths.Controls.Add(Me.rdoBetweenMonths)
        Me.grpMonths.Controls.Add(Me.rdoChooseMonths)
        Me.grpMonths.Controls.Add(Me.rdoEveryMonth)
        Me.grpMonths.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMonths.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpMonths.Location = New System.Drawing.Point(4, 4)
        Me.grpMonths.Name = "grpMonths"
        Me.grpMonths.Size = New System.Drawing.Size(152, 96)
        Me.grpMonths.TabIndex = 52
        Me.grpMonths.TabStop = False
        Me.grpMonths.Text = "Month(s)"
        '
        'rdoBetweenMonths
        '
        Me.rdoBetweenMonths.Location = New System.Drawing.Point(8, 72)
        Me.rdoBetweenMonths.Name = "rdoBetweenMonths"
        Me.rdoBetweenMonths.Size = New System.Drawing.Size(112, 16)
        Me.rdoBetweenMonths.TabIndex = 2
        Me.rdoBetweenMonths.Text = "Between months"
        '
        'rdoChooseMonths
        '
        Me.rdoChooseMonths.Location = New System.Drawing.Point(8, 48)
        Me.rdoChooseMonths.Name = "rdoChooseMonths"
        Me.rdoChooseMonths.Size = New System.Drawing.Size(112, 16)
        Me.rdoChooseMonths.TabIndex = 1
        Me.rdoChooseMonths.Text = "Choose month(s)"
        '
        'rdoEveryMonth
        '
        Me.rdoEveryMonth.Checked = True
        Me.rdoEveryMonth.Location = New System.Drawing.Point(8, 24)
        Me.rdoEveryMonth.Name = "rdoEveryMonth"
        Me.rdoEveryMonth.Size = New System.Drawing.Size(96, 16)
        Me.rdoEveryMonth.TabIndex = 0
        Me.rdoEveryMonth.TabStop = True
        Me.rdoEveryMonth.Text = "Every month"
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.GroupBox3)
        Me.tabSummary.Controls.Add(Me.GroupBox2)
        Me.tabSummary.Controls.Add(Me.GroupBox1)
        Me.tabSummary.Location = New System.Drawing.Point(4, 22)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(424, 482)
        Me.tabSummary.TabIndex = 2
        Me.tabSummary.Text = "Summary"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblResMinutes)
        Me.GroupBox3.Controls.Add(Me.lblResHours)
        Me.GroupBox3.Controls.Add(Me.lblResDays)
        Me.GroupBox3.Controls.Add(Me.lblResMonths)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 324)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(416, 148)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Time settings"
        '
        'lblResMinutes
        '
        Me.lblResMinutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResMinutes.Location = New System.Drawing.Point(8, 80)
        Me.lblResMinutes.Name = "lblResMinutes"
        Me.lblResMinutes.Size = New System.Drawing.Size(400, 59)
        Me.lblResMinutes.TabIndex = 19
        Me.lblResMinutes.Text = "Every minute"
        '
        'lblResHours
        '
        Me.lblResHours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResHours.Location = New System.Drawing.Point(8, 60)
        Me.lblResHours.Name = "lblResHours"
        Me.lblResHours.Size = New System.Drawing.Size(400, 15)
        Me.lblResHours.TabIndex = 18
        Me.lblResHours.Text = "Every hour"
        '
        'lblResDays
        '
        Me.lblResDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResDays.Location = New System.Drawing.Point(8, 40)
        Me.lblResDays.Name = "lblResDays"
        Me.lblResDays.Size = New System.Drawing.Size(400, 15)
        Me.lblResDays.TabIndex = 17
        Me.lblResDays.Text = "Every day"
        '
        'lblResMonths
        '
        Me.lblResMonths.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResMonths.Location = New System.Drawing.Point(8, 20)
        Me.lblResMonths.Name = "lblResMonths"
        Me.lblResMonths.Size = New System.Drawing.Size(400, 15)
        Me.lblResMonths.TabIndex = 16
        Me.lblResMonths.Text = "Every month"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblRedirectOutput)
        Me.GroupBox2.Controls.Add(Me.lblResActivateNow)
        Me.GroupBox2.Controls.Add(Me.lblResLogToFile)
        Me.GroupBox2.Controls.Add(Me.lblResRunHidden)
        Me.GroupBox2.Controls.Add(Me.lblResRunOnce)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 164)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(416, 152)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Extra settings"
        '
        'lblResActivateNow
        '
        Me.lblResActivateNow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResActivateNow.Location = New System.Drawing.Point(8, 84)
        Me.lblResActivateNow.Name = "lblResActivateNow"
        Me.lblResActivateNow.Size = New System.Drawing.Size(160, 16)
        Me.lblResActivateNow.TabIndex = 3
        Me.lblResActivateNow.Text = "Activate when added:"
        '
        'lblResLogToFile
        '
        Me.lblResLogToFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResLogToFile.Location = New System.Drawing.Point(8, 64)
        Me.lblResLogToFile.Name = "lblResLogToFile"
        Me.lblResLogToFile.Size = New System.Drawing.Size(160, 16)
        Me.lblResLogToFile.TabIndex = 2
        Me.lblResLogToFile.Text = "Log to file:"
        '
        'lblResRunHidden
        '
        Me.lblResRunHidden.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResRunHidden.Location = New System.Drawing.Point(8, 44)
        Me.lblResRunHidden.Name = "lblResRunHidden"
        Me.lblResRunHidden.Size = New System.Drawing.Size(160, 16)
        Me.lblResRunHidden.TabIndex = 1
        Me.lblResRunHidden.Text = "Run in hidden window:"
        '
        'lblResRunOnce
        '
        Me.lblResRunOnce.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResRunOnce.Location = New System.Drawing.Point(8, 24)
        Me.lblResRunOnce.Name = "lblResRunOnce"
        Me.lblResRunOnce.Size = New System.Drawing.Size(160, 16)
        Me.lblResRunOnce.TabIndex = 0
        Me.lblResRunOnce.Text = "Run once:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblArguments)
        Me.GroupBox1.Controls.Add(Me.lblCommandLine)
        Me.GroupBox1.Controls.Add(Me.lblDescription)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 148)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Main information"
        '
        'lblArguments
        '
        Me.lblArguments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArguments.Location = New System.Drawing.Point(8, 112)
        Me.lblArguments.Name = "lblArguments"
        Me.lblArguments.Size = New System.Drawing.Size(400, 16)
        Me.lblArguments.TabIndex = 13
        Me.lblArguments.Text = "Arguments:"
        '
        'lblCommandLine
        '
        Me.lblCommandLine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommandLine.Location = New System.Drawing.Point(8, 92)
        Me.lblCommandLine.Name = "lblCommandLine"
        Me.lblCommandLine.Size = New System.Drawing.Size(400, 16)
        Me.lblCommandLine.TabIndex = 12
        Me.lblCommandLine.Text = "Commandline:"
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(8, 40)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(400, 48)
        Me.lblDescription.TabIndex = 11
        Me.lblDescription.Text = "Description:"
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(8, 20)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(400, 16)
        Me.lblName.TabIndex = 10
        Me.lblName.Text = "Name:"
        '
        'picHelp
        '
        Me.picHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(8, 516)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.TabIndex = 40
        Me.picHelp.TabStop = False
        '
        'lblRedirectOutput
        '
        Me.lblRedirectOutput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRedirectOutput.Location = New System.Drawing.Point(8, 104)
        Me.lblRedirectOutput.Name = "lblRedirectOutput"
        Me.lblRedirectOutput.Size = New System.Drawing.Size(400, 16)
        Me.lblRedirectOutput.TabIndex = 4
        Me.lblRedirectOutput.Text = "Redirect output:"
        '
        'frmAdd
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(438, 551)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.tabAdd)
        Me.Controls.Add(Me.btnAddJob)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmAdd"
        Me.Text = "Add cronjob"
        Me.tabAdd.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.grpExtraSettings.ResumeLayout(False)
        Me.grpMainInfo.ResumeLayout(False)
        Me.tabTime.ResumeLayout(False)
        Me.grpBetweenHours.ResumeLayout(False)
        Me.grpChooseHours.ResumeLayout(False)
        Me.grpBetweenMinutes.ResumeLayout(False)
        Me.grpChooseMinutes.ResumeLayout(False)
        Me.grpMinutes.ResumeLayout(False)
        Me.grpHours.ResumeLayout(False)
        Me.grpBetweenWeekdays.ResumeLayout(False)
        Me.grpChooseWeekdays.ResumeLayout(False)
        Me.grpBetweenDays.ResumeLayout(False)
        Me.grpChooseDays.ResumeLayout(False)
        Me.grpDays.ResumeLayout(False)
        Me.grpBetweenMonths.ResumeLayout(False)
        Me.grpChooseMonths.ResumeLayout(False)
        Me.grpMonths.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
