' About dialog that uses the main form's icon and shows the version, build and build date strings
' held in Main. It opens the project web page in the default browser and runs an update check when
' the button is pressed.
Imports System.Windows.Forms

Public Class frmAboutVC
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub frmAboutVC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = fmain.Icon
        lblVersion.Text = "Official version: " & Main.strVersion
        lblBuild.Text = "Build: " & Main.strBuild
        lblBuildDate.Text = "Builddate: " & Main.strBuildDate
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.jobscheduler.example")
    End Sub

    Private Sub btnCheckForUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckForUpdate.Click
        ' The Global path is needed because an unqualified Update would bind to the form's own
        ' Control.Update method.
        Global.AlraLor.Update.CheckForUpdate(False)

    End Sub
End Class
