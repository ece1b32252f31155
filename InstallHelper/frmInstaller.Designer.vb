<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInstaller
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInstaller))
        Me.chkCopySettings = New System.Windows.Forms.CheckBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.grpMove = New System.Windows.Forms.GroupBox()
        Me.chkStopAlraLor3Service = New System.Windows.Forms.CheckBox()
        Me.progMove = New System.Windows.Forms.ProgressBar()
        Me.chkStartVC4Service = New System.Windows.Forms.CheckBox()
        Me.chkDisableAlraLor3Service = New System.Windows.Forms.CheckBox()
        Me.btnProceed = New System.Windows.Forms.Button()
        Me.chkKillClient = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.grpMove.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkCopySettings
        '
        Me.chkCopySettings.AutoSize = True
        Me.chkCopySettings.Checked = True
        Me.chkCopySettings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCopySettings.Enabled = False
        Me.chkCopySettings.Location = New System.Drawing.Point(9, 188)
        Me.chkCopySettings.Name = "chkCopySettings"
        Me.chkCopySettings.Size = New System.Drawing.Size(278, 17)
        Me.chkCopySettings.TabIndex = 0
        Me.chkCopySettings.Text = "Copy settings from AlraLor 3 directory (jobs etc.)"
        Me.chkCopySettings.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.ForeColor = System.Drawing.Color.Red
        Me.lblInfo.Location = New System.Drawing.Point(6, 30)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(332, 76)
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'grpMove
        '
        Me.grpMove.Controls.Add(Me.CheckBox1)
        Me.grpMove.Controls.Add(Me.chkKillClient)
        Me.grpMove.Controls.Add(Me.chkStopAlraLor3Service)
        Me.grpMove.Controls.Add(Me.progMove)
        Me.grpMove.Controls.Add(Me.chkStartVC4Service)
        Me.grpMove.Controls.Add(Me.chkDisableAlraLor3Service)
        Me.grpMove.Controls.Add(Me.btnProceed)
        Me.grpMove.Controls.Add(Me.lblInfo)
        Me.grpMove.Controls.Add(Me.chkCopySettings)
        Me.grpMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMove.Location = New System.Drawing.Point(5, 5)
        Me.grpMove.Name = "grpMove"
        Me.grpMove.Size = New System.Drawing.Size(344, 303)
        Me.grpMove.TabIndex = 4
        Me.grpMove.TabStop = False
        Me.grpMove.Text = "Moving to AlraLor 4 from AlraLor 3"
        '
        'chkStopAlraLor3Service
        '
        Me.chkStopAlraLor3Service.AutoSize = True
        Me.chkStopAlraLor3Service.Checked = True
        Me.chkStopAlraLor3Service.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStopAlraLor3Service.Enabled = False
        Me.chkStopAlraLor3Service.Location = New System.Drawing.Point(9, 119)
        Me.chkStopAlraLor3Service.Name = "chkStopAlraLor3Service"
        Me.chkStopAlraLor3Service.Size = New System.Drawing.Size(147, 17)
        Me.chkStopAlraLor3Service.TabIndex = 9
        Me.chkStopAlraLor3Service.Text = "Stop AlraLor 3 service"
        Me.chkStopAlraLor3Service.UseVisualStyleBackColor = True
        '
        'progMove
        '
        Me.progMove.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progMove.Location = New System.Drawing.Point(9, 276)
        Me.progMove.Name = "progMove"
        Me.progMove.Size = New System.Drawing.Size(188, 21)
        Me.progMove.TabIndex = 8
        '
        'chkStartVC4Service
        '
        Me.chkStartVC4Service.AutoSize = True
        Me.chkStartVC4Service.Checked = True
        Me.chkStartVC4Service.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStartVC4Service.Enabled = False
        Me.chkStartVC4Service.Location = New System.Drawing.Point(9, 211)
        Me.chkStartVC4Service.Name = "chkStartVC4Service"
        Me.chkStartVC4Service.Size = New System.Drawing.Size(149, 17)
        Me.chkStartVC4Service.TabIndex = 7
        Me.chkStartVC4Service.Text = "Start AlraLor 4 service"
        Me.chkStartVC4Service.UseVisualStyleBackColor = True
        '
        'chkDisableAlraLor3Service
        '
        Me.chkDisableAlraLor3Service.AutoSize = True
        Me.chkDisableAlraLor3Service.Checked = True
        Me.chkDisableAlraLor3Service.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDisableAlraLor3Service.Enabled = False
        Me.chkDisableAlraLor3Service.Location = New System.Drawing.Point(9, 142)
        Me.chkDisableAlraLor3Service.Name = "chkDisableAlraLor3Service"
        Me.chkDisableAlraLor3Service.Size = New System.Drawing.Size(159, 17)
        Me.chkDisableAlraLor3Service.TabIndex = 6
        Me.chkDisableAlraLor3Service.Text = "Disable AlraLor 3 service"
        Me.chkDisableAlraLor3Service.UseVisualStyleBackColor = True
        '
        'btnProceed
        '
        Me.btnProceed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProceed.Location = New System.Drawing.Point(203, 275)
        Me.btnProceed.Name = "btnProceed"
        Me.btnProceed.Size = New System.Drawing.Size(135, 23)
        Me.btnProceed.TabIndex = 4
        Me.btnProceed.Text = "Proceed"
        Me.btnProceed.UseVisualStyleBackColor = True
        '
        'chkKillClient
        '
        Me.chkKillClient.AutoSize = True
        Me.chkKillClient.Checked = True
        Me.chkKillClient.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKillClient.Enabled = False
        Me.chkKillClient.Location = New System.Drawing.Point(9, 165)
        Me.chkKillClient.Name = "chkKillClient"
        Me.chkKillClient.Size = New System.Drawing.Size(202, 17)
        Me.chkKillClient.TabIndex = 10
        Me.chkKillClient.Text = "Terminate all running client instances"
        Me.chkKillClient.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(9, 234)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "Uninstall AlraLor 3"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'frmInstaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 313)
        Me.Controls.Add(Me.grpMove)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInstaller"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Move AlraLor settings"
        Me.grpMove.ResumeLayout(False)
        Me.grpMove.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkCopySettings As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents grpMove As System.Windows.Forms.GroupBox
    Friend WithEvents btnProceed As System.Windows.Forms.Button
    Friend WithEvents chkStartVC4Service As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableAlraLor3Service As System.Windows.Forms.CheckBox
    Friend WithEvents progMove As System.Windows.Forms.ProgressBar
    Friend WithEvents chkStopAlraLor3Service As System.Windows.Forms.CheckBox
    Friend WithEvents chkKillClient As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
