' Shows an update notice with the main window's icon. Its download button passes strDownloadURL to
' Process.Start, so that field must be set before the click.
Option Strict Off
Option Explicit On
Public Class frmUpdate

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public strDownloadURL As String

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = fmain.Icon
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        System.Diagnostics.Process.Start(strDownloadURL)
    End Sub
End Class
