<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            FRMPRINTLOADED = False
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrint))
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnPrintPreview = New System.Windows.Forms.Button
        Me.chkIncludeTime = New System.Windows.Forms.CheckBox
        Me.btnPageSetup = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.chkIncludeExtra = New System.Windows.Forms.CheckBox
        Me.chkIncludeCmdLine = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(192, 80)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(88, 24)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "Print"
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Location = New System.Drawing.Point(100, 80)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintPreview.TabIndex = 1
        Me.btnPrintPreview.Text = "Preview"
        '
        'chkIncludeTime
        '
        Me.chkIncludeTime.Checked = True
        Me.chkIncludeTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeTime.Location = New System.Drawing.Point(8, 8)
        Me.chkIncludeTime.Name = "chkIncludeTime"
        Me.chkIncludeTime.Size = New System.Drawing.Size(156, 20)
        Me.chkIncludeTime.TabIndex = 2
        Me.chkIncludeTime.Text = "Include time settings"
        '
        'btnPageSetup
        '
        Me.btnPageSetup.Location = New System.Drawing.Point(8, 80)
        Me.btnPageSetup.Name = "btnPageSetup"
        Me.btnPageSetup.Size = New System.Drawing.Size(88, 24)
        Me.btnPageSetup.TabIndex = 4
        Me.btnPageSetup.Text = "Page Setup"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Location = New System.Drawing.Point(132, 174)
        Me.PrintPreviewDialog1.MinimumSize = New System.Drawing.Size(375, 250)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog1.Visible = False
        '
        'chkIncludeExtra
        '
        Me.chkIncludeExtra.Checked = True
        Me.chkIncludeExtra.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeExtra.Location = New System.Drawing.Point(8, 56)
        Me.chkIncludeExtra.Name = "chkIncludeExtra"
        Me.chkIncludeExtra.Size = New System.Drawing.Size(156, 20)
        Me.chkIncludeExtra.TabIndex = 5
        Me.chkIncludeExtra.Text = "Include extra settings"
        '
        'chkIncludeCmdLine
        '
        Me.chkIncludeCmdLine.Checked = True
        Me.chkIncludeCmdLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeCmdLine.Location = New System.Drawing.Point(8, 32)
        Me.chkIncludeCmdLine.Name = "chkIncludeCmdLine"
        Me.chkIncludeCmdLine.Size = New System.Drawing.Size(256, 20)
        Me.chkIncludeCmdLine.TabIndex = 6
        Me.chkIncludeCmdLine.Text = "Include commandline && arguments"
        '
        'frmPrint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(286, 111)
        Me.Controls.Add(Me.chkIncludeCmdLine)
        Me.Controls.Add(Me.chkIncludeExtra)
        Me.Controls.Add(Me.btnPageSetup)
        Me.Controls.Add(Me.chkIncludeTime)
        Me.Controls.Add(Me.btnPrintPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmPrint"
        Me.Text = "Print list"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkIncludeTime As System.Windows.Forms.CheckBox
    Friend WithEvents btnPageSetup As System.Windows.Forms.Button
    Friend WithEvents btnPrintPreview As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents RichTextBoxex1 As AlraLor.RichTextBoxEx
    Friend WithEvents chkIncludeExtra As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeCmdLine As System.Windows.Forms.CheckBox
End Class
