' Builds a plain-text report of the jobs shown in the main form's list view and prints or previews
' it from a rich text box, one page at a time. Each button handler calls LoadRichTextBox before
' Print, so the text reflects the current list and checkbox choices. BeginPrint, PrintPage and
' EndPrint share m_nFirstCharOnPage: BeginPrint resets it, each PrintPage advances it, and
' EndPrint calls FormatRangeDone once all pages are done.
Imports System.IO
Public Class frmPrint
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Character index where the next page starts printing; it is kept across PrintPage calls
    ''' within one print run.
    ''' </summary>
    Dim m_nFirstCharOnPage As Int32

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Reset so that each print or preview run starts again from the first character.
        m_nFirstCharOnPage = 0
    End Sub


    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.DrawRectangle(Pens.Blue, e.MarginBounds)
        ' The returned index becomes the next page's start. With 5000 characters, returns of 2100,
        ' 4200 and then 5000 give three pages, because printing stops once the index reaches
        ' TextLength.
        m_nFirstCharOnPage = RichTextBoxex1.FormatRange(False, e, m_nFirstCharOnPage, RichTextBoxex1.TextLength)
        If m_nFirstCharOnPage < RichTextBoxex1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Runs after the last page, pairing the FormatRange calls made in PrintPage.
        RichTextBoxex1.FormatRangeDone()
    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Try
            ' The preview is printed for real only when the dialog returns OK. Exceptions other
            ' than InvalidPrinterException are not caught here.
            LoadRichTextBox()
            If PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.Print()
            End If
        Catch pex As System.Drawing.Printing.InvalidPrinterException
            MsgBox("You have no printers installed. Add a printer first.")
        End Try
    End Sub

    Private Sub btnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSetup.Click
        Try
            PageSetupDialog1.ShowDialog()
        Catch pex As System.Drawing.Printing.InvalidPrinterException
            MsgBox("You have no printers installed. Add a printer first.")
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Prints directly with no preview or printer dialog.
            LoadRichTextBox()
            PrintDocument1.Print()

        Catch pex As System.Drawing.Printing.InvalidPrinterException
            MsgBox("You have no printers installed. Add a printer first.")
        End Try
    End Sub

    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = fmain.Icon
    End Sub

    Private Sub LoadRichTextBox()
        ' Checkbox states are read once, so every job uses the same set of sections.
        Dim incTime, incCmdLine, incExtra As Boolean
        If chkIncludeTime.Checked Then incTime = True
        If chkIncludeCmdLine.Checked Then incCmdLine = True
        If chkIncludeExtra.Checked Then incExtra = True

        Dim i As Integer
        Dim lvitem As ListViewItem
        Dim currJob As Job
        Dim buffer As String
        ' Jobs appear in list view order. Each item's text is the key used to fetch its Job.
        For i = 0 To fmain.lvJobs.Items.Count - 1
            lvitem = fmain.lvJobs.Items(i)
            currJob = CType(Jobs(lvitem.Text), Job)
            buffer &= "Name: " & currJob.Name
            buffer &= ", Description: " & currJob.Description & vbNewLine
            If incCmdLine Then
                ' cmdline/args
                buffer &= "Commandline: " & currJob.CmdLine
                buffer &= ", Arguments: " & currJob.Arguments
                buffer &= vbNewLine
            End If
            If incExtra Then
                ' extra settings
                buffer &= "Run once: " & GetYesNo(currJob.RunOnce)
                buffer &= ", Run hidden: " & GetYesNo(currJob.RunHidden)
                buffer &= ", Log to file: " & GetYesNo(currJob.LogToFile)
                buffer &= ", Active: " & GetYesNo(currJob.Active)
                ' A long output path goes on its own line. Otherwise the flag is shown inline as a
                ' yes/no value.
                If currJob.RedirectOutput Then
                    ' output file after, because this can be a long string
                    buffer &= vbNewLine
                    buffer &= "Redirect output: " & currJob.OutputFile
                Else
                    buffer &= ", Redirect output: " & GetYesNo(currJob.RedirectOutput)
                End If
                buffer &= vbNewLine
            End If
            If incTime Then
                buffer &= "Month(s): " & GetVerbMonths(currJob)
                buffer &= ", Day(s): " & GetVerbDays(currJob)
                buffer &= ", Hour(s): " & GetVerbHours(currJob)
                buffer &= ", Minute(s): " & GetVerbMinutes(currJob) & vbNewLine
            End If
            ' A blank line separates one job's block from the next.
            buffer &= vbNewLine
        Next
        ' Creates the box if it does not exist, so the Text assignment below always has a target.
        If RichTextBoxex1 Is Nothing Then
            RichTextBoxex1 = New RichTextBoxEx
        End If
        RichTextBoxex1.Text = buffer
    End Sub


End Class
