Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents chkCheckForUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents chkConfirmExit As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoStartService As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkCheckForUpdates = New System.Windows.Forms.CheckBox
        Me.chkConfirmExit = New System.Windows.Forms.CheckBox
        Me.chkAutoStartService = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'chkCheckForUpdates
        '
        Me.chkCheckForUpdates.Location = New System.Drawing.Point(12, 12)
        Me.chkCheckForUpdates.Name = "chkCheckForUpdates"
        Me.chkCheckForUpdates.Size = New System.Drawing.Size(248, 20)
        Me.chkCheckForUpdates.TabIndex = 0
        Me.chkCheckForUpdates.Text = "Check for updates at startup"
        '
        'chkConfirmExit
        '
        Me.chkConfirmExit.Location = New System.Drawing.Point(12, 36)
        Me.chkConfirmExit.Name = "chkConfirmExit"
        Me.chkConfirmExit.Size = New System.Drawing.Size(248, 20)
        Me.chkConfirmExit.TabIndex = 1
        Me.chkConfirmExit.Text = "Confirm exit"
        '
        'chkAutoStartService
        '
        Me.chkAutoStartService.Location = New System.Drawing.Point(12, 60)
        Me.chkAutoStartService.Name = "chkAutoStartService"
        Me.chkAutoStartService.Size = New System.Drawing.Size(248, 20)
        Me.chkAutoStartService.TabIndex = 2
        Me.chkAutoStartService.Text = "Start the service at startup"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(92, 92)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(180, 92)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(272, 125)
        Me.Controls.Add(Me.chkCheckForUpdates)
        Me.Controls.Add(Me.chkConfirmExit)
        Me.Controls.Add(Me.chkAutoStartService)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AlraLor - Settings"
        Me.ResumeLayout(False)

    End Sub

End Class
