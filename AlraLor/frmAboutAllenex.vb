Public Class frmAboutAllenex
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = fmain.Icon
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblHomePage.LinkClicked
        System.Diagnostics.Process.Start("http://allenex.com")
    End Sub

    '// Creates a Hyperlink that opens the default mail client and 
    '// starts a new email with the recipients address 
    Private Sub OpenMailClient()
        ' The recipient is whatever lblMail shows, so changing the label text changes the mail
        ' address.
        Dim objBuilder As New System.Text.StringBuilder
        objBuilder.Append("mailto:" & Me.lblMail.Text)
        ExecuteFile(objBuilder.ToString)
    End Sub

    '// Opens the file specified in the FileName parameter in the 
    '// associated program 
    Private Sub ExecuteFile(ByVal FileName As String)
        Dim objProcess As New System.Diagnostics.Process
        objProcess.StartInfo.FileName = FileName

        '// Use the windows shell to start the program 
        objProcess.StartInfo.UseShellExecute = True
        ' UseShellExecute must stay True. A mailto URI is not an executable, and only the shell
        ' can hand it to the registered mail handler.
        objProcess.StartInfo.RedirectStandardOutput = False

        '// Start the program 
        objProcess.Start()

        '// Release resources 
        objProcess.Dispose()
    End Sub

    Private Sub lblMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMail.LinkClicked
        OpenMailClient()
    End Sub

    ''' <summary>
    ''' This form clears its flag on the Disposed event, where frmAboutVC does it in a Dispose
    ''' override.
    ''' </summary>
    Private Sub frmAboutAllenex_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Main.FRMABOUTLOADED = False
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start("http://allenex.com")
    End Sub
End Class
