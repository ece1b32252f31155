' Moves a machine from the AlraLor3 service to the AlraLor4 service through one form. On load, WMI
' is queried for each service's executable path, and the settings folders are derived from those
' paths into shared fields. The Proceed click then runs optional steps in a fixed order: stop and
' disable the old service, kill client processes, copy settings, uninstall the old product through
' msiexec, start the new service, then close. Each step has its own Try, so a failure is logged
' and shown, and the remaining steps still run.
Option Strict Off

Imports System.Management
Imports System.ServiceProcess
Imports System.IO
Imports Microsoft.Win32

Public Class frmInstaller
    ''' <summary>
    ''' Set by SetPath from each service's PathName with every double quote removed; SetFolders
    ''' reads them afterwards.
    ''' </summary>
    Public PathToService3Exe, PathToService4Exe As String

    ''' <summary>
    ''' On form load
    ''' </summary>
    Private Sub frmInstaller_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Try
            ' SetPath must run first because SetFolders derives the folders from its paths. If
            ' SetPath throws, for example because a service is not installed, SetFolders is
            ' skipped and the folder fields stay Nothing.
            SetPath()
            SetFolders()
        Catch ex As Exception
            MsgBox("Unhandled error: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the path to the VC3 service
    ''' </summary>
    Private Sub SetPath()
        Dim objConnection As System.Management.ConnectionOptions
        objConnection = New System.Management.ConnectionOptions()
        objConnection.Impersonation = System.Management.ImpersonationLevel.Impersonate
        Dim objScope As System.Management.ManagementScope
        objScope = New System.Management.ManagementScope("root\CIMV2", objConnection)
        objScope.Connect()
        Dim objService As System.Management.ManagementObject
        objService = New System.Management.ManagementObject("Win32_Service.Name='AlraLor3'")
        Dim InParameters As System.Management.ManagementBaseObject
        InParameters = objService.GetMethodParameters("Change")
        ' Quotes are stripped so that Path.GetDirectoryName gets a plain path: "C:\Prog\svc.exe"
        ' in quotes becomes C:\Prog\svc.exe.
        PathToService3Exe = objService("PathName").ToString.Replace("""", "")
        objService = New System.Management.ManagementObject("Win32_Service.Name='AlraLor4'")
        PathToService4Exe = objService("PathName").ToString.Replace("""", "")
    End Sub

    ''' <summary>
    ''' Filled by SetFolders and read by CopySettings.
    ''' </summary>
    Private vc4folder, vc3folder, vc3settingsfolder, vc4settingsfolder As String

    ''' <summary>
    ''' Sets the folders
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFolders()
        Try
            vc3folder = Path.GetDirectoryName(PathToService3Exe)
            vc4folder = Path.GetDirectoryName(PathToService4Exe)
            ' For C:\Prog\AlraLor3\svc.exe this gives the folder C:\Prog\AlraLor3 and the settings
            ' folder C:\Prog\AlraLor3\settings.
            vc3settingsfolder = vc3folder & "\settings"
            vc4settingsfolder = vc4folder & "\settings"
        Catch ex As Exception
            ' A path that GetDirectoryName rejects ends up here. The fields assigned before the
            ' failure keep their values.
            MsgBox("Could not copy VC3 settings to VC4 directory! " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the settings.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CopySettings()
        ' Copies only when the AlraLor4 settings folder exists and has no files, so existing
        ' AlraLor4 settings are left untouched. Only top-level files are copied; subfolders are
        ' not.
        If Directory.Exists(vc4settingsfolder) Then
            If (Directory.GetFiles(vc4settingsfolder).Length = 0) Then
                'Copy all files
                For Each settingsFile As String In Directory.GetFiles(vc3settingsfolder)
                    File.Copy(settingsFile, vc4settingsfolder & "\" & Path.GetFileName(settingsFile), True)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' When proceed is pushed
    ''' </summary>
    Private Sub btnProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProceed.Click
        ' Disabled so a second click cannot start the sequence again. The form closes at the end,
        ' so the button is never re-enabled.
        btnProceed.Enabled = False
        'First, stop vc3 service
        Try
            If chkStopAlraLor3Service.Checked Then
                Using vc3ServiceController As New ServiceController("AlraLor3", ".")
                    ' Stop is requested only for a running service. The call does not wait for the
                    ' service to reach the Stopped state.
                    If (vc3ServiceController.Status = ServiceControllerStatus.Running) Then
                        vc3ServiceController.Stop()
                    End If
                End Using
            End If
        Catch ex As Exception
            LogError("Error in StopAlraLor3Service, err: ", ex.ToString)
            MsgBox("An error occured while trying to stop the AlraLor 3 service. Please try to do this manually before pressing OK.", MsgBoxStyle.OkOnly, "Error")
        End Try

        progMove.Value = 20

        Try
            If chkDisableAlraLor3Service.Checked Then
                DisableVC3Service()
            End If
        Catch ex As Exception
            LogError("Error in DisableAlraLor3Service, err: ", ex.ToString)
            MsgBox("An error occured while trying to disable the AlraLor 3 service. Please try to do this manually before pressing OK.", MsgBoxStyle.OkOnly, "Error")
        End Try

        progMove.Value = 40

        Try
            If chkKillClient.Checked Then
                KillAllClients()
            End If
        Catch ex As Exception
            LogError("Error in KillClient, err: ", ex.ToString)
            MsgBox("An error occured while trying to terminate clients. Please try to do this manually before pressing OK.", MsgBoxStyle.OkOnly, "Error")
        End Try

        progMove.Value = 60

        Dim tmpOk As Boolean

        Try
            If chkCopySettings.Checked Then
                CopySettings()
                tmpOk = True
            Else
                tmpOk = True
            End If
        Catch ex As Exception
            LogError("Error in CopySettings, err: ", ex.ToString)
            MsgBox("An error occured while trying to copy settings. Please try to do this manually before pressing OK.", MsgBoxStyle.OkOnly, "Error")
        End Try

        progMove.Value = 80

        Try
            ' CheckBox1 is the option that gates the uninstall step.
            If CheckBox1.Checked Then
                UninstallAlraLor3()
            End If
        Catch ex As Exception
            LogError("Error in UninstallAlraLor3, err: ", ex.ToString)
            MsgBox("An error occured while trying to uninstall AlraLor 3. Please try to do this manually before pressing OK.", MsgBoxStyle.OkOnly, "Error")
        End Try

        Try
            If chkStartVC4Service.Checked Then
                Using vc4ServiceController As New ServiceController("AlraLor4", ".")
                    ' Start is called without checking the current status. Any exception it raises
                    ' is handled by the Catch below.
                    vc4ServiceController.Start()
                End Using
            End If
        Catch ex As Exception
            LogError("Error in StartVC4Services, err: ", ex.ToString)
            MsgBox("An error occured while trying to start VC4 service. Please try to do this manually before pressing OK.", MsgBoxStyle.OkOnly, "Error")
        End Try

        progMove.Value = 100

        ' The form closes even when some steps failed; those failures were already logged and
        ' shown.
        Me.Close()

    End Sub

    Private Sub UninstallAlraLor3()
        Dim uninstallstr As String
        uninstallstr = String.Empty
        Dim rkUninstall As RegistryKey
        rkUninstall = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall", True)
        ' The key is opened for writing, which needs administrative rights on HKLM. Entries
        ' without a DisplayName read as an empty string and do not match.
        For Each skName As String In rkUninstall.GetSubKeyNames()
            Dim rkApp As RegistryKey = rkUninstall.OpenSubKey(skName, True)
            Dim appName As String = CType(rkApp.GetValue("DisplayName", String.Empty), String)
            ' The first uninstall entry whose display name contains "AlraLor 3" is used, and
            ' the search stops there.
            If appName.Contains("AlraLor 3") Then
                uninstallstr = CType(rkApp.GetValue("UninstallString", String.Empty), String)
                ' Example: "MsiExec.exe /I{ABC-123}" gives IndexOf = 12, so Substring returns
                ' "{ABC-123}" and msiexec gets "/x {ABC-123}". Without a brace, IndexOf is -1 and
                ' Substring throws, which the caller's Try reports.
                Dim locguid As Integer = uninstallstr.IndexOf("{")
                uninstallstr = uninstallstr.Substring(locguid, uninstallstr.Length - locguid)
                Exit For
            End If
        Next
        If Not uninstallstr = String.Empty Then
            Dim info As New ProcessStartInfo()
            info.FileName = "msiexec.exe"
            info.Arguments = "/x " & uninstallstr
            info.UseShellExecute = False
            ' Process.Start does not wait for msiexec, so the uninstall runs while the remaining
            ' steps continue.
            Process.Start(info)
        End If
    End Sub

    Private Sub KillAllClients()
        Dim procs() As Process
        ' The name is matched without the .exe extension, and an empty array kills nothing. If one
        ' Kill throws, the loop ends and the caller's Catch reports it.
        procs = Process.GetProcessesByName("AlraLorClient")
        Dim p As Process
        For Each p In procs
            p.Kill()
        Next
    End Sub

    Private Sub DisableVC3Service()
        Dim objConnection As System.Management.ConnectionOptions
        objConnection = New System.Management.ConnectionOptions()
        objConnection.Impersonation = System.Management.ImpersonationLevel.Impersonate
        Dim objScope As System.Management.ManagementScope
        objScope = New System.Management.ManagementScope("root\CIMV2", objConnection)
        objScope.Connect()
        Dim objService As System.Management.ManagementObject
        objService = New System.Management.ManagementObject("Win32_Service.Name='AlraLor3'")
        Dim InParameters As System.Management.ManagementBaseObject, outParameters As System.Management.ManagementBaseObject
        InParameters = objService.GetMethodParameters("Change")
        ' Sets the service's start mode to Disabled through the WMI Change method.
        InParameters("StartMode") = "Disabled"
        outParameters = objService.InvokeMethod("Change", InParameters, Nothing)
        ' Change reports failure as a nonzero ReturnValue rather than an exception. Throwing here
        ' routes that failure to the caller's logging and message.
        If CInt(outParameters("ReturnValue")) <> 0 Then
            Throw New Exception("Change returned " & outParameters("ReturnValue").ToString)
        End If
    End Sub

    Private Sub LogError(ByVal source As String, ByVal message As String)
        Try
            ' The first argument is used as the event source name. Any failure to write, such as
            ' an unregistered source, is swallowed so that logging cannot break the step sequence.
            EventLog.WriteEntry(source, message)
        Catch
        End Try
    End Sub
End Class
