''' <summary>
''' Shows three application switches as check boxes and writes them back only on OK. Load copies the
''' shared CHECKFORUPDATES, CONFIRMEXIT and AUTOSTARTSERVICE values into the boxes and borrows
''' fmain's icon. OK first updates those shared values, then persists each with SaveSetting as its
''' Boolean text, "True" or "False", so the stored text matches the shared values, and closes.
''' Cancel closes without touching either the shared values or the stored settings.
''' </summary>
Public Class frmSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = fmain.Icon
        chkCheckForUpdates.Checked = CHECKFORUPDATES
        chkConfirmExit.Checked = CONFIRMEXIT
        chkAutoStartService.Checked = AUTOSTARTSERVICE
    End Sub

    ''' <summary>
    ''' Sets the switches and saves them under the keys that frmMain.LoadSettings reads.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CHECKFORUPDATES = chkCheckForUpdates.Checked
        CONFIRMEXIT = chkConfirmExit.Checked
        AUTOSTARTSERVICE = chkAutoStartService.Checked
        SaveSetting(APPNAME, SECTION, "CheckForUpdates", CHECKFORUPDATES.ToString)
        SaveSetting(APPNAME, SECTION, "ConfirmExit", CONFIRMEXIT.ToString)
        SaveSetting(APPNAME, SECTION, "AutoStartService", AUTOSTARTSERVICE.ToString)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
