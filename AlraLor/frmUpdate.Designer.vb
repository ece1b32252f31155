Partial Class frmUpdate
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
    Friend WithEvents rchUpdate As System.Windows.Forms.RichTextBox
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.rchUpdate = New System.Windows.Forms.RichTextBox
		Me.btnDownload = New System.Windows.Forms.Button
		Me.lblStatus = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'rchUpdate
		'
		Me.rchUpdate.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
		Me.rchUpdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.rchUpdate.Location = New System.Drawing.Point(8, 28)
		Me.rchUpdate.Name = "rchUpdate"
		Me.rchUpdate.ReadOnly = True
		Me.rchUpdate.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.rchUpdate.Size = New System.Drawing.Size(256, 140)
		Me.rchUpdate.TabIndex = 0
		Me.rchUpdate.Text = ""
		'
		'btnDownload
		'
		Me.btnDownload.Enabled = False
		Me.btnDownload.Location = New System.Drawing.Point(56, 176)
		Me.btnDownload.Name = "btnDownload"
		Me.btnDownload.Size = New System.Drawing.Size(156, 24)
		Me.btnDownload.TabIndex = 1
		Me.btnDownload.Text = "Download new version"
		'
		'lblStatus
		'
		Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStatus.Location = New System.Drawing.Point(8, 8)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.Size = New System.Drawing.Size(256, 16)
		Me.lblStatus.TabIndex = 2
		Me.lblStatus.Text = "Status: Checking for new version"
		'
		'frmUpdate
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
		Me.ClientSize = New System.Drawing.Size(272, 205)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.btnDownload)
		Me.Controls.Add(Me.rchUpdate)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmUpdate"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "AlraLor - Checking for update"
		Me.TopMost = True
		Me.ResumeLayout(False)

	End Sub

End Class
